using System.ComponentModel;
using System.Windows.Controls;

namespace DevExpress.Xpf.DemoBase.Helpers {
    /// <summary>A tool tip that XAML can give as plain text (through CustomToolTipConverter).</summary>
    [TypeConverter(typeof(CustomToolTipConverter))]
    public class CustomToolTip : ToolTip {
        public string StringContent {
            get { return Content as string; }
            set { Content = value; }
        }
    }
}
