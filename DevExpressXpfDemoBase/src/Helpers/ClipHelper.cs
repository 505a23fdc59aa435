/*
 * Attached bool property that copies its value to a FrameworkElement's ClipToBounds; the callback
 * runs only on change, so setting the default false first does nothing.
 */
using System.Windows;

namespace DevExpress.Xpf.DemoBase.Helpers {
    public static class ClipHelper {
        public static readonly DependencyProperty ClipToBoundsProperty =
            DependencyProperty.RegisterAttached("ClipToBounds", typeof(bool), typeof(ClipHelper), new PropertyMetadata(false, OnClipToBoundsChanged));

        static ClipHelper() {

        }
        public static void SetClipToBounds(DependencyObject element, bool value) {
            element.SetValue(ClipToBoundsProperty, value);
        }
        public static bool GetClipToBounds(DependencyObject element) {
            return (bool)element.GetValue(ClipToBoundsProperty);
        }
        private static void OnClipToBoundsChanged(DependencyObject d, DependencyPropertyChangedEventArgs e) {
            FrameworkElement element = d as FrameworkElement;
            // Other DependencyObjects can hold the value, but no clipping is applied to them.
            if(element == null)
                return;
            element.ClipToBounds = (bool)e.NewValue;
        }
    }
}
