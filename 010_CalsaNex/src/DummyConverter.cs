/*
 * Passes binding values through untouched in both directions.
 */
using System;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Data;
using System.Globalization;

namespace CalsaNex
{
    /// <summary>
    /// Returns the input value unchanged.
    /// </summary>
    public class DummyConverter : IValueConverter
    {
        /// <summary>
        /// No type conversion happens, so the target property must accept the source value's type
        /// as is, and null passes through as null.
        /// </summary>
        public object Convert(object value, Type targetType, object parameter, CultureInfo culture)
        {
            return value;
        }

        public object ConvertBack(object value, Type targetType, object parameter, CultureInfo culture)
        {
            return value;
        }
    }
}
