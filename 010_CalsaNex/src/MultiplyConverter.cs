/*
 * A binding converter that returns the bound value times the converter parameter, after turning
 * each into a double with UtilityFunctions.ConvertToDouble. For example, 40 and 0.5 give 20. Use
 * it on one-way bindings only.
 */
using System;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Data;

namespace CalsaNex
{
    public class MultiplyConverter : IValueConverter
    {
        public object Convert(object value, Type targetType, object parameter, System.Globalization.CultureInfo culture)
        {
            double number = UtilityFunctions.ConvertToDouble(value);
            double factor = UtilityFunctions.ConvertToDouble(parameter);
            return number * factor;
        }

        /// <summary>
        /// No reverse calculation is done; this always returns the boolean false, whatever value
        /// comes in.
        /// </summary>
        public object ConvertBack(object value, Type targetType, object parameter, System.Globalization.CultureInfo culture)
        {
            //no functionality
            return false;
        }
    }
}
