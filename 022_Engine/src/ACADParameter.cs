/*
 * Holds one parameter record as four dependency properties: a short name, a full name, a capture
 * flag and a value of any type. Their change callbacks are empty, so setting a property only
 * stores it and raises the standard dependency-property change notification that bindings follow.
 */
using System.Windows;
using System.Windows.Controls;
using Engine;

namespace Engine
{
    /// <summary>
    /// Represents a parameter captured from or set in AutoCAD.
    /// </summary>
    public class ACADParameter : DependencyObject
    {
        #region Public Properties


        /// <summary>
        /// Represents the Name property of the Parameter object.
        /// </summary>
        public string Name
        {
            get { return (string)GetValue(NameProperty); }
            set { SetValue(NameProperty, value); }
        }
        private static void NamePropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {
        }
        /// <summary>
        /// Defaults to an empty string; SetValue throws for any value that is not a string.
        /// </summary>
        public static readonly DependencyProperty NameProperty = DependencyProperty.Register("Name",
            typeof(string), typeof(ACADParameter), new PropertyMetadata("", new PropertyChangedCallback(NamePropertyChanged)));

        /// <summary>
        /// Represents the Full Name property of the Parameter object.        
        /// </summary>
        public string FullName
        {
            get { return (string)GetValue(FullNameProperty); }
            set { SetValue(FullNameProperty, value); }
        }
        private static void FullNamePropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {
        }
        /// <summary>
        /// Same registration as Name, kept as a separate value with its own empty-string default.
        /// </summary>
        public static readonly DependencyProperty FullNameProperty = DependencyProperty.Register("FullName",
            typeof(string), typeof(ACADParameter), new PropertyMetadata("", new PropertyChangedCallback(FullNamePropertyChanged)));

        /// <summary>
        /// Represents the Capture property of the Parameter object.
        /// </summary>
        public bool Capture
        {
            get { return (bool)GetValue(CaptureProperty); }
            set { SetValue(CaptureProperty, value); }
        }
        private static void CapturePropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {
        }
        /// <summary>
        /// Defaults to false, so a new parameter is not marked for capture until set.
        /// </summary>
        public static readonly DependencyProperty CaptureProperty = DependencyProperty.Register("Capture",
            typeof(bool), typeof(ACADParameter), new PropertyMetadata(false, new PropertyChangedCallback(CapturePropertyChanged)));

        /// <summary>
        /// Represents the Value property of the Parameter object.
        /// </summary>
        public object Value
        {
            get { return GetValue(ValueProperty); }
            set { SetValue(ValueProperty, value); }
        }
        private static void ValuePropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {
        }
        /// <summary>
        /// Registered with type object, so any value or null is accepted; the default is null.
        /// </summary>
        public static readonly DependencyProperty ValueProperty = DependencyProperty.Register("Value",
            typeof(object), typeof(ACADParameter), new PropertyMetadata(null, new PropertyChangedCallback(ValuePropertyChanged)));

        #endregion
    }
}
