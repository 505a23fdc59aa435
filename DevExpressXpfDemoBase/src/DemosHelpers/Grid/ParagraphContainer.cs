/*
 * Control holding one document Paragraph, which XAML can supply as direct content because
 * Paragraph is the content property.
 */
using System.Windows;
using System.Windows.Controls;
using System.Windows.Documents;
using System.Windows.Markup;

namespace DevExpress.Xpf.DemoBase.DemosHelpers.Grid {
    [ContentProperty("Paragraph")]
    public class ParagraphContainer : Control {
        public System.Windows.Documents.Paragraph Paragraph { get; set; }
    }
}
