/*
 * Holds two binding converters. FieldPositionConverter lets a double position through, in either
 * direction, only when the field passed as ConverterParameter sits on a custom page.
 * ColorToBrushConverter wraps a Color in a solid brush.
 */
using System;
using System.Windows.Data;
using System.Diagnostics;
using System.Windows;
using System.Windows.Controls;

namespace Engine
{
    public class FieldPositionConverter : IValueConverter
    {
        /// <summary>
        /// In every other case it returns Binding.DoNothing, which leaves the target unchanged
        /// rather than resetting it; a field on a standard page therefore keeps its laid-out
        /// position.
        /// </summary>
        public object Convert(object value, Type targetType, object parameter, System.Globalization.CultureInfo culture)
        {


            try
            {
                // A value that is not a double, or a parameter that is not an IGenericInputField,
                // throws on the cast; this asserts in debug builds and also ends in DoNothing. A
                // null parameter casts without error and fails the check below.
                Double doubleValue = (Double)value;
                IGenericInputField inputField = (IGenericInputField)parameter;
                if (inputField != null && inputField.ParentPage != null && inputField.ParentPage.IsCustomPage)
                {
                    return doubleValue;
                }
                else
                {
                    return Binding.DoNothing;
                }//if;



            }
            catch (System.Exception excep)
            {
                Debug.Assert(false, excep.Message);

                return Binding.DoNothing;
            }
        }//Convert

        /// <summary>
        /// Applies the same rule on the way back, so a moved position is written to the source only
        /// for fields on custom pages.
        /// </summary>
        public object ConvertBack(object value, Type targetType, object parameter, System.Globalization.CultureInfo culture)
        {



            try
            {
                Double doubleValue = (Double)value;
                IGenericInputField inputField = (IGenericInputField)parameter;
                if (inputField != null && inputField.ParentPage != null && inputField.ParentPage.IsCustomPage)
                {
                    return doubleValue;
                }
                else
                {
                    return Binding.DoNothing;
                }//if;



            }
            catch (System.Exception excep)
            {
                Debug.Assert(false, excep.Message);


                return Binding.DoNothing;
            }          
            
        }//ConvertBack
    }//class

    /// <summary>
    /// A boxed Color unboxes directly; any other value, including null, fails the cast and gives
    /// white.
    /// </summary>
    public class ColorToBrushConverter : IValueConverter
    {
        public object Convert(object value, Type targetType, object parameter, System.Globalization.CultureInfo culture)
        {


            try
            {
                System.Windows.Media.Color color = (System.Windows.Media.Color)value;
                return new System.Windows.Media.SolidColorBrush(color);

            }
            catch (System.Exception)
            {
                return new System.Windows.Media.SolidColorBrush(System.Windows.Media.Colors.White);
            }
        }//Convert

        /// <summary>
        /// One-way only: ConvertBack asserts and returns null.
        /// </summary>
        public object ConvertBack(object value, Type targetType, object parameter, System.Globalization.CultureInfo culture)
        {
            Debug.Assert(false);
            return null;
        }//ConvertBack



    }//class
}//namespace
