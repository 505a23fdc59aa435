/*
 * Toolbar item controls. ToolbarItem loads four shared button styles once from a resource
 * dictionary. When its template is applied, it takes the part named "Button", hooks its Click,
 * lets the subclass pick one of those styles by ViewStyle, and binds the button's Tag to Hint.
 * Subclasses decide what a click does: the simple item raises Selected, the check item flips
 * CheckState first, and the radio item hands itself to Toolbar.SelectRadioItem. Separator and
 * static items only set their default style key.
 */
using System;
using System.Windows.Controls;
using System.Windows;
using System.Windows.Data;
using System.ComponentModel;
using System.Windows.Automation.Peers;
using System.Windows.Automation.Provider;
using System.Windows.Automation;
using System.Windows.Threading;
using System.Windows.Markup;
using DevExpress.Utils;
using DevExpress.Xpf.Core;

namespace DevExpress.Xpf.DemoBase.Helpers {
    #region Toolbar
    [ContentProperty("Content")]
    public abstract class ToolbarItem : ToolbarItemBase, ISupportInitialize {
        #region dependency properties
        public static readonly DependencyProperty ContentProperty =
            DependencyProperty.Register("Content", typeof(object), typeof(ToolbarItem), new PropertyMetadata(null));
        public static readonly DependencyProperty HintProperty =
            DependencyProperty.Register("Hint", typeof(string), typeof(ToolbarItem), new PropertyMetadata(null));
        /// <summary>
        /// Attached, so it can be set on any FrameworkElement; OnApplyTemplate binds it on the
        /// template's button.
        /// </summary>
        public static readonly DependencyProperty HoverVisibilityProperty =
            DependencyProperty.RegisterAttached("HoverVisibility", typeof(Visibility), typeof(ToolbarItem), new PropertyMetadata(Visibility.Visible));
        #endregion
        #region static
        /// <summary>
        /// Runs once before the first ToolbarItem is used, so every item shares the same style
        /// instances.
        /// </summary>
        static ToolbarItem() {
            LoadButtonStyles();
        }
        static void LoadButtonStyles() {
            const string resourceUri = "Helpers/Themes/ToolbarItemButtonStyles.xaml";
            // The XAML path is resolved inside the assembly that defines Toolbar.
            ResourceDictionary dictionary =
                new ResourceDictionary() { 
                    Source = AssemblyHelper.GetResourceUri(typeof(Toolbar).Assembly, resourceUri)
                };
            SimpleRadioItemSquareButtonStyle = (Style)dictionary["ToolbarSimpleRadioItemSquareButtonStyle"];
            SimpleRadioItemRoundButtonStyle = (Style)dictionary["ToolbarSimpleRadioItemRoundButtonStyle"];
            CheckItemSquareButtonStyle = (Style)dictionary["ToolbarCheckItemSquareButtonStyle"];
            CheckItemRoundButtonStyle = (Style)dictionary["ToolbarCheckItemRoundButtonStyle"];
        }
        #endregion
        #region properties
        public object Content {
            get { return GetValue(ContentProperty); }
            set { SetValue(ContentProperty, value); }
        }
        public string Hint {
            get { return (string)GetValue(HintProperty); }
            set { SetValue(HintProperty, value); }
        }
        public static void SetHoverVisibility(FrameworkElement d, Visibility value) {
            d.SetValue(HoverVisibilityProperty, value);
        }
        public static Visibility GetHoverVisibility(FrameworkElement d) {
            return (Visibility)d.GetValue(HoverVisibilityProperty);
        }
        #endregion
        #region static props
        protected static Style SimpleRadioItemSquareButtonStyle { get; private set; }
        protected static Style SimpleRadioItemRoundButtonStyle { get; private set; }
        protected static Style CheckItemSquareButtonStyle { get; private set; }
        protected static Style CheckItemRoundButtonStyle { get; private set; }
        #endregion
        protected Button Button { get; private set; }
        public ToolbarItem() {
            // Moves the item without transition into the visual state named "ViewStyle" plus the
            // enum name, for example "ViewStyleSquare".
            VisualStateManager.GoToState(this, "ViewStyle" + ViewStyle.ToString(), false);
        }
        #region methods
        /// <summary>
        /// Simulates a real click: the automation Invoke pattern raises the button's Click, which
        /// reaches OnButtonClick. IsEnabled is set first because a disabled button cannot be
        /// invoked. Button is set only in OnApplyTemplate, so the template must be applied before
        /// this is called.
        /// </summary>
        public void Select() {
            IsEnabled = true;
            var automation = UIElementAutomationPeer.CreatePeerForElement(Button) as ButtonBaseAutomationPeer;
            var provider = automation.GetPattern(PatternInterface.Invoke) as IInvokeProvider;
            provider.Invoke();
        }
        #endregion
        #region events
        /// <summary>
        /// Backing delegate for Selected, raised only through RaiseSelected.
        /// </summary>
        EventHandler selected;
        public event EventHandler Selected {
            add { selected += value; }
            remove { selected -= value; }
        }
        #endregion
        public ToolbarItemViewStyle ViewStyle { get; set; }
        /// <summary>
        /// Subclass hooks run inside the base initialization bracket: BeginInitCore after the base
        /// starts, and EndInitCore before the base ends.
        /// </summary>
        public override void BeginInit() {
            base.BeginInit();
            BeginInitCore();
        }
        public override void EndInit() {
            EndInitCore();
            base.EndInit();
        }
        protected virtual void BeginInitCore() {
        }
        protected virtual void EndInitCore() {
        }
        protected abstract void SetButtonStyle();
        protected virtual void OnButtonClick(object sender, RoutedEventArgs e) {
        }
        protected internal void RaiseSelected() {
            if(selected != null)
                selected(this, EventArgs.Empty);
        }
        public override void OnApplyTemplate() {
            base.OnApplyTemplate();
            // The template must contain a Button named "Button"; the cast and the Click hookup
            // depend on it.
            Button = (Button)GetTemplateChild("Button");
            Button.Click += new RoutedEventHandler(OnButtonClick);
            // The style is chosen from ViewStyle as it stands when the template is applied.
            SetButtonStyle();
            // Tag carries the Hint text, kept in sync by a binding sourced on this item.
            Button.SetBinding(TagProperty, new Binding() { Source = this, Path = new PropertyPath("Hint") });
            Button.SetBinding(HoverVisibilityProperty, new Binding() { Source = this, Path = new PropertyPath("HoverVisibility") });
        }
    }
    public class ToolbarSeparatorItem : ToolbarItemBase {
        public ToolbarSeparatorItem() {
            DefaultStyleKey = typeof(ToolbarSeparatorItem);
        }
    }
    [ContentProperty("Content")]
    public class ToolbarStaticItem : ToolbarItemBase {
        public static readonly DependencyProperty ContentProperty =
            DependencyProperty.Register("Content", typeof(object), typeof(ToolbarStaticItem), new PropertyMetadata(null));
        public object Content {
            get { return GetValue(ContentProperty); }
            set { SetValue(ContentProperty, value); }
        }
        public ToolbarStaticItem() {
            DefaultStyleKey = typeof(ToolbarStaticItem);
        }
    }
    public class ToolbarSimpleItem : ToolbarItem {
        public ToolbarSimpleItem() {
            DefaultStyleKey = typeof(ToolbarSimpleItem);
        }
        protected override void SetButtonStyle() {
            // Simple and radio items share one pair of styles: Square picks the square style, and
            // any other ViewStyle picks the round one.
            Button.Style = ViewStyle == ToolbarItemViewStyle.Square ? SimpleRadioItemSquareButtonStyle : SimpleRadioItemRoundButtonStyle;
        }
        protected override void OnButtonClick(object sender, RoutedEventArgs e) {
            base.OnButtonClick(sender, e);
            RaiseSelected();
        }
    }
    public class ToolbarCheckItem : ToolbarItem {
        public static readonly DependencyProperty CheckStateProperty =
            DependencyProperty.Register("CheckState", typeof(bool), typeof(ToolbarCheckItem), new PropertyMetadata(false, (d, e) => ((ToolbarCheckItem)d).OnCheckStatePropertyChanged(e)));
        void OnCheckStatePropertyChanged(DependencyPropertyChangedEventArgs e) {
            // Before the template is applied there is no button, so no visual state changes then.
            if(Button == null) return;
            if(CheckState) {
                VisualStateManager.GoToState(Button, "Checked", true);
            } else {
                VisualStateManager.GoToState(Button, "Unchecked", true);
            }
        }
        public bool CheckState {
            get { return (bool)GetValue(CheckStateProperty); }
            set { SetValue(CheckStateProperty, value); }
        }
        public ToolbarCheckItem() {
            DefaultStyleKey = typeof(ToolbarCheckItem);
        }
        protected override void SetButtonStyle() {
            Button.Style = ViewStyle == ToolbarItemViewStyle.Square ? CheckItemSquareButtonStyle : CheckItemRoundButtonStyle;
        }
        protected override void OnButtonClick(object sender, RoutedEventArgs e) {
            base.OnButtonClick(sender, e);
            // CheckState flips before Selected is raised, so handlers see the new state.
            CheckState = !CheckState;
            RaiseSelected();
        }
    }
    public class ToolbarRadioItem : ToolbarItem {
        public ToolbarRadioItem() {
            DefaultStyleKey = typeof(ToolbarRadioItem);
        }
        protected override void SetButtonStyle() {
            Button.Style = ViewStyle == ToolbarItemViewStyle.Square ? SimpleRadioItemSquareButtonStyle : SimpleRadioItemRoundButtonStyle;
        }
        protected override void OnButtonClick(object sender, RoutedEventArgs e) {
            base.OnButtonClick(sender, e);
            // Does not call RaiseSelected itself; selection goes through Toolbar.SelectRadioItem.
            Toolbar.SelectRadioItem(this, true);
        }
    }
    #endregion
}
