/*
 * A binding converter that shows an enum value by one of its names, as Enum.ToString may give any
 * of a value's second names: the first of the comma-separated names of the converter parameter
 * that the value carries, else the name it is declared with (UtilityFunctions.GetDeclaredName).
 * For example, the multi-position picks show AIRBYPASS rather than Connector, and the layout picker
 * TTopThru rather than ComponentTeeFunc. Use it on one-way bindings only.
 */
using System;
using System.Windows.Data;

namespace CalsaNex
{
    public class EnumNameConverter : IValueConverter
    {
        public object Convert(object value, Type targetType, object parameter, System.Globalization.CultureInfo culture)
        {
            if (value == null || !value.GetType().IsEnum)
                return value;
            string names = parameter as string;
            return UtilityFunctions.GetDeclaredName(value.GetType(), value, names == null ? new string[0] : names.Split(','));
        }

        public object ConvertBack(object value, Type targetType, object parameter, System.Globalization.CultureInfo culture)
        {
            throw new System.NotSupportedException();
        }
    }
}
