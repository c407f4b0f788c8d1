/*
 * WPF binding converters. One passes through a combo-box item collection, one turns a file name
 * into an image taken from this assembly's IMAGES resource folder, and one inverts a boolean in
 * both directions. Failed conversions assert in debug builds and return a fallback value instead
 * of throwing.
 */
using System;
using System.Collections.ObjectModel;
using System.Globalization;
using System.Windows.Data;
using System.Diagnostics;
using System.Windows.Media;

namespace Engine
{
    // this allows us to bind a 'collection' to a combobox.  In this case it is what is contained in the message.Value item
    // The text portion of the ComboBoxItem is bound to the Name property of the Message.Value
    public class ValueListToObjectConverter : IValueConverter
    {
        /// <summary>
        /// A pure type check: the value is returned unchanged when it is an ObservableCollection of
        /// XComboBoxItem. Null passes the cast and comes back as null. Any other type throws
        /// InvalidCastException, which is caught, asserted and turned into null.
        /// </summary>
        public object Convert(object value, Type targetType, object parameter, CultureInfo culture)
        {
            try
            {
                return (ObservableCollection<XComboBoxItem>)value;
            }
            catch (Exception ex)
            {
                //*** throw assert
                Debug.Assert(false, ex.Message);

                //*** handle failure
                return null;
            }
        }

        /// <summary>
        /// Only one-way use is supported; a write-back asserts and returns null.
        /// </summary>
        public object ConvertBack(object value, Type targetType, object parameter, CultureInfo culture)
        {
            Debug.Assert(false);
            return null;
        }
    }


    


    // used to convert string to image for binding ImageSource fields to the file name in the image
    // the 'pack://application/Engine;component/' syntax is hard coded for this assembly 

    public class ImageConverter : IValueConverter
    {
        /// <summary>
        /// System.Convert.ToString turns null into an empty string, so both null and empty values
        /// yield no image.
        /// </summary>
        public object Convert(object value, Type targetType, object parameter, CultureInfo culture)                        

        {
            //for bindings, this seems to fix the problem where bindings are not getting updated
            string str = System.Convert.ToString(value);

            if (string.IsNullOrEmpty(str))
            {
                return null;
            }

            else
            {
                return new ImageSourceConverter().ConvertFromString("pack://application:,,,/Engine;component/IMAGES/" + str);
            }
        }

        // not required for one-way bindings
        public object ConvertBack(object value, Type targetType, object parameter, CultureInfo culture)
        {
            Debug.Assert(false);
            return null;
        }
    }


    public class BooleanOppositeConverter : IValueConverter
    {
        /// <summary>
        /// Unboxing a non-bool, or null, throws. The catch asserts and returns true as the
        /// fallback.
        /// </summary>
        public object Convert(object value, Type targetType, object parameter, CultureInfo culture)
        {
            try
            {
                return !(bool)value;
            }
            catch (Exception ex)
            {
                Debug.Assert(false, ex.Message);
                return true;
            }
        }

        /// <summary>
        /// Identical to Convert, because negation is its own inverse; two-way bindings round-trip
        /// without loss.
        /// </summary>
        public object ConvertBack(object value, Type targetType, object parameter, CultureInfo culture)
        {
            try
            {
                return !(bool)value;
            }
            catch (Exception ex)
            {
                Debug.Assert(false, ex.Message);
                return true;
            }
        }
    }
}
