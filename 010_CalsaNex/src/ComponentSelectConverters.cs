/*
 * Two one-way value converters for the component selection page. The first turns a Schem value
 * into the drawing that shows it, with its own drawing for InMan. The second turns a component
 * name into the control frame of that component's first user page. Both throw from ConvertBack.
 */
using System;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Data;

using Engine;                  
using DriversHub;
using CalsaNexInterfaces;

namespace CalsaNex
{
    #region Converters

    public class FunctionalityPathConverterForCompSelect : IValueConverter
    {
        public object Convert(object value, Type targetType, object parameter, System.Globalization.CultureInfo culture)
        {
            // Anything that is not a Schem, null included, is treated as Schem.Unknown and handed
            // on like any other value.
            if (value == null || !(value is Schem))
            {
                value = Schem.Unknown;
            }
            Schem schem = (Schem)value;
            if (schem == Schem.InMan)
            {
                return new Iso();
            }
            else
            {
                // Every other Schem gets whatever FunctionalityPathConverter produces for it,
                // asked for a FrameworkElement with no parameter or culture.
                var funcConv = new FunctionalityPathConverter();
                return funcConv.Convert(schem, typeof(FrameworkElement), null, null);
            }
        }

        public object ConvertBack(object value, Type targetType, object parameter, System.Globalization.CultureInfo culture)
        {
            throw new NotImplementedException();
        }
    }

    public class ComponentNameToPageControlConverter : IValueConverter
    {
        #region IValueConverter Members

        public object Convert(object value, Type targetType, object parameter, System.Globalization.CultureInfo culture)
        {
            // Convert.ToString turns null into an empty string. So null, an empty or unknown name,
            // a null project or a project with no first user page all return null.
            string component = System.Convert.ToString(value);
            if (string.IsNullOrEmpty(component))
            {
                return null;
            }

            if (!App.ComponentManager.Components.ContainsKey(component))
            {
                return null;
            }

            ConfiguratorProject cp = App.ComponentManager.Components[component];
            if (cp == null)
            {
                return null;
            }

            ConfiguratorPage cpage = ComponentConfiguratorManager.GetFirstUserPage(cp);
            if (cpage == null)
            {
                return null;
            }

            return cpage.ControlFrame;
        }

        public object ConvertBack(object value, Type targetType, object parameter, System.Globalization.CultureInfo culture)
        {
            throw new NotImplementedException();
        }

        #endregion
    }

    #endregion
}
