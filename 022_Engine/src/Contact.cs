/*
 * Holds one contact as a WPF DependencyObject with four string dependency properties (Name,
 * Address, PhoneNumber and ID), each defaulting to an empty string, so they can be data-bound and
 * raise change notification. The registered change callbacks are empty, so setting a value has no
 * effect beyond the property system's own. Contacts sort by Name through IComparable.
 */
using System;
using System.Windows;

namespace Engine
{
    public class Contact : DependencyObject, IComparable<Contact>      
    {              
        #region create DependencyProperty: Name

        /// <summary>
        /// The wrapper only forwards to GetValue and SetValue; bindings and styles set the value
        /// through the property system directly, so logic placed in this setter would be skipped
        /// for them. The other three properties follow the same pattern.
        /// </summary>
        public string Name
        {
            get { return (string)GetValue(NameProperty); }
            set 
            {
                SetValue(NameProperty, value);
            }
        }

        /// <summary>
        /// The registered name must stay equal to the CLR property name, since XAML and bindings
        /// find the property by that string.
        /// </summary>
        public static readonly DependencyProperty NameProperty =
            DependencyProperty.Register
            (
                "Name", //Property name
                typeof(string), //Type of the property
                typeof(Contact), //Type of the owner
                new PropertyMetadata
                (
                    "",//Default value
                    NamePropertyChanged //PropertyChangedCallback
                )
            );

        /// <summary>
        /// Invoked on each Name change; its body is empty, so changes trigger nothing here.
        /// </summary>
        private static void NamePropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {
        }

        #endregion "Start Property: Name"

        #region create DependencyProperty: Address

        public string Address
        {
            get { return (string)GetValue(AddressProperty); }
            set 
            {
                SetValue(AddressProperty, value); 
            }
        }

        public static readonly DependencyProperty AddressProperty =
            DependencyProperty.Register
            (
                "Address", //Property name
                typeof(string), //Type of the property
                typeof(Contact), //Type of the owner
                new PropertyMetadata
                (
                    "",//Default value
                    AddressPropertyChanged //PropertyChangedCallback
                )
            );

        private static void AddressPropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {
        }

        #endregion "Start Property: Address"

        #region create DependencyProperty: PhoneNumber

        public string PhoneNumber
        {
            get { return (string)GetValue(PhoneNumberProperty); }
            set 
            {
                SetValue(PhoneNumberProperty, value);
            }
        }

        public static readonly DependencyProperty PhoneNumberProperty =
            DependencyProperty.Register
            (
                "PhoneNumber", //Property name
                typeof(string), //Type of the property
                typeof(Contact), //Type of the owner
                new PropertyMetadata
                (
                    "",//Default value
                    PhoneNumberPropertyChanged //PropertyChangedCallback
                )
            );

        private static void PhoneNumberPropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {
        }

        #endregion "Start Property: PhoneNumber"

        #region create DependencyProperty: ID

        public string ID
        {
            get { return (string)GetValue(IDProperty); }
            set 
            {
                SetValue(IDProperty, value);
            }
        }        

        public static readonly DependencyProperty IDProperty =
            DependencyProperty.Register
            (
                "ID", //Property name
                typeof(string), //Type of the property
                typeof(Contact), //Type of the owner
                new PropertyMetadata
                (
                    "",//Default value
                    IDPropertyChanged //PropertyChangedCallback
                )
            );

        private static void IDPropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {
        }

        #endregion "Start Property: ID"

        /// <summary>
        /// Culture-sensitive comparison of Name, so "adams" sorts before "Baker" even though an
        /// ordinal comparison would put it after. The other contact must be non-null and this Name
        /// must not be null; unset names are empty strings, which compare equal.
        /// </summary>
        public int CompareTo(Contact other)
        {
            return Name.CompareTo(other.Name);
        }
    }

}
