/*
 * Lays out a panel's children through a pluggable calculator object. On each pass the panel wraps
 * every child in a parameters record and sets itself as the calculator's Owner. It hands the
 * records to the calculator and then arranges each child at the Position the calculator left in
 * its record. A calculator keeps weak references to the panels that use it, so it can ask all of
 * them to re-measure or re-arrange. A templated items control builds its panel from a
 * DataTemplate, keeps the panel's Children in step with its Items collection and shows the panel
 * inside a ScrollContentControl template part.
 */
using System;
using System.Windows;
using System.Windows.Controls;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using DevExpress.Xpf.Core.Native;

namespace DevExpress.Xpf.DemoBase.Helpers {
    /// <summary>
    /// A per-child layout record. The calculator reads each child's starting Position and may
    /// overwrite it, and PanelData carries the child element itself; both are reset on every pass.
    /// </summary>
    public class CustomPanelChildParameters : DependencyObject {
        public Rect Position { get; set; }
        public object PanelData { get; set; }
    }
    public abstract class CustomPanelLayoutCalculator : DependencyObject, ISupportLayout {
        public static readonly DependencyProperty OwnerProperty = 
            DependencyProperty.Register("Owner", typeof(object), typeof(CustomPanelLayoutCalculator), new PropertyMetadata(null));
        /// <summary>
        /// Keys are weak references to the panels that use this calculator. An entry whose target
        /// has been collected is dropped the next time DoActionWithOwners runs.
        /// </summary>
        Dictionary<TargetWeakReference, bool> owners = new Dictionary<TargetWeakReference, bool>();

        public object Owner {
            get { return GetValue(OwnerProperty); }
            set { SetValue(OwnerProperty, value); }
        }
        /// <summary>
        /// Subclasses set these sizes in Measure and Arrange. CustomPanel returns DesiredSize from
        /// its measure pass and RenderSize from its arrange pass, and it copies PerfectSize.
        /// </summary>
        public Size DesiredSize { get; protected set; }
        public Size PerfectSize { get; protected set; }
        public Size RenderSize { get; protected set; }
        public abstract void Measure(List<CustomPanelChildParameters> children, Size availableSize);
        /// <summary>
        /// Gives the size each child is measured with before Measure runs. The default lets
        /// children size to their content in both directions.
        /// </summary>
        public virtual Size GetChildMeasureSize(Size availableSize) {
            return new Size(double.PositiveInfinity, double.PositiveInfinity);
        }
        public abstract void Arrange(List<CustomPanelChildParameters> children, Size finalSize);
        public void AddOwner(ICustomPanelLayoutCalculatorOwner owner) {
            // Passing null only purges the owners whose panels have been collected, before the new
            // owner is added.
            DoActionWithOwners(null);
            owners.Add(new TargetWeakReference(owner), true);
        }
        public void RemoveOwner(ICustomPanelLayoutCalculatorOwner owner) {
            DoActionWithOwners(null);
            TargetWeakReference wr = new TargetWeakReference(owner);
            if(owners.ContainsKey(wr)) owners.Remove(wr);
        }
        public void InvalidateMeasure() {
            // Forwards the request to each panel that is still alive and owns this calculator.
            DoActionWithOwners(o => o.InvalidateMeasure());
        }
        public void InvalidateArrange() {
            DoActionWithOwners(o => o.InvalidateArrange());
        }
        void DoActionWithOwners(Action<ICustomPanelLayoutCalculatorOwner> action) {
            // Iterates over a copy of the keys, because dead entries are removed from the
            // dictionary inside the loop.
            foreach(TargetWeakReference wr in new List<TargetWeakReference>(owners.Keys)) {
                var owner = wr.Target;
                if(owner == null) {
                    owners.Remove(wr);
                    continue;
                }
                if(action != null) action((ICustomPanelLayoutCalculatorOwner)owner);
            }
        }
    }
    public class CustomPanel : Panel, ISupportLayout, ICustomPanelLayoutCalculatorOwner {
        public static readonly DependencyProperty LayoutCalculatorProperty = 
            DependencyProperty.Register("LayoutCalculator", typeof(CustomPanelLayoutCalculator), typeof(CustomPanel),
            new PropertyMetadata(null, (d, e) => ((CustomPanel)d).RaiseLayoutCalculatorChanged(e)));
        public static readonly DependencyProperty CustomPanelChildParametersProperty =
            DependencyProperty.RegisterAttached("CustomPanelChildParameters", typeof(CustomPanelChildParameters), typeof(CustomPanel), new PropertyMetadata(null));
        public static CustomPanelChildParameters GetCustomPanelChildParameters(UIElement child) {
            return (CustomPanelChildParameters)child.GetValue(CustomPanelChildParametersProperty);
        }
        public static void SetCustomPanelChildParameters(UIElement child, CustomPanelChildParameters value) {
            child.SetValue(CustomPanelChildParametersProperty, value);
        }


