using System.Windows;
using System.Windows.Controls;
using DevExpress.DemoData.Helpers;
using DevExpress.Utils;

namespace DevExpress.Xpf.DemoBase.Helpers {
    public static partial class DemoImage {
        /// <summary>
        /// Shows the image resource at Path (inside this assembly) in the Image it is attached to;
        /// an empty path clears the image.
        /// </summary>
        static void RaisePathChanged(DependencyObject d, DependencyPropertyChangedEventArgs e) {
            Image image = d as Image;
            if(image == null) return;
            string path = (string)e.NewValue;
            image.Source = string.IsNullOrEmpty(path) ? null : ImageSourceHelper.GetImageSource(AssemblyHelper.GetResourceUri(typeof(DemoImage).Assembly, path));
        }
    }
}
