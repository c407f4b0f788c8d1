/*
 * Converts enum values to their names for display and parses edited text back into the binding's
 * target enum type.
 */
using System;
using System.Windows.Data;
using System.Windows;
using System.Resources;
using System.Globalization;
using System.Windows.Controls;

namespace Engine
{
    public class StringToEnumConverter : IValueConverter
    {
        #region IValueConverter Members

        public object Convert(object value, Type targetType, object parameter, CultureInfo culture)
        {
            return value.ToString();
        }

        public object ConvertBack(object value, Type targetType, object parameter, CultureInfo culture)
        {
            string valueString = (string) value;
            // Matching ignores case, so "red" parses to a member named Red. A name that matches no
            // member throws from Enum.Parse.
            return Enum.Parse(targetType, valueString, true);
        }

        #endregion
    }
}
