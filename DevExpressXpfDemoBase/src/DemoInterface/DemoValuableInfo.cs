/*
 * Hosts one demo module at a time inside the demo shell. AppearDemo builds a module from the
 * current DemoDescription through the static info's CreateDemoModule. It then subscribes to the
 * module's ActualLoaded event and binds the module's about-panel flag two-way to this control.
 * DisappearDemo undoes these steps in order and reports the previous description as unloaded. The
 * property-change overrides forward the view mode, flow direction and popup visibility to the
 * active module. If creating a module throws, an error TextBlock takes its place and the exception
 * is reported through RaiseDemoLoaded.
 */
using System;
using System.Windows;
using System.Windows.Controls;
using DevExpress.DemoData.Helpers;
using DevExpress.Xpf.Core;
using DevExpress.Xpf.Core.WPFCompatibility;
using DevExpress.Xpf.DemoBase.DemoBase;
using DevExpress.Xpf.DemoBase.Helpers;
using DevExpress.Xpf.DemoBase.Settings;
using DevExpress.Xpf.Core.Native;
using System.Windows.Resources;
using DevExpress.Xpf.DemoBase.DemosHelpers;
using System.Windows.Markup;
using System.Windows.Data;

namespace DevExpress.Xpf.DemoBase.DemoInterface {
    public partial class DemoValuableInfo : DemoValuableInfoBase {
        /// <summary>
        /// Description passed to RaiseDemoUnloaded at the end of DisappearDemo; while it is null,
        /// no unload notification is raised.
        /// </summary>
        private DemoDescription oldDemoDescription;

        public DemoValuableInfo() {
            // IsRTLSupported follows DemoDescription.SupportsRightToLeft one-way, resolved against
            // this instance, so changing the description updates it without further code.
            BindingOperations.SetBinding(this, IsRTLSupportedProperty, new Binding("DemoDescription.SupportsRightToLeft") { Source = this, Mode = BindingMode.OneWay });
        }

        /// <summary>
        /// Typed view of DemoModule: it returns null when DemoModule holds anything else, such as
        /// the error TextBlock, so every override treats that case like having no module.
        /// </summary>
        public DemoModule CurrentDemoModule {
            get { return DemoModule as DemoModule; }
            set { DemoModule = value; }
        }
        public override bool CanLeave() {
            // With no module, leaving is always allowed; otherwise the module decides.
            return CurrentDemoModule == null || CurrentDemoModule.CanLeave();
        }
        public override void RaiseDemoAppear() {
            base.RaiseDemoAppear();
            if(CurrentDemoModule == null) return;
            CurrentDemoModule.RaiseModuleAppear();
        }

