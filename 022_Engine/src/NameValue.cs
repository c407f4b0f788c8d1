/*
 * A generic name/value pair kept in WPF dependency properties that also implements
 * INotifyPropertyChanged. Each property's change callback re-raises the change as PropertyChanged,
 * so both dependency-property bindings and plain event listeners are informed. Name defaults to an
 * empty string.
 */
using System.Windows;
using System.ComponentModel;

namespace Engine
{
    public class NameValue<T> : DependencyObject, INotifyPropertyChanged
    {
        #region Dependency properties
        public static readonly DependencyProperty NameProperty =
            DependencyProperty.Register("Name", typeof(string), typeof(NameValue<T>), new PropertyMetadata("", new PropertyChangedCallback(NamePropertyChanged)));

        public static readonly DependencyProperty ValueProperty =
            DependencyProperty.Register("Value", typeof(T), typeof(NameValue<T>), new PropertyMetadata(new PropertyChangedCallback(ValuePropertyChanged)));

        #endregion Dependency properties

        #region Eventhandlers

        public event PropertyChangedEventHandler PropertyChanged;
        public void NotifyPropertyChanged(string propertyName)
        {
            if (PropertyChanged != null)
                PropertyChanged(this, new PropertyChangedEventArgs(propertyName));
        }
        /// <summary>
        /// property.Name is the name the property was registered under, so the events report "Name"
        /// and "Value", matching the CLR properties.
        /// </summary>
        public void NotifyPropertyChanged(DependencyProperty property)
        {
            NotifyPropertyChanged(property.Name);
        }

        #endregion Eventhandlers

        public string Name
        {
            get { return (string)GetValue(NameProperty); }
            set { SetValue(NameProperty, value); }
        }
        /// <summary>
        /// Dependency-property callbacks run only when the effective value changes, so assigning an
        /// equal name raises no event.
        /// </summary>
        static void NamePropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {
            NameValue<T> nv = (NameValue<T>)obj;
            nv.NotifyPropertyChanged(NameProperty);
        }


        /// <summary>
        /// Value of  NameValue class.
        /// </summary>
        public T Value
        {
            get { return (T)GetValue(ValueProperty); }
            set { SetValue(ValueProperty, value); }
        }
        /// <summary>
        /// As with Name, this fires only on a real change, so setting the same value again is
        /// silent.
        /// </summary>
        static void ValuePropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {
            NameValue<T> nv = (NameValue<T>)obj;
            nv.NotifyPropertyChanged(ValueProperty);
        }

        public NameValue(string name, T value)
        {
            // No one can be subscribed yet, so these assignments only set the initial values.
            Name = name;
            Value = value;
        }

    }
}
