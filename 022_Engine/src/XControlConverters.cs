/*
 * Supplies three WPF binding converters. One maps a textbox's corner radii to a border thickness
 * and back, one reports whether a string has content, and one passes a field width through only on
 * custom pages. Each reads the bound value by a direct cast, so a value of the wrong type throws;
 * the last two catch that and return a neutral result.
 */
using System;
using System.Globalization;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Data;

namespace Engine
{
    //We need CornerRadiusToThicknessConverter for the border of the textbox
    //dampen the force of exponentional increase
    public class XTextboxCornerRadiusToThickness : IValueConverter
    {
        /// <summary>
        /// Each side takes the square root of half a corner's radius, so a radius of 8 gives a
        /// thickness of 2. Bottom comes from BottomLeft, Left from TopLeft, Right from BottomRight
        /// and Top from TopRight.
        /// </summary>
        public object Convert(object value, Type targetType, object parameter, CultureInfo culture)
        {
            CornerRadius cornerRadius = (CornerRadius)value;
            Thickness thick;
            thick = new Thickness();
            thick.Bottom = Math.Sqrt(cornerRadius.BottomLeft / 2);
            thick.Left = Math.Sqrt(cornerRadius.TopLeft / 2);
            thick.Right = Math.Sqrt(cornerRadius.BottomRight / 2);
            thick.Top = Math.Sqrt(cornerRadius.TopRight / 2);
            return thick;
        }

        /// <summary>
        /// Uses the same corner-to-side pairing and squares twice each side, so a thickness of 2
        /// gives a radius of (2*2)^2 = 16.
        /// </summary>
        public object ConvertBack(object value, Type targetType, object parameter, CultureInfo culture)
        {
            CornerRadius cornerRadius; 
			cornerRadius = new CornerRadius();
            Thickness thickness = (Thickness)value;
            cornerRadius.BottomLeft = Math.Pow(thickness.Bottom * 2, 2);
            cornerRadius.TopLeft = Math.Pow(thickness.Left * 2, 2);
            cornerRadius.BottomRight = Math.Pow(thickness.Right * 2, 2);
            cornerRadius.TopRight = Math.Pow(thickness.Top * 2, 2);
            return cornerRadius;
        }
    }

    public class StringIsNotNullOrEmptyConverter : IValueConverter
    {
        /// <summary>
        /// Returns true when the string has at least one character; null and empty both give false.
        /// A non-string value makes the cast throw, which asserts in debug builds and yields null.
        /// </summary>
        public object Convert(object value, Type targetType, object parameter, CultureInfo culture)
        {
            try
            {
                string strBoundValue = (string)value;
                return (!string.IsNullOrEmpty(strBoundValue));
            }
            catch (Exception er)
            {
                System.Diagnostics.Debug.Assert(false, er.Message);
                return null;
            }
        }

        /// <summary>
        /// One-way only: asserts in debug builds and returns null.
        /// </summary>
        public object ConvertBack(object value, Type targetType, object parameter, CultureInfo culture)
        {
            System.Diagnostics.Debug.Assert(false);
            return null;
        }
    }

    public class FieldWidthConverter : IValueConverter
    {
        /// <summary>
        /// The parameter must be the field. A width of 120 comes back as 120 only when the field's
        /// page is a custom page; otherwise, or with no field or page, the result is NaN, which WPF
        /// treats as automatic width. A wrong-typed value or parameter returns Binding.DoNothing,
        /// so the target keeps its current value.
        /// </summary>
        public object Convert(object value, Type targetType, object parameter, CultureInfo culture)
        {
            try
            {
                double dblValue = (double)value;
                IGenericInputField objField = (IGenericInputField)parameter;
                if (objField == null || objField.ParentPage == null || !objField.ParentPage.IsCustomPage)
                    return Double.NaN;
                else
                    return dblValue; 
            }
            catch (Exception)
            {
                System.Diagnostics.Debug.Assert(false);
                return Binding.DoNothing;
            }
        }

        /// <summary>
        /// Applies the same page test in the other direction, so a width sent back from a
        /// non-custom page also becomes NaN.
        /// </summary>
        public object ConvertBack(object value, Type targetType, object parameter, CultureInfo culture)
        {
            try
            {
                double dblValue = (double)value;
                IGenericInputField objField = (IGenericInputField)parameter;
                if (objField == null || objField.ParentPage == null || !objField.ParentPage.IsCustomPage)
                    return Double.NaN;
                else
                    return dblValue; 
            }
            catch (Exception)
            {
                System.Diagnostics.Debug.Assert(false);
                return Binding.DoNothing;
            }
        }
    }
}
