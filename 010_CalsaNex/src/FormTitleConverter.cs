/*
 * Builds a window title for one-way bindings from a base name, given as the converter parameter,
 * and the bound order number.
 */
using System;
using System.Linq;
using System.Windows.Data;


namespace CalsaNex
{
    /// <summary>
    /// Formats the Top of each widow where the name is every window, but the right hand side
    /// has the Order Number.  This way I don't have to have a lookup table to figure out the
    /// citeria to use, the criteria can be passed as a single parameter from the Caller.
    /// </summary>
    public class FormTitleConverter : System.Windows.Data.IValueConverter
    {
        public object Convert(Object value, Type targetType, Object parameter, System.Globalization.CultureInfo culture)
        {
            // Convert.ToString returns an empty string for null, so a null or unbound order number
            // yields just the base name.
            string orderNum = System.Convert.ToString(value);
            string windowTitleName = System.Convert.ToString(parameter);

            if (String.IsNullOrEmpty(orderNum))
            {
                return windowTitleName;
            }
            else
            {
                // Example: value "1024" with parameter "Configurator" gives "Configurator - 1024".
                return windowTitleName + " - " + orderNum;
            }
        }

        public object ConvertBack(Object value, Type targetType, Object parameter, System.Globalization.CultureInfo culture)
        {
            // One-way only: converting back always returns null.
            return null;
        }

    }
}