        public CustomPanelLayoutCalculator LayoutCalculator {
            get { return (CustomPanelLayoutCalculator)GetValue(LayoutCalculatorProperty); }
            set { SetValue(LayoutCalculatorProperty, value); }
        }
        public Size PerfectSize { get; set; }

        protected override Size MeasureOverride(Size availableSize) {
            // Without a calculator, children are measured with the panel's full available size.
            Size childMeasureSize = LayoutCalculator == null ? availableSize : LayoutCalculator.GetChildMeasureSize(availableSize);
            // Each child is measured while its parameters are gathered, so the calculator always
            // receives children that are already measured.
            List<CustomPanelChildParameters> childrenParameters = GetChildrenParameters(child => child.Measure(childMeasureSize), availableSize);
            if(LayoutCalculator == null) {
                // Without a calculator the panel asks for the whole available size.
                PerfectSize = availableSize;
            } else {
                // Owner is set before every pass, so a calculator shared between panels points at
                // the panel that is currently laying out.
                LayoutCalculator.Owner = this;
                LayoutCalculator.Measure(childrenParameters, availableSize);
                PerfectSize = LayoutCalculator.PerfectSize;
                // The panel reports the calculator's DesiredSize instead of the size it was given.
                availableSize = LayoutCalculator.DesiredSize;
            }
            return availableSize;
        }
        protected override Size ArrangeOverride(Size finalSize) {
            // Passes no action, because the children were measured in MeasureOverride; only their
            // Positions are rebuilt here.
            List<CustomPanelChildParameters> childrenParameters = GetChildrenParameters(null, finalSize);
            if(LayoutCalculator != null) {
                LayoutCalculator.Owner = this;
                LayoutCalculator.Arrange(childrenParameters, finalSize);
                finalSize = LayoutCalculator.RenderSize;
            }
            foreach(CustomPanelChildParameters childParameters in childrenParameters) {
                UIElement child = (UIElement)childParameters.PanelData;
                // Positions come from the calculator. With no calculator, each child stays at
                // (0,0) with the size set in GetChildrenParameters, so the children overlap.
                child.Arrange(childParameters.Position);
            }
            return finalSize;
        }
        private List<CustomPanelChildParameters> GetChildrenParameters(Action<UIElement> action, Size availableSize) {
            List<CustomPanelChildParameters> childrenParameters = new List<CustomPanelChildParameters>();
            foreach(UIElement child in Children) {
                if(action != null) action(child);
                CustomPanelChildParameters childParameters = GetCustomPanelChildParameters(child);
                // A child without an attached parameters object gets a temporary one, which is not
                // stored back on the child.
                if(childParameters == null) childParameters = new CustomPanelChildParameters();
                childParameters.PanelData = child;
                // Position is reset on every call, so a Position the calculator set in the
                // previous pass never carries over. It starts at the origin with the size
                // ScrollContentControl.GetChildSize gives for availableSize.
                childParameters.Position = new Rect(new Point(0, 0), ScrollContentControl.GetChildSize(child, availableSize));
                childrenParameters.Add(childParameters);
            }
            return childrenParameters;
        }
        /// <summary>
        /// Moves ownership from the old calculator to the new one, so invalidations from a replaced
        /// calculator stop reaching this panel.
        /// </summary>
        void RaiseLayoutCalculatorChanged(DependencyPropertyChangedEventArgs e) {
            CustomPanelLayoutCalculator oldCalculator = (CustomPanelLayoutCalculator)e.OldValue;
            CustomPanelLayoutCalculator newCalculator = (CustomPanelLayoutCalculator)e.NewValue;
            if(oldCalculator != null) oldCalculator.RemoveOwner(this);
            if(newCalculator != null) newCalculator.AddOwner(this);
        }

        #region ISupportLayout Members

        /// <summary>
        /// Exposes the panel's own layout results through the interface.
        /// </summary>
        Size ISupportLayout.DesiredSize {
            get { return DesiredSize; }
        }
        Size ISupportLayout.RenderSize {
            get { return RenderSize; }
        }

