/*
 * Returns the incoming value unchanged in both directions, ignoring the target type, parameter and
 * culture.
 */
using System;
using System.Windows.Data;
using System.Windows;
using System.Globalization;

namespace DevExpress.Xpf.DemoBase.Helpers {
    public class EmptyConverter : IValueConverter {
        public object Convert(object value, Type targetType, object parameter, CultureInfo culture) {
            return value;
        }
        public object ConvertBack(object value, Type targetType, object parameter, CultureInfo culture) {
            return value;
        }
    }
}
