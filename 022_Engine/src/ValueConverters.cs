/*
 * Holds two one-way display converters. One shows only the first line of multi-line text; the
 * other hides a grid combo while the rule builder is in raw-code mode.
 */
using System;
using System.Xml.XPath;
using System.Globalization;
using System.Windows.Data;
using System.Diagnostics;
using System.IO;
using System.Windows;

namespace Engine
{
    public class MultiLineToOneLineString : IValueConverter
    {
        public object Convert(object value, Type targetType, object parameter, CultureInfo culture)
        {//Takes first line.

            try
            {
                // Any value is turned into text first, so "A\r\nB" displays as A. A failure
                // asserts in debug builds and shows an empty string.
                string s = System.Convert.ToString(value);
                StringReader sr = new StringReader(s);
                return sr.ReadLine();
            }
            catch (Exception e)
            {
                Debug.Assert(false, e.Message);
                return "";
            }
        }

        public object ConvertBack(object value, Type targetType, object parameter, CultureInfo culture)
        {
            // One-way: converting back asserts in debug builds and returns null.
            Debug.Assert(false);
            return null;
        }
    }

    public class GridComboRuleModeToVisibilityConverter : IValueConverter
    {
        public object Convert(object value, Type targetType, object parameter, CultureInfo culture)
        {
            try
            {
                // Only RawCode collapses the element. Every other mode leaves it visible, and so
                // does a value that is not this enum, after a debug assertion.
                XRuleBuilder.RuleBuilderModeEnum rule  = (XRuleBuilder.RuleBuilderModeEnum)value;
                if (rule == XRuleBuilder.RuleBuilderModeEnum.RawCode)
                {
                    return Visibility.Collapsed;
                }
                else
                {
                    return Visibility.Visible;
                }

            }
            catch (Exception e)
            {
                Debug.Assert(false, e.Message);
                return Visibility.Visible;
            }
        }

        public object ConvertBack(object value, Type targetType, object parameter, CultureInfo culture)
        {
            throw new NotSupportedException();
        }
    }
}
