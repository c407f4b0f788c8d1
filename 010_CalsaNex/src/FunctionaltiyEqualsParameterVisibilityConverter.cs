/*
 * A visibility converter that shows an element only when the bound Schem value equals the
 * converter parameter and collapses it otherwise. An unset value collapses, and null or a
 * non-Schem value counts as Schem.Inlet. It only converts one way; ConvertBack throws.
 */
using System;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Data;
using CalsaNexInterfaces;

namespace CalsaNex
{
    public class FunctionaltiyEqualsParameterVisibilityConverter : IValueConverter
    {

        public object Convert(object value, Type targetType, object parameter, System.Globalization.CultureInfo culture)
        {
            //this function just checks if the passed in value (should be the functionality of the given pipe)
            //is the same as the parameter passed in (since parameter passed also needs to be of the same enum type)
            //if they are the same, return visible else return collapsed

            if (value == DependencyProperty.UnsetValue)
                return Visibility.Collapsed;

            // Null or a non-Schem value is treated as Schem.Inlet. For example, null with
            // parameter Schem.Inlet gives Visible, and null with any other parameter gives
            // Collapsed.
            if (value == null || value.GetType() != typeof(Schem))
                value = Schem.Inlet; //use default value

            // Boxed enums are equal only when both type and value match. A parameter given as the
            // plain string "Inlet" never matches, so such an element stays collapsed.
            if (object.Equals(value, parameter))
                return Visibility.Visible;

            return Visibility.Collapsed;
        }

        public object ConvertBack(object value, Type targetType, object parameter, System.Globalization.CultureInfo culture)
        {
            throw new NotSupportedException();
        }
    }
}
