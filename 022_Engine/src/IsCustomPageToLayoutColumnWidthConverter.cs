/*
 * Turns a bool that marks a page as custom into a layout column width, 200 for true and 0 for
 * false, and works in one direction only.
 */
#region Usings
using System;
using System.Diagnostics;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Data;
#endregion

namespace Engine
{
    /// <summary>
    /// converts whether a page is custom to the width of the layout column.
    /// </summary>
    public class IsCustomPageToLayoutColumnWidthConverter : IValueConverter
    {
        /// <summary>
        /// Convert the custom page flag to a column width.
        /// </summary>
        /// <param name="value">true if the page is custom.</param>
        /// <param name="targetType">type to convert to</param>
        /// <param name="parameter">user defined parameter</param>
        /// <param name="culture">culture</param>
        /// <returns></returns>
        public object Convert(object value, Type targetType, object parameter, System.Globalization.CultureInfo culture)
        {
            try
            {
                // The unboxing cast throws for null or for any non-bool value; that lands in the
                // catch below, which asserts in debug builds and returns 0.
                bool is_custom = (bool)value;
                double layout_width = 0;
                if (is_custom == true)
                {
                    // For example, true gives a boxed double of 200 and false gives a boxed double
                    // of 0.
                    layout_width = 200;
                }
                else
                {
                    layout_width = 0;
                }
                return layout_width;
            }
            catch (Exception)
            {
                Debug.Assert(false);
                return 0;
            }
        }

        /// <summary>
        /// not supported
        /// </summary>
        /// <param name="value"></param>
        /// <param name="targetType"></param>
        /// <param name="parameter"></param>
        /// <param name="culture"></param>
        /// <returns></returns>
        public object ConvertBack(object value, Type targetType,
            object parameter, System.Globalization.CultureInfo culture)
        {
            // Converting back is not supported; debug builds assert and release builds return
            // null.
            Debug.Assert(false);
            return null;
        }
    }
}