        #endregion

        #region ICustomPanelLayoutCalculatorOwner Members

        /// <summary>
        /// Lets the calculator trigger a new layout pass on this panel.
        /// </summary>
        void ICustomPanelLayoutCalculatorOwner.InvalidateMeasure() {
            InvalidateMeasure();
        }
        void ICustomPanelLayoutCalculatorOwner.InvalidateArrange() {
            InvalidateArrange();
        }
        #endregion
    }
    public abstract class CustomPanelItemsControlBaseCore : Control {
        public static readonly DependencyProperty ItemsProperty = 
            DependencyProperty.Register("Items", typeof(ObservableCollection<UIElement>), typeof(CustomPanelItemsControlBaseCore), new PropertyMetadata(null));
        public static readonly DependencyProperty PanelProperty = 
            DependencyProperty.Register("Panel", typeof(DataTemplate), typeof(CustomPanelItemsControlBaseCore),
                new PropertyMetadata(null, (d, e) => ((CustomPanelItemsControlBaseCore)d).RaisePanelChanged(e)));

        /// <summary>
        /// The panel built from the Panel template. Its Children mirror Items and stay null until a
        /// template is set.
        /// </summary>
        Panel panel;
        /// <summary>
        /// The template part that displays the panel. It is null until OnApplyTemplate runs.
        /// </summary>
        ScrollContentControl scrollContentControl;

        public CustomPanelItemsControlBaseCore() {
            DefaultStyleKey = typeof(CustomPanelItemsControlBaseCore);
            Items = new ObservableCollection<UIElement>();
            Items.CollectionChanged += OnItemsCollectionChanged;
        }
        public ObservableCollection<UIElement> Items {
            get { return (ObservableCollection<UIElement>)GetValue(ItemsProperty); }
            private set { SetValue(ItemsProperty, value); }
        }
        public DataTemplate Panel {
            get { return (DataTemplate)GetValue(PanelProperty); }
            set { SetValue(PanelProperty, value); }
        }
        protected virtual void OnItemAdd(UIElement item) { }
        protected virtual void OnItemRemove(UIElement item) { }
        /// <summary>
        /// Subclass hooks run for removed items before added ones. The same change is then mirrored
        /// into the panel's Children when a panel exists.
        /// </summary>
        protected virtual void OnItemsCollectionChanged(object sender, System.Collections.Specialized.NotifyCollectionChangedEventArgs e) {
            OnItemsRemove(e.OldItems);
            OnItemsAdd(e.NewItems);
            if(panel != null) SyncCollectionHelper.SyncCollection(e, panel.Children, Items, (o) => o, null);
        }
        void OnItemsRemove(System.Collections.IList list) {
            if(list == null) return;
            foreach(UIElement item in list) OnItemRemove(item);
        }
        void OnItemsAdd(System.Collections.IList list) {
            if(list == null) return;
            foreach(UIElement item in list) OnItemAdd(item);
        }
        void RaisePanelChanged(DependencyPropertyChangedEventArgs e) {
            // The old panel is emptied before the new one is built, so the shared UIElements lose
            // their old parent and can be added to the new panel's Children.
            DetachPanel();
            panel = XamlReaderHelper.CreateObjectFromTemplate<Panel>((DataTemplate)e.NewValue);
            AttachPanel();
        }
        void DetachPanel() {
            UpdateScrollContentControl(null);
            if(panel != null) panel.Children.Clear();
        }
        void AttachPanel() {
            if(panel != null) {
                // DataContext is the control itself, so bindings inside the panel template resolve
                // against its properties.
                panel.DataContext = this;
                SyncCollectionHelper.PopulateCore(panel.Children, Items, o => o, null);
            }
            UpdateScrollContentControl(panel);
        }
        void UpdateScrollContentControl(object panel) {
            if(scrollContentControl != null) scrollContentControl.Content = panel;
        }
        public override void OnApplyTemplate() {
            base.OnApplyTemplate();
            // The cast fails if the part named ScrollContentControl has another type. If the part
            // is absent, the field stays null and the panel is never set as content.
            scrollContentControl = (ScrollContentControl)GetTemplateChild("ScrollContentControl");
            // The Panel may have been set before the template existed, so it is placed here as
            // well; either order ends with the panel as content.
            UpdateScrollContentControl(panel);
        }
    }
}
