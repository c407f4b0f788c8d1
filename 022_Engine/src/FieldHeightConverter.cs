/*
 * Passes a field height through a binding only when the field given as the converter parameter
 * sits on a custom page. Otherwise it yields NaN, which WPF treats as automatic height.
 * ConvertBack applies the same rule in the other direction.
 */
using System;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Data;

namespace Engine
{
    public class FieldHeightConverter : IValueConverter
    {
        public object Convert(object value, Type targetType, object parameter, System.Globalization.CultureInfo culture)
        {
            try
            {
                // The unboxing cast throws unless value is a boxed double, and the parameter cast
                // throws unless it is an IGenericInputField. Either failure lands in the catch.
                double height = (double)value;
                IGenericInputField field = (IGenericInputField)parameter;
                if (field != null && field.ParentPage != null && field.ParentPage.IsCustomPage)
                {
                    return height;
                }
                else
                {
                    return Double.NaN;
                }
            }
            catch (Exception ex)
            {
                // Asserts only in debug builds. Binding.DoNothing then leaves the bound target
                // unchanged instead of applying a value.
                System.Diagnostics.Debug.Assert(false, ex.Message);
                return System.Windows.Data.Binding.DoNothing;
            }
        }

        public object ConvertBack(object value, Type targetType, object parameter, System.Globalization.CultureInfo culture)
        {
            try
            {
                double height = (double)value;
                IGenericInputField field = (IGenericInputField)parameter;
                if (field != null && field.ParentPage != null && field.ParentPage.IsCustomPage)
                {
                    return height;
                }
                else
                {
                    return Double.NaN;
                }
            }
            catch (Exception ex)
            {
                System.Diagnostics.Debug.Assert(false, ex.Message);
                return System.Windows.Data.Binding.DoNothing;
            }
        }
    }
}
