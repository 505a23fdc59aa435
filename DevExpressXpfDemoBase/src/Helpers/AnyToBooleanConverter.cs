/*
 * Turns any bound value into a bool by comparing it with TrueValue, and turns a bool back into
 * TrueValue or FalseValue. Invert flips the result in both directions.
 */
using System;
using System.Windows.Data;
using System.Windows;
using System.Globalization;

namespace DevExpress.Xpf.DemoBase.Helpers {
    public class AnyToBooleanConverter : DependencyConverter, IValueConverter {
        public static readonly DependencyProperty TrueValueProperty = 
            DependencyProperty.Register("TrueValue", typeof(object), typeof(AnyToBooleanConverter), new PropertyMetadata(null));
        public static readonly DependencyProperty FalseValueProperty =
            DependencyProperty.Register("FalseValue", typeof(object), typeof(AnyToBooleanConverter), new PropertyMetadata(null));

        public object TrueValue {
            get { return GetValue(TrueValueProperty); }
            set { SetValue(TrueValueProperty, value); }
        }
        public object FalseValue {
            get { return GetValue(FalseValueProperty); }
            set { SetValue(FalseValueProperty, value); }
        }
        public bool Invert { get; set; }
        public object Convert(object value, Type targetType, object parameter, CultureInfo culture) {
            // With no TrueValue set, null is the value that matches: a null value with Invert
            // false gives true, and any non-null value gives false.
            if(TrueValue == null)
                return (value == null) ^ Invert;
            // Uses TrueValue's own Equals, so a TrueValue of "A" against a value of "A" gives
            // true, or false when Invert is set.
            return TrueValue.Equals(value) ^ Invert;
        }
        public object ConvertBack(object value, Type targetType, object parameter, CultureInfo culture) {
            // A null or non-bool value becomes null here and maps like false: FalseValue, or
            // TrueValue when Invert is set.
            bool? val = value as bool?;
            if(!((val == true) ^ Invert))
                return FalseValue;
            return TrueValue;
        }
    }
}
