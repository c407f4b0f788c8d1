/*
 * Turns null and empty strings into null and passes any other string through unchanged, so bound
 * targets see no value instead of "".
 */
using System;
using System.Diagnostics;
using System.Windows.Data;


namespace Engine
{
    public class SetEmptyStringToNothingConverter : IValueConverter
    {
        #region IValueConverter Members
        public object Convert(object value, Type targetType, object parameter, System.Globalization.CultureInfo culture)
        {
            try
            {
                // A non-string value fails this cast, and the catch below turns it into null as
                // well.
                var str = (string)value;
                // Null and "" both return null, while whitespace-only text is kept.
                if (!((str != null) && str != ""))
                {
                    return null;
                }
                return str;
            }
            catch (Exception)
            {
                return null;
            }

        }

        public object ConvertBack(object value, Type targetType, object parameter, System.Globalization.CultureInfo culture)
        {
            // Meant only for one-way bindings; a debug build asserts, and null is returned either
            // way.
            Debug.Assert(false);
            return null;
        }
        #endregion
    }
}
