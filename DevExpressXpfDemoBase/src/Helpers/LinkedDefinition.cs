using System.Windows;

namespace DevExpress.Xpf.DemoBase.Helpers {
    /// <summary>Attached Adjustment: a width an element gives up to a linked layout part (0 by default).</summary>
    public static class LinkedDefinition {
        public static readonly DependencyProperty AdjustmentProperty =
            DependencyProperty.RegisterAttached("Adjustment", typeof(double), typeof(LinkedDefinition), new PropertyMetadata(0d));
        public static double GetAdjustment(FrameworkElement element) {
            return (double)element.GetValue(AdjustmentProperty);
        }
        public static void SetAdjustment(FrameworkElement element, double value) {
            element.SetValue(AdjustmentProperty, value);
        }
    }
}
