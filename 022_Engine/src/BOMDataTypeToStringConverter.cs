/*
 * Converts between a .NET Type and its localized display name for WPF bindings, covering string,
 * double, int, bool and decimal, with string as the fallback in both directions.
 * GetBOMDataTypeStrings lists the same names in the same order, which gives the set of values
 * ConvertBack recognizes.
 */
using System;
using System.Windows;
using System.Windows.Data;
using System.Windows.Controls;
using System.Collections.ObjectModel;

namespace Engine
{
    public class BOMDataTypeToStringConverter : System.Windows.Data.IValueConverter
    {
        #region IValueConverter Members

        public object Convert(object value, Type targetType, object parameter, System.Globalization.CultureInfo culture)
        {
            try
            {
                // A null value casts to a null Type and falls through to the fallback branch. A
                // non-Type value throws here and is caught below, so either way the String name
                // comes back.
                Type type = (Type)value;
                if (type == typeof(string))
                    return Properties.Resources.BOMDataTypeString;
                else if (type == typeof(double))
                    return Properties.Resources.BOMDataTypeDouble;
                else if (type == typeof(int))
                    return Properties.Resources.BOMDataTypeInteger;
                else if (type == typeof(bool))
                    return Properties.Resources.BOMDataTypeBoolean;
                else if (type == typeof(decimal))
                    return Properties.Resources.BOMDataTypeDecimal;
                else
                {
                    System.Diagnostics.Debug.Assert(false);
                    return Properties.Resources.BOMDataTypeString;
                }
            }
            catch (System.Exception)
            {
                System.Diagnostics.Debug.Assert(false);
                return Properties.Resources.BOMDataTypeString;
            }
        }

        public object ConvertBack(object value, Type targetType, object parameter, System.Globalization.CultureInfo culture)
        {
            string sValue = (string)value;
            // Matching ignores case through ToLower, so any capitalization of a listed name maps
            // back. A null value throws at ToLower, since nothing here catches it.
            if (sValue.ToLower() == Properties.Resources.BOMDataTypeString.ToLower())
                return typeof(string);
            else if (sValue.ToLower() == Properties.Resources.BOMDataTypeDouble.ToLower())
                return typeof(double);
            else if (sValue.ToLower() == Properties.Resources.BOMDataTypeInteger.ToLower())
                return typeof(int);
            else if (sValue.ToLower() == Properties.Resources.BOMDataTypeBoolean.ToLower())
                return typeof(bool);
            else if (sValue.ToLower() == Properties.Resources.BOMDataTypeDecimal.ToLower())
                return typeof(decimal);
            else
            {
                // Unrecognized text asserts in debug builds and maps to string.
                System.Diagnostics.Debug.Assert(false);
                return typeof(string);
            }
        }

        public static ObservableCollection<string> GetBOMDataTypeStrings()
        {
            // A new collection is built on every call, so callers may change it without affecting
            // others.
            ObservableCollection<string> enumList = new ObservableCollection<string>();
            enumList.Add(Properties.Resources.BOMDataTypeString);
            enumList.Add(Properties.Resources.BOMDataTypeDouble);
            enumList.Add(Properties.Resources.BOMDataTypeInteger);
            enumList.Add(Properties.Resources.BOMDataTypeBoolean);
            enumList.Add(Properties.Resources.BOMDataTypeDecimal);

            return enumList;
        }

        #endregion
    }
}
