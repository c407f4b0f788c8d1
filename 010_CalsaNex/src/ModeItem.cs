/*
 * Holds the data for one display-mode entry: a title, a description, a source string and the
 * GridMode it selects. All four are dependency properties, so XAML, bindings and styles can set
 * them. The strings default to empty and GridMode to SchematicDesign. The change callbacks are
 * empty, so setting a value does nothing beyond storing it and the property system's own change
 * notice.
 */
using System.Windows;
using System.Windows.Controls;
using System.ComponentModel;

namespace CalsaNex
{
    /// <summary>
    /// Deriving from DependencyObject gives the property store without any visual part.
    /// </summary>
    public class ModeItem : DependencyObject
    {
        public string Title
        {
            get
            {
                return (string)GetValue(TitleProperty);
            }
            set
            {
                SetValue(TitleProperty, value);
            }
        }

        public static readonly DependencyProperty TitleProperty = DependencyProperty.Register("Title", typeof(string), typeof(ModeItem), new PropertyMetadata("", new PropertyChangedCallback(TitlePropertyChanged)));

        private static void TitlePropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {

        }

        public string Description
        {
            get
            {
                return (string)GetValue(DescriptionProperty);
            }
            set
            {
                SetValue(DescriptionProperty, value);
            }
        }

        public static readonly DependencyProperty DescriptionProperty = DependencyProperty.Register("Description", typeof(string), typeof(ModeItem), new PropertyMetadata("", new PropertyChangedCallback(DescriptionPropertyChanged)));

        private static void DescriptionPropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {

        }

        public string Source
        {
            get
            {
                return (string)GetValue(SourceProperty);
            }
            set
            {
                SetValue(SourceProperty, value);
            }
        }

        /// <summary>
        /// Stored as plain text; nothing here loads or checks what it names.
        /// </summary>
        public static readonly DependencyProperty SourceProperty = DependencyProperty.Register("Source", typeof(string), typeof(ModeItem), new PropertyMetadata("", new PropertyChangedCallback(SourcePropertyChanged)));

        private static void SourcePropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {

        }

        public GridMode GridMode
        {
            get
            {
                return (GridMode)GetValue(GridModeProperty);
            }
            set
            {
                SetValue(GridModeProperty, value);
            }
        }

        /// <summary>
        /// A new item reports SchematicDesign until GridMode is set.
        /// </summary>
        public static readonly DependencyProperty GridModeProperty = DependencyProperty.Register("GridMode", typeof(GridMode), typeof(ModeItem), new PropertyMetadata(GridMode.SchematicDesign, new PropertyChangedCallback(GridModePropertyChanged)));

        private static void GridModePropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {

        }
    }
}
