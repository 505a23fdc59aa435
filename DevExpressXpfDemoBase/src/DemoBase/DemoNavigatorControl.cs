/*
 * Defines the demo navigator control, a template selector for navigator items, and event arguments
 * that carry a theme. The control exposes the selected demo, navigator visibility and navigator
 * size limits as dependency properties. Changes to SelectedValue and IsNavigatorVisible pass
 * through property-changed callbacks that raise plain EventHandler events, so subscribers read the
 * new value back from the control. OnApplyTemplate fetches the PopupControl part and, outside a
 * browser host, gives it a real Popup. Until the part is found, IsPopupHitTest returns false and
 * UpdateNavigatorPlacement does nothing.
 */
using System;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Controls.Primitives;
using System.Windows.Interop;
namespace DevExpress.Xpf.DemoBase.DemoBase {
    public class DemoNavigatorControl : DemoBasePartControl {
        public static readonly DependencyProperty SelectedValueProperty;
        public static readonly DependencyProperty IsNavigatorVisibleProperty;
        public static readonly DependencyProperty NavigatorMaxWidthProperty;
        public static readonly DependencyProperty NavigatorMaxHeightProperty;
        public static readonly DependencyProperty NavigatorMinWidthProperty;
        public static readonly DependencyProperty NavigatorMinHeightProperty;
        private DevExpress.Xpf.DemoBase.Helpers.PopupControl popupControl;
        public event EventHandler SelectedValueChanged;
        public event EventHandler IsNavigatorVisibleChanged;
        static DemoNavigatorControl() {
            Type ownerType = typeof(DemoNavigatorControl);
            // WPF runs the callback only when the stored value actually changes; the raised event
            // drops the old and new values, so handlers read SelectedValue.
            SelectedValueProperty = DependencyProperty.Register("SelectedValue", typeof(DemoDescription), ownerType, new PropertyMetadata(null, (d, e) => ((DemoNavigatorControl)d).RaiseSelectedValueChanged(e)));
            IsNavigatorVisibleProperty = DependencyProperty.Register("IsNavigatorVisible", typeof(bool), ownerType, new PropertyMetadata(false, (d, e) => ((DemoNavigatorControl)d).RaiseIsNavigatorVisibleChanged(e)));
            NavigatorMaxWidthProperty = DependencyProperty.Register("NavigatorMaxWidth", typeof(double), ownerType, new PropertyMetadata(double.PositiveInfinity));
            NavigatorMaxHeightProperty = DependencyProperty.Register("NavigatorMaxHeight", typeof(double), ownerType, new PropertyMetadata(double.PositiveInfinity));
            // Default limits are at least 64 by 39, with no upper bound on the maximum size.
            NavigatorMinWidthProperty = DependencyProperty.Register("NavigatorMinWidth", typeof(double), ownerType, new PropertyMetadata(64.0d));
            NavigatorMinHeightProperty = DependencyProperty.Register("NavigatorMinHeight", typeof(double), ownerType, new PropertyMetadata(39.0d));
        }
        public DemoNavigatorControl() {
            this.DefaultStyleKey = typeof(DemoNavigatorControl);
        }
        public DemoDescription SelectedValue {
            get { return (DemoDescription)GetValue(SelectedValueProperty); }
            set { SetValue(SelectedValueProperty, value); }
        }
        public bool IsNavigatorVisible {
            get { return (bool)GetValue(IsNavigatorVisibleProperty); }
            set { SetValue(IsNavigatorVisibleProperty, value); }
        }
        public double NavigatorMaxWidth {
            get { return (double)GetValue(NavigatorMaxWidthProperty); }
            set { SetValue(NavigatorMaxWidthProperty, value); }
        }
        public double NavigatorMaxHeight {
            get { return (double)GetValue(NavigatorMaxHeightProperty); }
            set { SetValue(NavigatorMaxHeightProperty, value); }
        }
        public double NavigatorMinWidth {
            get { return (double)GetValue(NavigatorMinWidthProperty); }
            set { SetValue(NavigatorMinWidthProperty, value); }
        }
        public double NavigatorMinHeight {
            get { return (double)GetValue(NavigatorMinHeightProperty); }
            set { SetValue(NavigatorMinHeightProperty, value); }
        }
        /// <summary>
        /// Returns false with no template part and true whenever a Popup object is attached, which
        /// is the desktop case. Otherwise it runs a real hit test of position against topElement.
        /// </summary>
        public bool IsPopupHitTest(UIElement topElement, Point position) {
            if(popupControl == null)
                return false;
            if(popupControl.Popup != null)
                return true;
            return DevExpress.Xpf.Core.HitTest.HitTestHelper.IsHitTest(popupControl, topElement, position);
        }
        public void UpdateNavigatorPlacement(double value) {
            // Sets RightOffset on the popup part; the call is skipped before the template is
            // applied.
            if(popupControl != null)
                popupControl.RightOffset = value;
        }
        public override void OnApplyTemplate() {
            base.OnApplyTemplate();
            popupControl = (DevExpress.Xpf.DemoBase.Helpers.PopupControl)GetTemplateChild("PopupControl");
            // In a browser host no Popup is created, so IsPopupHitTest falls through to
            // HitTestHelper there. StaysOpen false lets the popup close when the user clicks
            // outside it.
            if(!BrowserInteropHelper.IsBrowserHosted) {
                popupControl.Popup = new Popup() { StaysOpen = false };
            }
        }
        void RaiseSelectedValueChanged(DependencyPropertyChangedEventArgs e) {
            if(SelectedValueChanged != null)
                SelectedValueChanged(this, EventArgs.Empty);
        }
        void RaiseIsNavigatorVisibleChanged(DependencyPropertyChangedEventArgs e) {
            if(IsNavigatorVisibleChanged != null)
                IsNavigatorVisibleChanged(this, EventArgs.Empty);
        }
    }
    public class DemoNavigatorControlItemTemplateSelector : DataTemplateSelector {
        public DataTemplate DemoTemplate { get; set; }
        public DataTemplate GroupTemplate { get; set; }
        public override DataTemplate SelectTemplate(object item, DependencyObject container) {
            // Anything that is not a DemoDescription, including null, gets the group template.
            if(!(item is DemoDescription))
                return GroupTemplate;
            return DemoTemplate;
        }
    }
    /// <summary>
    /// Carries a Theme to handlers of a theme-selection event; the value is fixed at construction.
    /// </summary>
    public class ThemeSelectedEventArgs : EventArgs {
        public ThemeSelectedEventArgs(DevExpress.Xpf.Core.Theme theme) {
            this.Theme = theme;
        }
        public DevExpress.Xpf.Core.Theme Theme { get; private set; }
    }
}
