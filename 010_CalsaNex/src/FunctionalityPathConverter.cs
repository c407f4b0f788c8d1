/*
 * Gives the drawing of a layout: a new instance of this program's drawing class named like the
 * Schem member (TTopLeft, BowBotRight, Iso and so on). A layout with no drawing class gives null.
 */
using System;
using System.Windows;
using System.Windows.Data;
using CalsaNexInterfaces;

namespace CalsaNex
{
    public class FunctionalityPathConverter : IValueConverter
    {
        public object Convert(object value, Type targetType, object parameter, System.Globalization.CultureInfo culture)
        {
            if (!(value is Schem))
                return null;
            Type drawing = typeof(FunctionalityPathConverter).Assembly.GetType("CalsaNex." + Enum.GetName(typeof(Schem), value));
            if (drawing == null || !typeof(FrameworkElement).IsAssignableFrom(drawing) || drawing.GetConstructor(Type.EmptyTypes) == null)
                return null;
            return Activator.CreateInstance(drawing);
        }

        public object ConvertBack(object value, Type targetType, object parameter, System.Globalization.CultureInfo culture)
        {
            throw new NotSupportedException();
        }
    }
}
