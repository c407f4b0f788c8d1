/*
 * Converts any bound value to three times the configured control height, for example 22 to 66,
 * ignoring the value itself.
 */
using System;
using System.Windows.Controls;
using System.Windows;
using System.Diagnostics;
using System.Globalization;
using System.Windows.Data;

namespace Engine
{
    public class ThreeTimesControlHeightConverter : IValueConverter
    {
        public object Convert(object value, Type targetType, object parameter, System.Globalization.CultureInfo culture)
        {
            return ConfigureSettingsClass._me.ControlHeight  * 3;
        }

        public object ConvertBack(object value, Type targetType, object parameter, System.Globalization.CultureInfo culture)
        {
            // Converting back fails an assertion in debug builds and yields null.
            System.Diagnostics.Debug.Assert(false);
            return null;
        }
    }

}
