/*
 * Lookless control holding an ImageSource in the Source dependency property, null by default. Its
 * default style key is its own type, so the template that shows Source comes from an ExportImage
 * theme style.
 */
using System.Windows;
using System.Windows.Controls;
using System.Windows.Media;

namespace DevExpress.Xpf.DemoBase {
    public class ExportImage : Control {
        public static readonly DependencyProperty SourceProperty =
            DependencyProperty.Register("Source", typeof(ImageSource), typeof(ExportImage), new UIPropertyMetadata(null));

        public ImageSource Source {
            get { return (ImageSource)GetValue(SourceProperty); }
            set { SetValue(SourceProperty, value); }
        }
        static ExportImage() {
            DefaultStyleKeyProperty.OverrideMetadata(typeof(ExportImage), new FrameworkPropertyMetadata(typeof(ExportImage)));
        }
    }
}
