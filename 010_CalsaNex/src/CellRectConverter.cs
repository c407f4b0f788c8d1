/*
 * Turns a bound width and height into a Rect at the origin, for one-way multi-bindings.
 */
using System;
using System.Windows;
using System.Windows.Controls.Ribbon;
using System.Windows.Data;

namespace CalsaNex
{
    /// <summary>
    /// Builds a Rect at the origin from a width and a height.
    /// </summary>
    public class CellRectConverter : IMultiValueConverter
    {
        public object Convert(object[] values, Type targetType, object parameter, System.Globalization.CultureInfo culture)
        {
            try
            {
                // values[0] is the width and values[1] the height, so the order of the child
                // bindings matters.
                double width = UtilityFunctions.ConvertToDouble(values[0]);
                double height = UtilityFunctions.ConvertToDouble(values[1]);

                return new Rect(0.0 ,0.0, width, height);
            }
            catch
            {
                // Any exception, such as fewer than two values, a failed conversion or a negative
                // size rejected by the Rect constructor, yields a zero-size Rect.
                return new Rect(0.0 ,0.0, 0.0 ,0.0);
            }
        }

        public object[] ConvertBack(object value, Type[] targetTypes, object parameter, System.Globalization.CultureInfo culture)
        {
            // Converting back is not supported.
            throw new NotSupportedException();
        }

    }
}
