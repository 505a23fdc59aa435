using System;
using System.Diagnostics;
using System.Windows;
using System.Windows.Controls.Primitives;
using System.Windows.Documents;
using System.Windows.Input;

namespace DevExpress.Xpf.DemoBase.Helpers {
    /// <summary>
    /// A link control: its template's "ActiveElement" part (or the control itself when the template
    /// has none) is wired by BindActions, either as a hyperlink or as a clickable element that calls
    /// OnLinkClick. UriString is the address.
    /// </summary>
    public abstract class UniversalLinkBase : UniversalContentControl {
        public static readonly DependencyProperty UriStringProperty =
            DependencyProperty.Register("UriString", typeof(string), typeof(UniversalLinkBase), new PropertyMetadata(null));
        DependencyObject activeElement;

        public string UriString {
            get { return (string)GetValue(UriStringProperty); }
            set { SetValue(UriStringProperty, value); }
        }
        protected abstract void BindActions(DependencyObject activeElement);
        public abstract void OnLinkClick(object sender, EventArgs e);

        protected override void OnApplyTemplateOverride() {
            base.OnApplyTemplateOverride();
            if(activeElement != null) UnsubscribeFromClick(activeElement);
            activeElement = GetTemplateChild("ActiveElement") ?? this;
            BindActions(activeElement);
        }
        /// <summary>A Hyperlink navigates by itself; any other element falls back to the click path.</summary>
        protected void PrepareHyperLink(DependencyObject element) {
            Hyperlink hyperlink = element as Hyperlink;
            Uri uri;
            if(hyperlink != null && Uri.TryCreate(UriString, UriKind.Absolute, out uri)) {
                hyperlink.NavigateUri = uri;
                hyperlink.TargetName = "_blank";
                return;
            }
            SubscribeToClick(element);
        }
        protected void SubscribeToClick(DependencyObject element) {
            UnsubscribeFromClick(element);
            ButtonBase button = element as ButtonBase;
            Hyperlink hyperlink = element as Hyperlink;
            UIElement uiElement = element as UIElement;
            if(button != null) button.Click += OnActiveElementClick;
            else if(hyperlink != null) hyperlink.Click += OnActiveElementClick;
            else if(uiElement != null) uiElement.MouseLeftButtonUp += OnActiveElementMouseUp;
        }
        void UnsubscribeFromClick(DependencyObject element) {
            ButtonBase button = element as ButtonBase;
            Hyperlink hyperlink = element as Hyperlink;
            UIElement uiElement = element as UIElement;
            if(button != null) button.Click -= OnActiveElementClick;
            if(hyperlink != null) hyperlink.Click -= OnActiveElementClick;
            if(uiElement != null) uiElement.MouseLeftButtonUp -= OnActiveElementMouseUp;
        }
        void OnActiveElementClick(object sender, RoutedEventArgs e) {
            OnLinkClick(sender, e);
        }
        void OnActiveElementMouseUp(object sender, MouseButtonEventArgs e) {
            OnLinkClick(sender, e);
        }
        /// <summary>Opens UriString with the shell (the default browser for web addresses); an empty address does nothing.</summary>
        protected void ExecuteWebLink() {
            if(string.IsNullOrEmpty(UriString)) return;
            Process.Start(new ProcessStartInfo(UriString) { UseShellExecute = true });
        }
    }
}
