/*
 * Turns a colour string into a solid brush for bindings and falls back to white.
 */
using System;
using System.Windows.Data;
using System.Windows.Media;
using System.Diagnostics;

namespace Engine
{
    public class StringToBrushConverter : IValueConverter
    {

        public object Convert(object value, Type targetType, object parameter, System.Globalization.CultureInfo culture)
        {


            try
            {
                String colorStr = (String)value;

                // ColorConverter accepts names such as "Red" or hex such as "#FF0000"; null or
                // unparsable text reaches the catch, asserts in debug builds and gives white.
                Color color = (Color)ColorConverter.ConvertFromString(colorStr);
                return new SolidColorBrush(color);
            }
            catch (Exception excep)
            {
                Debug.Assert(false, excep.Message);
                return new SolidColorBrush(Colors.White);
            }


        }//Convert

        /// <summary>
        /// One-way only: ConvertBack asserts and returns null.
        /// </summary>
        public object ConvertBack(object value, Type targetType, object parameter, System.Globalization.CultureInfo culture)
        {
            Debug.Assert(false);
            return null;
        }//ConvertBack



    }//class
}//namespace
