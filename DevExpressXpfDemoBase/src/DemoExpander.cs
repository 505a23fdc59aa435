/*
 * Expander that looks up its default style under its own type key instead of Expander's.
 */
using System.Windows;
using System.Windows.Controls;
using DevExpress.Xpf.DemoBase.Helpers;

namespace DevExpress.Xpf.DemoBase {
    public class DemoExpander : Expander {
        static DemoExpander() {
            DefaultStyleKeyProperty.OverrideMetadata(typeof(DemoExpander), new FrameworkPropertyMetadata(typeof(DemoExpander)));
        }
    }
}
