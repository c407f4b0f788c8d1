/*
 * A converter that turns a fraction into whole-number percent text. The value goes through
 * UtilityFunctions.ConvertToDouble, is scaled by 100 and rounded to 0 decimals, and "%" is
 * appended. For example, 0.256 becomes 25.6, then 26, then "26%". It only converts one way.
 */
using System;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Data;

namespace CalsaNex
{
    public class MultipleToPercentageStringConverter : IValueConverter
    {
        public object Convert(object value, Type targetType, object parameter, System.Globalization.CultureInfo culture)
        {
            double percent = UtilityFunctions.ConvertToDouble(value);
            percent = percent * 100;
            // Math.Round with no mode rounds halves to the even neighbour, so 0.125 gives 12.5,
            // then "12%", while 0.135 gives 13.5, then "14%".
            percent = Math.Round(percent, 0);
            return System.Convert.ToString(percent) + "%";
        }

        public object ConvertBack(object value, Type targetType, object parameter, System.Globalization.CultureInfo culture)
        {
            // Turning percent text back into a fraction is not supported; a two-way binding gets a
            // NotSupportedException.
            throw new NotSupportedException();
        }
    }
}
