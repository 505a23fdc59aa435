/*
 * Small WPF helpers: position lookups, a bitmap snapshot of an element, and
 * MultiBindingFlagHelper. The read-only Value of MultiBindingFlagHelper follows TrueValue or
 * FalseValue through a one-way binding that is rebuilt whenever Flag changes.
 */
using System.Windows.Controls;
using System.Windows;
using System.Windows.Media.Imaging;
using System.Windows.Data;
using DevExpress.Xpf.Core;
using System.Windows.Media;
namespace DevExpress.Xpf.DemoBase.Helpers {
    public class UIHelper : DependencyObject {
        public static Point GetPosition(UIElement element, UIElement parent) {
            // Maps the element's top-left corner into the parent's coordinates.
            return element.TranslatePoint(new Point(), parent);
        }
        /// <summary>
        /// Returns null instead of a point when the element is not Visible, was measured at zero
        /// size, or makes the position lookup throw.
        /// </summary>
        public static Point? TryGetAbsolutePosition(UIElement element) {
            if(element.Visibility != Visibility.Visible) return null;
            if(SizeHelper.IsZero(element.DesiredSize)) return null;
            try {
                return GetPosition(element, null);
            } catch {
                return null;
            }
        }
        public static ImageSource GetScreenshot(FrameworkElement element) {
            // Renders at 96 dpi at the element's actual size, truncating fractional pixels; the
            // element must already be laid out for ActualWidth and ActualHeight to be set.
            var target = new RenderTargetBitmap((int)element.ActualWidth, (int)element.ActualHeight, 96, 96, PixelFormats.Default);
            target.Render(element);
            return target;
        }
    }
    public class SimpleControl : Control {
    }
    public class MultiBindingFlagHelper : Control {
        public static readonly DependencyProperty TrueValueProperty =
            DependencyProperty.RegisterAttached("TrueValue", typeof(object), typeof(MultiBindingFlagHelper), new PropertyMetadata(null));
        public static readonly DependencyProperty FalseValueProperty =
            DependencyProperty.RegisterAttached("FalseValue", typeof(object), typeof(MultiBindingFlagHelper), new PropertyMetadata(null));
        public static readonly DependencyProperty FlagProperty =
            DependencyProperty.RegisterAttached("Flag", typeof(bool), typeof(MultiBindingFlagHelper), new PropertyMetadata(false, (d, e) => ((MultiBindingFlagHelper)d).RaiseFlagChanged(e)));
        public static readonly DependencyProperty ValueProperty =
            DependencyProperty.RegisterAttached("Value", typeof(object), typeof(MultiBindingFlagHelper), new PropertyMetadata(null));
        public MultiBindingFlagHelper() {
            // Flag is false at construction, so Value first follows FalseValue.
            UpdateValueBinding();
        }
        public object TrueValue {
            get { return GetValue(TrueValueProperty); }
            set { SetValue(TrueValueProperty, value); }
        }
        public object FalseValue {
            get { return GetValue(FalseValueProperty); }
            set { SetValue(FalseValueProperty, value); }
        }
        public bool Flag {
            get { return (bool)GetValue(FlagProperty); }
            set { SetValue(FlagProperty, value); }
        }
        public object Value {
            get { return GetValue(ValueProperty); }
            private set { SetValue(ValueProperty, value); }
        }
        void RaiseFlagChanged(DependencyPropertyChangedEventArgs e) {
            UpdateValueBinding();
        }
        void UpdateValueBinding() {
            // Replacing the binding, rather than copying a value, keeps Value updating when the
            // chosen source property changes later.
            BindingOperations.SetBinding(this, MultiBindingFlagHelper.ValueProperty, new Binding(Flag ? "TrueValue" : "FalseValue") { Source = this, Mode = BindingMode.OneWay });
        } 
    }

    public class CustomContentControl : ContentControl {
    }
}
