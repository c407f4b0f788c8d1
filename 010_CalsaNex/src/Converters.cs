/*
 * Two WPF value converters for the views' bindings, each implementing IValueConverter.
 */
using System;
using System.Windows.Data;
using System.Windows;

namespace CalsaNex
{
    public class ObjectExistsToBooleanConverter : IValueConverter
    {
        public object Convert(object value, Type targetType, object parameter, System.Globalization.CultureInfo culture)
        {
            // Yields true for any non-null value and false for null.
            return (value != null);
        }

        public object ConvertBack(object value, Type targetType, object parameter, System.Globalization.CultureInfo culture)
        {
            return null;
        }
    }

    public class RealViewGridHeightConverter : IValueConverter
    {
        public object Convert(object value, Type targetType, object parameter, System.Globalization.CultureInfo culture)
        {
            // The bound value is turned into a 16-bit integer, so a value of 3 gives 4 ×
            // RealViewCellHeight. Null converts to 0 and gives one cell height. Text that is not a
            // number, or a value outside the Int16 range, throws.
            int val = System.Convert.ToInt16(value);
            return (val + 1) * App.Shared.RealViewCellHeight;
        }

        public object ConvertBack(object value, Type targetType, object parameter, System.Globalization.CultureInfo culture)
        {
            throw new NotImplementedException();
        }
    }
}
