/*
 * Converts a bound value to Visible when it equals the converter parameter and to Collapsed
 * otherwise, for one-way use only.
 */
using System;
using System.Windows.Data;
using System.Windows.Controls;
using System.Windows;
using ACadComExtender.Interop;

namespace Engine
{
    class ObjectEqualToVisibilityConverter : IValueConverter
    {
        public object Convert(object value, Type targetType, object parameter, System.Globalization.CultureInfo culture)
        {
            // object.Equals handles nulls, so a null value matches a null parameter; the boolean
            // then goes through BooleanToVisibilityConverter.
            return (new BooleanToVisibilityConverter().Convert(object.Equals(value, parameter), targetType, null, null));
        }

        public object ConvertBack(object value, Type targetType, object parameter, System.Globalization.CultureInfo culture)
        {
            //ConvertBack(value) does not make sense in a scenario in which convert is called more than one to one
            throw new NotSupportedException();
        }
    }
}
