/*
 * Turns a path bar item's type into its background. Configurator and Page items each get a
 * vertical gradient made from two settings colors, and any other type is transparent. The
 * conversion works one way only.
 */
using System;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Data;
using System.Windows.Media;
using System.Windows.Markup;
using System.Diagnostics;

namespace Engine
{
    public class XPathBarItemTypeToBackgroundConverter : System.Windows.Data.IValueConverter
    {
        /// <summary>
        /// Each call creates a new brush and reads the settings colors at that moment, so later
        /// color changes show only on items converted afterwards.
        /// </summary>
        public object Convert(object value, Type targetType, object parameter, System.Globalization.CultureInfo culture)
        {
            try
            {

                // A null or non-enum value makes this unboxing throw, and the catch below turns
                // that into a transparent background.
                XPathBarItem.ItemTypeEnum itemType = (XPathBarItem.ItemTypeEnum)value;
                switch (itemType)
                {
                    case XPathBarItem.ItemTypeEnum.Configurator:
                        {
                            LinearGradientBrush brush = new LinearGradientBrush();
                            // The gradient runs from StartPoint at the bottom edge (offset 0) to
                            // EndPoint at the top edge (offset 1).
                            brush.StartPoint = new Point(.5, 1);
                            brush.EndPoint = new Point(.5, 0);
                            brush.GradientStops.Add(new GradientStop(ConfigureSettingsClass._me.PathBarBottomBackcolor1, 0.0));
                            brush.GradientStops.Add(new GradientStop(ConfigureSettingsClass._me.PathBarTopBackcolor1, 1.0));
                            return brush;
                        }
                    case XPathBarItem.ItemTypeEnum.Page:
                        {
                            LinearGradientBrush brush = new LinearGradientBrush();
                            brush.StartPoint = new Point(.5, 1);
                            brush.EndPoint = new Point(.5, 0);
                            brush.GradientStops.Add(new GradientStop(ConfigureSettingsClass._me.PathBarBottomBackcolor2, 0.0));
                            brush.GradientStops.Add(new GradientStop(ConfigureSettingsClass._me.PathBarTopBackcolor2, 1.0));
                            return brush;

                        }
                    default:
                        {
                            return Brushes.Transparent;
                        }
                }

            }
            catch (Exception)
            {
                return Brushes.Transparent;
            }
        }

        public object ConvertBack(object value, Type targetType, object parameter, System.Globalization.CultureInfo culture)
        {
            // Stops only in debug builds; release builds return null.
            Debug.Assert(false);
            return null;
        }
    }
}
