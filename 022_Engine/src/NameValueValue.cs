/*
 * Bindable item holding a name and two typed values as WPF dependency properties. Each property
 * registers a static change callback that casts the sender back to this type. The callback raises
 * INotifyPropertyChanged with the property's registered name, so listeners of either kind see the
 * change. The constructor sets the name and then both values.
 */
using System;
using System.Windows;
using System.ComponentModel;

namespace Engine
{
    public class NameValueValue <T,T2> : DependencyObject, INotifyPropertyChanged
    {
        /// <summary>
        /// Name defaults to an empty string; Value and Value2 give only a callback, so WPF uses the
        /// property type's default.
        /// </summary>
        public static readonly DependencyProperty NameProperty =
                 DependencyProperty.Register("Name",
                     typeof(string), typeof(NameValueValue<T,T2>), new PropertyMetadata(
                         "",
                         new PropertyChangedCallback(NamePropertyChanged)));

        public static readonly DependencyProperty ValueProperty =
                DependencyProperty.Register("Value", typeof(T), typeof(NameValueValue<T,T2>),
                    new PropertyMetadata(
                        new PropertyChangedCallback(ValuePropertyChanged))); 

        public static readonly DependencyProperty Value2Property =
              DependencyProperty.Register("Value2", typeof(T2), typeof(NameValueValue<T,T2>),
                  new PropertyMetadata(
                      new PropertyChangedCallback(Value2PropertyChanged))); 

        #region INotifyPropertyChanged Members
        /// <summary> 
        /// PropertyChanged RaisedEvent
        /// </summary> 
        public event PropertyChangedEventHandler PropertyChanged;
      
        /// <summary>
        /// Does nothing when no handler is attached.
        /// </summary>
        public void NotifyPropertyChanged(String propertyName)
        {
            if (this.PropertyChanged != null)
            {
                this.PropertyChanged(this, new PropertyChangedEventArgs(propertyName));
            }//if
        }//NotifyPropertyChanged

        /// <summary>
        /// Uses the registered name, e.g. "Value2", which matches the CLR property names below.
        /// </summary>
        public void NotifyPropertyChanged(DependencyProperty property)
        {
            NotifyPropertyChanged(property.Name);
        }//NotifyPropertyChanged
        #endregion
     
                
        public string Name
        {
            get { return (string)GetValue(NameProperty); }
            set
            {
                SetValue(NameProperty, value);
            }
        }//Name

        /// <summary>
        /// WPF calls these callbacks only when the stored value actually changes, so assigning the
        /// current value raises no PropertyChanged.
        /// </summary>
        private static void NamePropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {
            NameValueValue<T,T2> me = (NameValueValue<T,T2>)obj;
            me.NotifyPropertyChanged(NameValueValue<T,T2>.NameProperty);
        }//NamePropertyChanged

        public T Value
        {
            get { return (T)GetValue(ValueProperty); }
            set
            {
                SetValue(NameValueValue<T, T2>.ValueProperty, value);
            }
        }//Value

        private static void ValuePropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {
            NameValueValue<T,T2> me = (NameValueValue<T,T2>)obj;
            me.NotifyPropertyChanged(NameValueValue<T,T2>.ValueProperty);
        }//ValuePropertyChanged


        public T2 Value2
        {
            get { return (T2)GetValue(Value2Property); }
            set
            {
                SetValue(Value2Property, value);
            }
        }//Value2



        private static void Value2PropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {
            NameValueValue <T,T2> me = (NameValueValue<T,T2>)obj;
            me.NotifyPropertyChanged(NameValueValue<T, T2>.Value2Property);
        }//Value2PropertyChanged
      
        /// <summary>
        /// Setting the properties here runs the same callbacks; setting Name to "" matches the
        /// default and raises nothing.
        /// </summary>
        public NameValueValue(String name, T value, T2 value2)
        {
            this.Name = name;
            this.Value = value;
            this.Value2 = value2;
        }//constructor

    }//class


   
}//namespace
