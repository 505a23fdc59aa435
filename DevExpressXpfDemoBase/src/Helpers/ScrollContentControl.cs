using System;
using System.Windows;
using System.Windows.Controls;

namespace DevExpress.Xpf.DemoBase.Helpers {
    /// <summary>
    /// Content host that scrolls its content when the content is larger than the control.
    /// GetChildSize gives the size a measured child takes in such a host.
    /// </summary>
    public class ScrollContentControl : ContentControl {
        public ScrollContentControl() {
            DefaultStyleKey = typeof(ScrollContentControl);
        }
        /// <summary>
        /// The child's desired size; a stretched child also fills a finite available width or height.
        /// </summary>
        public static Size GetChildSize(UIElement child, Size availableSize) {
            Size size = child.DesiredSize;
            FrameworkElement element = child as FrameworkElement;
            if(element == null) return size;
            double width = size.Width, height = size.Height;
            if(element.HorizontalAlignment == HorizontalAlignment.Stretch && !double.IsInfinity(availableSize.Width))
                width = Math.Max(width, availableSize.Width);
            if(element.VerticalAlignment == VerticalAlignment.Stretch && !double.IsInfinity(availableSize.Height))
                height = Math.Max(height, availableSize.Height);
            return new Size(width, height);
        }
    }
}
