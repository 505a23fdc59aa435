using System;
using System.Globalization;
using System.Windows.Data;

namespace DevExpress.Xpf.DemoBase.Helpers {
    /// <summary>Adds the converter parameter (a number or numeric text) to the value: 800 with -50 gives 750.</summary>
    public class SummConverter : IValueConverter {
        public virtual object Convert(object value, Type targetType, object parameter, CultureInfo culture) {
            return ToDouble(value) + ToDouble(parameter);
        }
        public virtual object ConvertBack(object value, Type targetType, object parameter, CultureInfo culture) {
            return ToDouble(value) - ToDouble(parameter);
        }
        protected static double ToDouble(object value) {
            return value == null ? 0d : System.Convert.ToDouble(value, CultureInfo.InvariantCulture);
        }
    }
    /// <summary>
    /// Like SummConverter, but the value counts as at least BoundValue: with bound 640 and -560, a
    /// width of 800 gives 240 and any width up to 640 gives 80.
    /// </summary>
    public class BoundSummConverter : SummConverter {
        public double BoundValue { get; set; }
        public override object Convert(object value, Type targetType, object parameter, CultureInfo culture) {
            return Math.Max(ToDouble(value), BoundValue) + ToDouble(parameter);
        }
    }
}
