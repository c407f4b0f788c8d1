/*
 * Gives the drawing of a layout: a new instance of this program's drawing class named like the
 * Schem member (TTopLeft, BowBotRight, Iso and so on), under any of the member's names. A layout
 * with no drawing class gives null. The grid's cells bind it with their flags (Functionality,
 * IsInlineStart, IsInlineEnd, IsManifoldSpool): an inline start or end cell draws its family's
 * inline form (Utils' inline maps; the plain layout where that form has no drawing class), and a
 * cell that a manifold run marks as a spool draws over ManSpool's manifold tube.
 */
using System;
using System.Windows;
using System.Windows.Data;
using CalsaNexInterfaces;

namespace CalsaNex
{
    public class FunctionalityPathConverter : IValueConverter, IMultiValueConverter
    {
        public object Convert(object value, Type targetType, object parameter, System.Globalization.CultureInfo culture)
        {
            if (!(value is Schem))
                return null;
            return Drawing((Schem)value);
        }

        public object Convert(object[] values, Type targetType, object parameter, System.Globalization.CultureInfo culture)
        {
            if (!(values[0] is Schem))
                return null;
            Schem schem = (Schem)values[0];
            Schem inline = Schem.Empty;
            if (true.Equals(values[1]))
                inline = Utils.GetInlineStartManifoldVersion(schem);
            else if (true.Equals(values[2]))
                inline = Utils.GetInlineEndManifoldVersion(schem);
            FrameworkElement drawing = (inline != Schem.Empty ? Drawing(inline) : null) ?? Drawing(schem);
            if (!true.Equals(values[3]))
                return drawing;
            ManSpool spool = new ManSpool();
            if (drawing != null)
                spool.Children.Add(drawing);
            return spool;
        }

        // A member with second names (Spool = ISOOff, ...) may be named by any of them, so each
        // name of the value is tried.
        private static FrameworkElement Drawing(Schem schem)
        {
            foreach (string name in Enum.GetNames(typeof(Schem)))
            {
                if (!schem.Equals(Enum.Parse(typeof(Schem), name)))
                    continue;
                Type drawing = typeof(FunctionalityPathConverter).Assembly.GetType("CalsaNex." + name);
                if (drawing != null && typeof(FrameworkElement).IsAssignableFrom(drawing) && drawing.GetConstructor(Type.EmptyTypes) != null)
                    return (FrameworkElement)Activator.CreateInstance(drawing);
            }
            return null;
        }

        public object ConvertBack(object value, Type targetType, object parameter, System.Globalization.CultureInfo culture)
        {
            throw new NotSupportedException();
        }

        public object[] ConvertBack(object value, Type[] targetTypes, object parameter, System.Globalization.CultureInfo culture)
        {
            throw new NotSupportedException();
        }
    }
}
