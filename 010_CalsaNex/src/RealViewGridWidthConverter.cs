/*
 * Turns a count into a pixel width of one more cell than the count, for one-way bindings.
 */
using System;
using System.Windows;
using System.Windows.Data;

namespace CalsaNex
{
    public class RealViewGridWidthConverter : IValueConverter
    {
        public object Convert(object value, Type targetType, object parameter, System.Globalization.CultureInfo culture)
        {
            // For example, a value of 3 gives 4 × CellWidth. A null value becomes 0, which gives
            // one cell, and a value outside the Int16 range throws OverflowException.
            int valueInt16 = System.Convert.ToInt16(value);
            return (valueInt16 + 1) * App.Shared.CellWidth;
        }

        public object ConvertBack(object value, Type targetType, object parameter, System.Globalization.CultureInfo culture)
        {
            throw new NotSupportedException();
        }
    }
}