        protected override void RaiseDemoModuleViewChanged(DependencyPropertyChangedEventArgs e) {
            if(CurrentDemoModule != null) {
                IsAboutShown = false;
                // Any view switch closes the about panel; a value other than Code or Xaml falls
                // through to the demo view.
                switch((DemoModuleView)e.NewValue) {
                    case DemoModuleView.Code:
                        CurrentDemoModule.DemoModuleControl.ShowCode();
                        break;
                    case DemoModuleView.Xaml:
                        CurrentDemoModule.DemoModuleControl.ShowXaml();
                        break;
                    case DemoModuleView.Demo:
                    default:
                        CurrentDemoModule.DemoModuleControl.ShowDemo();
                        break;
                }
            }
            // The base notification runs only after the module has switched its view.
            base.RaiseDemoModuleViewChanged(e);
        }
        protected override void RaiseDemoFlowDirectionChanged(DependencyPropertyChangedEventArgs e) {
            base.RaiseDemoFlowDirectionChanged(e);
            if(CurrentDemoModule == null) return;
            FlowDirection newFlowDirection = (FlowDirection)e.NewValue;
            // The new direction goes on the visual root and on the module content, while
            // DemoMainControl is pinned to LeftToRight. As a result, elements inside
            // DemoMainControl inherit left-to-right, except the module content, which is set
            // explicitly.
            FrameworkElement rootDemoElement = LayoutHelper.FindRoot(Parts.DemoMainControl) as FrameworkElement;
            if(rootDemoElement != null)
                rootDemoElement.FlowDirection = newFlowDirection;
            Parts.DemoMainControl.FlowDirection = FlowDirection.LeftToRight;
            CurrentDemoModule.DemoModuleControl.Content.FlowDirection = newFlowDirection;
        }
        protected override void RaiseIsPopupContentInvisibleChanged(DependencyPropertyChangedEventArgs e) {
            // The module receives the flag before the base notification runs.
            if(CurrentDemoModule != null)
                CurrentDemoModule.IsPopupContentInvisible = (bool)e.NewValue;
            base.RaiseIsPopupContentInvisibleChanged(e);
        }
        void DisappearDemo() {
            // The module is captured before CurrentDemoModule is cleared, so it can still be
            // cleared and notified after it is detached.
            DemoModule module = CurrentDemoModule;
            if(CurrentDemoModule != null) {
                // Before-disappear is raised while the module is still attached. The event is then
                // unsubscribed so a late ActualLoaded cannot report a removed module. The view,
                // about and popup flags return to their defaults for the next module.
                CurrentDemoModule.RaiseBeforeModuleDisappear();
                UnsubscribeDemoModuleEvents(CurrentDemoModule);
                CurrentDemoModule = null;
                DemoModuleView = DemoModuleView.Demo;
                IsAboutShown = false;
                IsPopupContentInvisible = false;
            }
            if(module != null) {
                // Clearing and the after-disappear notification happen only once the module is
                // detached.
                module.Clear();
                module.RaiseAfterModuleDisappear();
            }
            if(oldDemoDescription != null) {
                RaiseDemoUnloaded(oldDemoDescription);
            }
        }
        void AppearDemo() {
            try {
                DemoDescription demoDescription = DemoDescription;
                if(demoDescription != null) {
                    // The factory returns object; a ModuleType that is not a DemoModule makes this
                    // cast throw, and the catch below shows that error.
                    DemoModule demoModule = (DemoModule)Parts.DemoStaticInfo.CreateDemoModule(demoDescription);
                    SubscribeDemoModuleEvents(demoModule);
                    DemoModule = demoModule;
                    // For a successful module, DemoLoaded is raised later from
                    // OnDemoModuleActualLoaded, not here.
                    DemoDescriptionRowsCount = demoModule.GetDescriptionRowsCount();
                    PanelTopText = demoModule.DemoModuleControl.OptionsTopText;
                    // Two-way, so toggling the about panel in either the module control or this
                    // shell keeps both in step, including the reset in RaiseDemoModuleViewChanged.
                    demoModule.DemoModuleControl.SetBinding(DemoModuleControl.IsAboutShownProperty, new Binding("IsAboutShown") { Source = this, Mode = BindingMode.TwoWay });
                }
                else {
                    // With no description, loading is reported as finished at once, with no error.
                    RaiseDemoLoaded(null);
                }
            }
            catch(Exception e) {
                ShowErrorInDemoModule(e);
            }
        }
        void ShowErrorInDemoModule(Exception e) {
            // The TextBlock takes the module's place, so CurrentDemoModule is null afterwards and
            // DisappearDemo skips its module-specific steps.
            DemoModule = new TextBlock() { 
                Foreground = new System.Windows.Media.SolidColorBrush(System.Windows.Media.Colors.Yellow), 
                Text = ExceptionHelper.GetMessage(e), 
                Margin = new Thickness(40, 0, 0, 0) 
            };
            // Passing the exception tells listeners that loading failed.
            RaiseDemoLoaded(e);
        }
        void UnsubscribeDemoModuleEvents(DemoModule demoModule) {
            // Must mirror SubscribeDemoModuleEvents so each module's handler is removed exactly
            // once.
            demoModule.ActualLoaded -= OnDemoModuleActualLoaded;
        }
        void SubscribeDemoModuleEvents(DemoModule demoModule) {
            demoModule.ActualLoaded += OnDemoModuleActualLoaded;
        }
        void OnDemoModuleActualLoaded(object s, EventArgs e) {
            RaiseDemoLoaded(null);
        }
    }
}
