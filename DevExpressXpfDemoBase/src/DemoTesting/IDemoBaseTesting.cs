/*
 * Declares the surface through which test code drives and inspects the demo shell. It covers
 * reading the group and demo catalog, choosing a current group and demo, and switching among the
 * demo, XAML and code views. It also shows or hides the module description and theme selector, and
 * selects themes. Properties expose the resulting state and text, and event instances cover module
 * appearance, unloading and theme selection, so a caller can act and then check the matching flag
 * or event.
 */
namespace DevExpress.Xpf.DemoBase.DemoTesting {
    public interface IDemoBaseTesting {
        DevExpress.Xpf.Core.Theme DefaultTheme {
            get;
        }
        System.Windows.FrameworkElement DemoModule {
            get;
        }
        string DemoModuleDescription {
            get;
        }
        bool FirstModuleLoaded {
            get;
        }
        System.Collections.Generic.IList<GroupDescription> Groups {
            get;
        }
        bool HasGroup(GroupDescription group);
        System.Collections.Generic.IList<DemoDescription> GetDemos(GroupDescription group);
        DevExpress.Xpf.DemoBase.Helpers.EventInstanceBase DemoModuleAppearEvent {
            get;
        }
        System.Exception DemoModuleException {
            get;
        }
        GroupDescription CurrentGroup {
            get;
        }
        DemoDescription CurrentDemo {
            get;
        }
        DevExpress.Xpf.DemoBase.Helpers.EventInstanceBase DemoModuleUnloadedEvent {
            get;
        }
        /// <summary>
        /// These readiness flags are separate from the show and hide methods below, so a caller can
        /// test them before calling ShowDemoModuleDescription or HideDemoModuleDescription.
        /// </summary>
        bool IsDemoModuleDescriptionReadyToShow {
            get;
        }
        bool IsDemoModuleDescriptionReadyToHide {
            get;
        }
        void ShowDemoModuleDescription();
        void HideDemoModuleDescription();
        bool IsDemoModuleDescriptionHidden {
            get;
        }
        void ShowXaml();
        void ShowCode();
        void ShowDemo();
        string XamlText {
            get;
        }
        string CodeText {
            get;
        }
        bool IsThemeSelectorHidden {
            get;
        }
        void ShowThemeSelector();
        void SetCurrentGroup(GroupDescription group);
        void SetCurrentDemo(DemoDescription demo);
        void SelectTheme(DevExpress.Xpf.Core.Theme theme);
        /// <summary>
        /// Pairs with SelectTheme, so a caller can query a theme before asking for it.
        /// </summary>
        bool CanSwitchToTheme(DevExpress.Xpf.Core.Theme theme);
        DevExpress.Xpf.DemoBase.Helpers.EventInstanceBase ThemeSelectedEvent {
            get;
        }
        bool IsXamlShowed {
            get;
        }
        bool IsDemoShowed {
            get;
        }
        bool IsCodeShowed {
            get;
        }
        void ResetFocus();
        string IsModuleLoadNormal();
        void CloseApplication();
        bool WaitBuildTester {
            get;
        }

    }
}
