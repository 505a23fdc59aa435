/*
 * Shared helper types: a parameterless yes/no delegate, enums for code language, lexeme kinds,
 * toolbar item placement and style, and movement direction, plus small interfaces for layout
 * owners, OLE DB data loading and element sizes.
 */
namespace DevExpress.Xpf.DemoBase.Helpers {
    public delegate bool AllowDelegate();
    /// <summary>
    /// DemoHelper.GetDemoLanguage gives VB or CS, and CS for a null assembly.
    /// </summary>
    public enum CodeLanguage {
        Plain = 0,
        XAML = 1,
        CS = 2,
        VB = 3,
    }
    /// <summary>
    /// A UIElement-derived class already has both public methods, so it meets this interface
    /// without new code.
    /// </summary>
    public interface ICustomPanelLayoutCalculatorOwner {
        void InvalidateMeasure();
        void InvalidateArrange();
    }
    public interface ILoadDataAction {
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
