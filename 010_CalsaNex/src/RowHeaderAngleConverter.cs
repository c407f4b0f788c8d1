/*
 * Maps a bool to a rotation angle for one-way bindings: true gives 0 and false gives 180, both
 * returned as boxed doubles, the type RotateTransform.Angle takes.
 */
using System;
using System.Windows;
using System.Windows.Data;

namespace CalsaNex
{
    public class RowHeaderAngleConverter : IValueConverter
    {
        public object Convert(object value, Type targetType, object parameter, System.Globalization.CultureInfo culture)
        {
            // A non-bool value throws InvalidCastException, and a null value throws
            // NullReferenceException.
            bool valueBool = (bool)value;
            if (valueBool)
            {
                return 0.0;
            }
            return 180.0;
        }

        public object ConvertBack(object value, Type targetType, object parameter, System.Globalization.CultureInfo culture)
        {
            throw new System.NotSupportedException();
        }
    }
}
