/*
 * Multi-value converter that passes the first bound value through unless the second, read as an
 * integer index, is 0, in which case it yields null. Converting back returns the incoming value as
 * a one-element array.
 */
using System;
using System.Windows;
using System.Windows.Data;

namespace Engine
{
    public class ValueToComboBoxConverter : IMultiValueConverter
    {

        #region Converter Methods

        public object Convert(object[] values, Type targetType, object parameter, System.Globalization.CultureInfo culture)
        {
            int selectedIndex = System.Convert.ToInt32(values[1]);
            return (selectedIndex == 0) ? null : values[0];
        }

        public object[] ConvertBack(object value, Type[] targetTypes, object parameter, System.Globalization.CultureInfo culture)
        {
            object[] ret = new object[1];
            ret[0] = value;
            return ret;
        }

        #endregion

    }
}
