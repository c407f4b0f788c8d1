/*
 * Turns one double into a uniform Thickness, so a single number can drive all four sides of a
 * margin, padding or border. For example, 2.5 yields 2.5 on the left, top, right and bottom.
 */
using System;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Data;

namespace Engine
{
    public class DoubleToThicknessConverter : IValueConverter
    {
        public object Convert(object value, Type targetType, object parameter, System.Globalization.CultureInfo culture)
        {
            try
            {
                double dblVal = (double)value;
                return new Thickness(dblVal);
            }
            catch (Exception ex)
            {
                // A value that is not a boxed double asserts in debug builds and falls back to a
                // zero thickness.
                System.Diagnostics.Debug.Assert(false, ex.Message);
                return new Thickness(0);
            }
        }

        public object ConvertBack(object value, Type targetType, object parameter, System.Globalization.CultureInfo culture)
        {
            System.Diagnostics.Debug.Assert(false);
            return null;
        }
    }
}
