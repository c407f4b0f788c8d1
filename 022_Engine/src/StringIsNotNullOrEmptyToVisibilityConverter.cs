/*
 * Turns a text into a Visibility: Visible when StringIsNotNullOrEmptyConverter reports true,
 * otherwise Hidden.
 */
using System;
using System.Diagnostics;
using System.Globalization;
using System.Text;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Data;

namespace Engine
{
    public class StringIsNotNullOrEmptyToVisibilityConverter : IValueConverter
    {
        public object Convert(object value, Type targetType, object parameter, System.Globalization.CultureInfo culture)
        {
            StringIsNotNullOrEmptyConverter converter = new StringIsNotNullOrEmptyConverter();
            bool isNullOrEmpty = !System.Convert.ToBoolean(converter.Convert(value, typeof(bool), parameter, culture));
            if (!isNullOrEmpty)
            {
                return Visibility.Visible;
            }
            else
            {
                // Hidden, not Collapsed, so the element keeps its layout space.
                return Visibility.Hidden;
            }
        }

        /// <summary>
        /// One-way only: debug builds assert, and null is returned.
        /// </summary>
        public object ConvertBack(object value, Type targetType, object parameter, System.Globalization.CultureInfo culture)
        {
            Debug.Assert(false);
            return null;
        }
    }
}
