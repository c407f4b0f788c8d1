/*
 * Defines an attached Focus flag that moves keyboard focus to an element when the flag becomes
 * true, so focus can be driven from a binding or a style.
 */
using System.Windows;

namespace Engine
{
    public class FocusAttacher
    {
        public static bool GetFocus(DependencyObject d)
        {
            return (bool)d.GetValue(FocusProperty);
        }
        public static void SetFocus(DependencyObject d, bool value)
        {
            d.SetValue(FocusProperty, value);
        }

        public static readonly DependencyProperty FocusProperty =
                DependencyProperty.RegisterAttached(
                        "Focus",
                        typeof(bool),
                        typeof(FocusAttacher),
                        new PropertyMetadata(false, FocusChanged)
                    );
        /// <summary>
        /// Runs only when the value changes, so the flag must go back to false before it can focus
        /// the element again. Setting false does nothing.
        /// </summary>
        private static void FocusChanged(object sender, DependencyPropertyChangedEventArgs e)
        {
            if ((bool)e.NewValue)
            {
                ((UIElement)sender).Focus();
            }
        }
    }
}
