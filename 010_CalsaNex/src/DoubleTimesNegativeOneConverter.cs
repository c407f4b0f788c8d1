/*
 * Negates a double for bindings, one way only.
 */
using System;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Data;
using System.Globalization;

namespace CalsaNex
{
    /// <summary>
    /// Converts the input value to its negative.
    /// </summary>
    public class DoubleTimesNegativeOneConverter : IValueConverter
    {
        /// <summary>
        /// The unboxing cast needs a boxed double, so an int or a null source throws instead of
        /// converting. For example, 12.5 becomes −12.5.
        /// </summary>
        public object Convert(object value, Type targetType, object parameter, CultureInfo culture)
        {
            double dblActValue = (double)value;

            // Do you math
            return dblActValue * -1;
        }

        /// <summary>
        /// Throws, so two-way bindings cannot push values back through this converter.
        /// </summary>
        public object ConvertBack(object value, Type targetType, object parameter, CultureInfo culture)
        {
            throw new NotImplementedException();
        }
    }
}
