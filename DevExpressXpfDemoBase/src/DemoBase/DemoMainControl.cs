/*
 * Wraps a templated MainLayoutControl part and relays its center transitions. CameDemo and
 * GoneDemo drive the part, and its CenterCame and CenterGone events come back out as DemoCame and
 * DemoGone. IsDemoGone tracks which state the control is in. The part is fetched in
 * OnApplyTemplateOverride, so CameDemo, GoneDemo and ShowCenterContent need the template applied
 * before they are called.
 */
using System;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Media.Animation;
using DevExpress.Xpf.DemoBase.Layout;
namespace DevExpress.Xpf.DemoBase.DemoBase {
    public class DemoMainControl : DemoBasePartUniversalControl {
        public static readonly DependencyProperty NavigatorPresenterMinWidthProperty;
        public static readonly DependencyProperty NavigatorPresenterMinHeightProperty;
        MainLayoutControl mainLayoutControl;
        public event EventHandler DemoGone;
        public event EventHandler DemoCame;
        public System.Windows.Input.MouseButtonEventHandler Click;
        static DemoMainControl() {
            Type ownerType = typeof(DemoMainControl);
            NavigatorPresenterMinWidthProperty = DependencyProperty.Register("NavigatorPresenterMinWidth", typeof(double), ownerType, new PropertyMetadata(0.0d));
            NavigatorPresenterMinHeightProperty = DependencyProperty.Register("NavigatorPresenterMinHeight", typeof(double), ownerType, new PropertyMetadata(0.0d));
        }
        public DemoMainControl() {
            this.DefaultStyleKey = typeof(DemoMainControl);
            // Click is raised for every left-button press on the control, including presses a
            // child has already marked handled, because handledEventsToo is true.
            this.AddHandler(MouseLeftButtonDownEvent, new System.Windows.Input.MouseButtonEventHandler(RaiseClick), true);
            // Starts as gone, so GoneDemo is ignored until the layout part first reports
            // CenterCame.
            IsDemoGone = true;
        }
        public double NavigatorPresenterMinWidth {
            get { return (double)GetValue(NavigatorPresenterMinWidthProperty); }
            set { SetValue(NavigatorPresenterMinWidthProperty, value); }
        }
        public double NavigatorPresenterMinHeight {
            get { return (double)GetValue(NavigatorPresenterMinHeightProperty); }
            set { SetValue(NavigatorPresenterMinHeightProperty, value); }
        }
        public bool IsDemoGone { get; private set; }
        /// <summary>
        /// Does not change IsDemoGone itself; the flag turns false only when the part raises
        /// CenterCame.
        /// </summary>
        public void CameDemo() {
            mainLayoutControl.CameCenter();
        }
        public void GoneDemo(Direction direction) {
            // A second GoneDemo before the next CenterCame returns here and starts no further
            // transition.
            if(IsDemoGone) return;
            IsDemoGone = true;
            mainLayoutControl.GoneCenter(direction);
        }
        public void ShowCenterContent(object centerContent) {
            mainLayoutControl.CenterContent = centerContent;
        }
        void OnMainLayoutControlCenterGone(object sender, EventArgs e) {
            if(DemoGone != null) DemoGone(this, EventArgs.Empty);
        }
        void OnMainLayoutControlCenterCame(object sender, EventArgs e) {
            IsDemoGone = false;
            if(DemoCame != null) DemoCame(this, EventArgs.Empty);
        }
        void RaiseClick(object sender, System.Windows.Input.MouseButtonEventArgs e) {
            if (Click != null)
                Click(this, e);
        }
        protected override void OnApplyTemplateOverride() {
            base.OnApplyTemplateOverride();
            // The template must supply a part of this type under this name, because the
            // subscriptions below dereference it.
            mainLayoutControl = (MainLayoutControl)GetTemplateChild("MainLayoutControl");
            mainLayoutControl.CenterGone += OnMainLayoutControlCenterGone;
            mainLayoutControl.CenterCame += OnMainLayoutControlCenterCame;
        }
    }
}
