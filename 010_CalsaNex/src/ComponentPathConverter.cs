/*
 * Gives the DataTemplate that draws a component symbol: the application resource keyed by the
 * symbol name. An empty name gives the empty component's template, and a name with no template
 * the generic component's.
 */
using System;
using System.Windows;
using System.Windows.Data;

namespace CalsaNex
{
    public class ComponentPathConverter : IValueConverter
    {
        public object Convert(object value, Type targetType, object parameter, System.Globalization.CultureInfo culture)
        {
            string name = value as string;
            if (string.IsNullOrEmpty(name))
                name = Properties.Resources.compIDEmpty;
            return UtilityFunctions.FindResource(name) as DataTemplate
                ?? UtilityFunctions.FindResource(Properties.Resources.compIDGeneric) as DataTemplate;
        }

        public object ConvertBack(object value, Type targetType, object parameter, System.Globalization.CultureInfo culture)
        {
            throw new NotSupportedException();
        }
    }
}
