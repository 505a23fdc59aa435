namespace DevExpress.Xpf.DemoBase.DemoTesting {
    /// <summary>
    /// Contract that automated tests drive the demo launcher through: choose groups, demos and
    /// themes, switch between demo, XAML and code views, and read back the resulting state.
    /// </summary>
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
        /// <summary>
        /// Lets a test check a group before passing it to GetDemos or SetCurrentGroup.
        /// </summary>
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
        /// Ready-to-show and ready-to-hide are separate flags, so a test can wait for either
        /// transition to become possible before calling the matching method.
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
        /// Check this before SelectTheme when a theme may not be applicable.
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
        /// <summary>
        /// Returns a string rather than a bool, so the implementer can report what went wrong when
        /// a module did not load normally.
        /// </summary>
        string IsModuleLoadNormal();
        void CloseApplication();
        bool WaitBuildTester {
            get;
        }

    }
}
namespace DevExpress.Xpf.DemoBase.Helpers {
    public delegate bool AllowDelegate();
    public enum CodeLanguage {
        Plain = 0,
        XAML = 1,
        CS = 2,
        VB = 3,
    }
    public interface ICustomPanelLayoutCalculatorOwner {
        void InvalidateMeasure();
        void InvalidateArrange();
    }
    public interface ILoadDataAction {
        /// <summary>
        /// The caller supplies the dataset, adapter and connection, so the implementer fills data
        /// through objects it does not create.
        /// </summary>
        void LoadData(System.Data.DataSet ds, System.Data.OleDb.OleDbDataAdapter adapter, System.Data.OleDb.OleDbConnection connection);
    }
    public interface ISupportLayout {
        System.Windows.Size DesiredSize {
            get;
        }
        System.Windows.Size PerfectSize {
            get;
        }
        System.Windows.Size RenderSize {
            get;
        }

    }
    /// <summary>
    /// The numeric values are explicit, so reordering members does not change them.
    /// </summary>
    public enum LexemType {
        Error = 0,
        Block = 1,
        Symbol = 2,
        Object = 3,
        Property = 4,
        Value = 5,
        Space = 6,
        LineBreak = 7,
        Complex = 8,
        Comment = 9,
        PlainText = 10,
        String = 11,
        KeyWord = 12,
    }
    public enum ToolbarItemAlignment {
        None = 0,
        Left = 1,
        Right = 2,
    }
    public enum ToolbarItemViewStyle {
        Square = 0,
        Round = 1,
    }
    public enum TranslationDirection {
        Up = 0,
        Down = 1,
        Left = 2,
        Right = 3,
    }
}
namespace DevExpress.Xpf.DemoBase.Layout {
    /// <summary>
    /// Unlike TranslationDirection, this has Back and no vertical directions.
    /// </summary>
    public enum Direction {
        Left = 0,
        Right = 1,
        Back = 2,
    }
    public interface IMaximized {
        bool Maximized {
            get;
            set;
        }

    }
}
