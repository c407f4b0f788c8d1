/*
 * Maps a bool to a grid angle in degrees: true gives 0 and false gives 90, boxed as double (the
 * type RotateTransform.Angle takes). A null or non-bool value makes the cast throw, and ConvertBack
 * always throws.
 */
using System;
using System.Windows.Data;

namespace CalsaNex
{
    public class OppositeGridAngleConverter : IValueConverter
    {
        public object Convert(object value, Type targetType, object parameter, System.Globalization.CultureInfo culture)
        {
            bool b = (bool)value;
            if (b)
            {
                return 0.0;
            }
            else
            {
                return 90.0;
            }
        }

        public object ConvertBack(object value, Type targetType, object parameter, System.Globalization.CultureInfo culture)
        {
            throw new NotImplementedException();
        }
    }
}
