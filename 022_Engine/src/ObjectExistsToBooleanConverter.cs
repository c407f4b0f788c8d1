/*
 * Converts any bound value to true when it is non-null and to false when it is null, and works in
 * one direction only.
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
    public class ObjectExistsToBooleanConverter : IValueConverter
    {
        /// <summary>
        /// convert object into whether it exists
        /// </summary>
        /// <param name="value">object to check</param>
        /// <param name="targetType">type to convert to</param>
        /// <param name="parameter">user defined parameter</param>
        /// <param name="culture">culture</param>
        /// <returns>true if the object is not null</returns>
        public object Convert(object value, Type targetType, object parameter, System.Globalization.CultureInfo culture)
        {
            // Only null gives false; a zero or a boxed false is still an object and gives true.
            return value != null;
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
            // Converting back is not supported: debug builds stop at the assert and release builds
            // return null.
            Debug.Assert(false);
            return null;
        }
    }
}
