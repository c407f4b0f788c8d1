/*
 * Returns the ConverterParameter brush when the bound value is true. Otherwise it returns
 * UnsetValue, which makes the binding use its FallbackValue or the property's default.
 */
using System;
using System.Windows;
using System.Windows.Media;
using System.Windows.Data;

namespace CalsaNex
{
    public class BooleanToBrushConverter : IValueConverter
    {
        public object Convert(object value, Type targetType, object parameter, System.Globalization.CultureInfo culture)
        {
            // The cast comes before the bool test, so a parameter that is not a Brush throws even
            // when the value is false.
            Brush brush = (Brush)parameter;
            bool booleanValue = (bool)value;
            if (booleanValue)
            {
                return brush;
            }
            else
            {
                return DependencyProperty.UnsetValue;
            }
        }

        public object ConvertBack(object value, Type targetType, object parameter, System.Globalization.CultureInfo culture)
        {
            // Always returns false, whatever brush comes back.
            return false;
        }
    }
}
