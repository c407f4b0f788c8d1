/*
 * Turns true into Visible and false into Collapsed, and converts back with both Hidden and
 * Collapsed mapping to false.
 */
using System;
using System.Diagnostics;
using System.Windows;
using System.Windows.Data;


namespace Engine
{
    public class XBooleanToVisibilityConverter : IValueConverter
    {
        #region IValueConverter Members
        public object Convert(object value, Type targetType, object parameter, System.Globalization.CultureInfo culture)
        {
            const bool flag = true;
            var returnValue = Visibility.Visible;

            // Unboxes directly, so a null or non-bool value throws instead of falling back to the
            // Visible default.
            var boolValue = (bool)value;
            if (boolValue == false)
                returnValue = Visibility.Collapsed;
            else if (boolValue == flag)
                returnValue = Visibility.Visible;

            return returnValue;
        }

        public object ConvertBack(object value, Type targetType, object parameter, System.Globalization.CultureInfo culture)
        {
            var visValue = (Visibility)value;

            // Any Visibility other than the three named members hits the debug assertion and is
            // treated as false.
            switch (visValue)
            {
                case Visibility.Visible:
                    return true;
                case Visibility.Hidden:
                case Visibility.Collapsed:
                    return false;
                default:
                    Debug.Assert(false);
                    return false;

            }
        }
        #endregion
    }
}
