/*
 * Three WPF value converters. Two of them map between localized display names from
 * Engine.Properties.Resources and page or field control instances. Their Convert methods turn an
 * instance into a name by its exact runtime type, and their ConvertBack methods build a new
 * default instance from a name matched case-insensitively. GetPageControlNames supplies the page
 * names in the same form, so UI choices line up with ConvertBack. The third converter turns a
 * double into a uniform CornerRadius.
 */
using System;
using System.Windows.Data;
using Engine;
using System.Collections.ObjectModel;
using System.Diagnostics;

namespace Engine 
{
    public class PageControlNameToControlConverter  : System.Windows.Data.IValueConverter
    {
        public object Convert(object value, Type targetType, object parameter, System.Globalization.CultureInfo culture)
        {
            // A value that is not an IPageControl makes this cast throw; null passes the cast and
            // yields an empty string.
            IPageControl IpageControl = (IPageControl)value;
            if (IpageControl == null)
            {
                return "";
            }
            else
            {
                // GetType().Equals demands an exact type match, so a subclass of XPage or
                // XCustomPage falls through to the assert branch.
                if (IpageControl.GetType().Equals(typeof(XPage)))
                {
                    return Engine.Properties.Resources.PageControlAutomatic;
                }
                else if (IpageControl.GetType().Equals(typeof(XCustomPage)))
                {
                    return Engine.Properties.Resources.PageControlCustomLayout;
                }
                else
                {
                    // An unknown page type stops at the assert in debug builds and shows as an
                    // empty string in release builds.
                    System.Diagnostics.Debug.Assert(false);
                    return "";
                }
            }
        }
        /// <summary>
        /// Each call returns a new instance, so settings on the previously selected page control
        /// are not carried over.
        /// </summary>
        public object ConvertBack(object value, Type targetType, object parameter, System.Globalization.CultureInfo culture)
        {
            string pageControlName = value as string;
            if (pageControlName == null)
            {
                return null;
            }
            else
            {
                // Both sides are lowercased with the current culture before comparing, so
                // differences in letter case alone still match.
                if (pageControlName.ToLower() == Engine.Properties.Resources.PageControlAutomatic.ToLower())
                {
                    return new XPage();
                }
                else if (pageControlName.ToLower() == Engine.Properties.Resources.PageControlCustomLayout.ToLower())
                {
                    return new XCustomPage();
                }
                else
                {
                    System.Diagnostics.Debug.Assert(false);
                    return null;
                }
            }
        }
        /// <summary>
        /// Returns a new collection on each call, with the automatic layout first and the custom
        /// layout second.
        /// </summary>
        public static ObservableCollection<string> GetPageControlNames()
        {
            ObservableCollection<string> tempList = new ObservableCollection<string>();
            tempList.Add(Engine.Properties.Resources.PageControlAutomatic);
            tempList.Add(Engine.Properties.Resources.PageControlCustomLayout);
            return (tempList);
        }
    }
    public class FieldControlNameToControlConverter : System.Windows.Data.IValueConverter
    {
        public object Convert(object value, Type targetType, object parameter, System.Globalization.CultureInfo culture)
        {
            // A null control is valid and shows as the FieldControlNone name. ConvertBack maps
            // that name back to null.
            IGenericFieldControl IfieldControl = (IGenericFieldControl)value;
            if (IfieldControl == null)
            {
                return Engine.Properties.Resources.FieldControlNone;
            }
            else
            {
                if (IfieldControl.GetType().Equals(typeof(XTextBox)))
                {
                    return Engine.Properties.Resources.FieldControlTextBox;
                }
                else if (IfieldControl.GetType().Equals(typeof(XCheckBox)))
                {
                    return Engine.Properties.Resources.FieldControlCheckBox;
                }
                else if (IfieldControl.GetType().Equals(typeof(XComboBox)))
                {
                    return Engine.Properties.Resources.FieldControlComboBox;
                }
                else if (IfieldControl.GetType().Equals(typeof(XDBComboBox)))
                {
                    return Engine.Properties.Resources.FieldControlDatabaseComboBox;
                }
                else if (IfieldControl.GetType().Equals(typeof(XTextBoxButton)))
                {
                    return Engine.Properties.Resources.FieldControlTextBoxWithButton;
                }
                else if (IfieldControl.GetType().Equals(typeof(XCardBox)))
                {
                    return Engine.Properties.Resources.FieldControlCardBox;
                }
                else if (IfieldControl.GetType().Equals(typeof(XColorPicker)))
                {
                    return Engine.Properties.Resources.FieldControlColorPicker;
                }
                else if (IfieldControl.GetType().Equals(typeof(XImage)))
                {
                    return Engine.Properties.Resources.FieldControlImage;
                }
                else if (IfieldControl.GetType().Equals(typeof(XMultilineTextBox)))
                {
                    return Engine.Properties.Resources.FieldControlMultilineTextbox;
                }
                else if (IfieldControl.GetType().Equals(typeof(XFieldButton)))
                {
                    return Engine.Properties.Resources.FieldControlButton;
                }
                else
                {
                    System.Diagnostics.Debug.Assert(false);
                    // After the assert, the full type name is returned so an unmapped control
                    // still displays something. ConvertBack turns that name into null.
                    return IfieldControl.GetType().ToString();
                }
            }
        }
        public object ConvertBack(object value, Type targetType, object parameter, System.Globalization.CultureInfo culture)
        {
            string controlName = value as string;
            if (controlName == null)
            {
                return null;
            }
            else
            {
                // This check round-trips the null case of Convert.
                if (controlName.ToLower() == Engine.Properties.Resources.FieldControlNone.ToLower())
                {
                    return null;
                }
                else if (controlName.ToLower() == Engine.Properties.Resources.FieldControlTextBox.ToLower())
                {
                    return new XTextBox();
                }
                else if (controlName.ToLower() == Engine.Properties.Resources.FieldControlTextBoxWithButton.ToLower())
                {
                    return new XTextBoxButton();
                }
                else if (controlName.ToLower() == Engine.Properties.Resources.FieldControlCheckBox.ToLower())
                {
                    return new XCheckBox();
                }
                else if (controlName.ToLower() == Engine.Properties.Resources.FieldControlComboBox.ToLower())
                {
                    return new XComboBox();
                }
                else if (controlName.ToLower() == Engine.Properties.Resources.FieldControlDatabaseComboBox.ToLower())
                {
                    return new XDBComboBox();
                }
                else if (controlName.ToLower() == Engine.Properties.Resources.FieldControlCardBox.ToLower())
                {
                    return new XCardBox();
                }
                else if (controlName.ToLower() == Engine.Properties.Resources.FieldControlColorPicker.ToLower())
                {
                    return new XColorPicker();
                }
                else if (controlName.ToLower() == Engine.Properties.Resources.FieldControlImage.ToLower())
                {
                    return new XImage();
                }
                else if (controlName.ToLower() == Engine.Properties.Resources.FieldControlMultilineTextbox.ToLower())
                {
                    return new XMultilineTextBox();
                }
                else if (controlName.ToLower() == Engine.Properties.Resources.FieldControlButton.ToLower())
                {
                    return new XFieldButton();
                }
                else
                {
                    // Unrecognized names return null with no assert, the same result as the None
                    // name.
                    return null;
                }
            }
        }
    }
    /// <summary>
    /// Turns a double into a CornerRadius with all four corners equal.
    /// </summary>
    public class DoubleToCornerRadiusConverter : System.Windows.Data.IValueConverter
    {
        #region IValueConverter Members

        public object Convert(object value, Type targetType, object parameter, System.Globalization.CultureInfo culture)
        {
            try
            {
                // Unboxing needs a boxed double exactly. For example, 4.0 gives CornerRadius(4).
                // An int or a string throws here, the catch asserts in debug builds, and the
                // result is a radius of 0.
                double radiusValue = (double)value;
                return (new System.Windows.CornerRadius(radiusValue));
            }
            catch (Exception ex)
            {
                System.Diagnostics.Debug.Assert(false, ex.Message);
                return (new System.Windows.CornerRadius(0));
            }
        }

        /// <summary>
        /// This converter is one-way only, so ConvertBack asserts and returns null.
        /// </summary>
        public object ConvertBack(object value, Type targetType, object parameter, System.Globalization.CultureInfo culture)
        {
            Debug.Assert(false);
            return null;
        }

        #endregion
    }
}
