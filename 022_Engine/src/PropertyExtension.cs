/*
 * Describes one extra editable property for a pairing of input field type F and field control type
 * C. The metadata covers title, description, property name, category and an optional converter for
 * the property's binding. Being a DependencyObject, each piece of metadata is a dependency
 * property that can be set from markup or bindings. Two optional callbacks let the owner prepare a
 * newly created field and its control. Callers holding only IPropertyExtension pass those objects
 * in through RunInitializeField and RunInitializeControl, which cast them to F or C before
 * invoking. Instances sort by Title.
 */
using System;
using System.ComponentModel;
using System.Windows;
using System.Windows.Data;

namespace Engine
{
    public class PropertyExtension<F,C> : DependencyObject, IPropertyExtension
        where C : IGenericFieldControl
        where F : IGenericInputField
    {

        #region des
            #region XInputFieldToolBoxAttribute

        /// <summary>
        /// Exposes the generic arguments as Type values so code working through the interface can
        /// tell which field and control types this extension targets.
        /// </summary>
        public Type FieldControlType
        {
            get { return typeof(C); }
        }

        public Type FieldType
        {
            get { return typeof(F); }
        }

        #endregion

        #region InitializeControl

        /// <summary>
        /// Callback shape for preparing a control of type C once it exists.
        /// </summary>
        public delegate void InitializeControlDelegate(C fieldControl);


        public InitializeControlDelegate InitializeControl
        {
            get { return (InitializeControlDelegate)GetValue(InitializeControlProperty); }
            set { SetValue(InitializeControlProperty, value); }
        }

        /// <summary>
        /// Each closed generic type has its own static fields, so every F and C combination
        /// registers its own InitializeControl property with itself as owner. The empty change
        /// callbacks here and below take no action.
        /// </summary>
        public static readonly DependencyProperty InitializeControlProperty = 
                DependencyProperty.Register(
                    "InitializeControl",
                    typeof(InitializeControlDelegate),
                    typeof(PropertyExtension<F,C>),
                    new PropertyMetadata(InitializeControlPropertyChanged));

        private static void InitializeControlPropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {
        }

        /// <summary>
        /// The cast to C throws InvalidCastException when the object is of another type. The cast
        /// runs before the null check, so a wrong type fails even when no callback is set. With no
        /// callback assigned, nothing else happens.
        /// </summary>
        public void RunInitializeControl(Object fieldControlObject)
        {
            C fieldControl = (C)fieldControlObject;
            if (InitializeControl != null)
            {
                InitializeControl(fieldControl);
            }
        }

        #endregion

        #region InitializeField
        public delegate void InitializeFieldDelegate(F field);

        public InitializeFieldDelegate InitializeField
        {
            get { return (InitializeFieldDelegate)GetValue(InitializeFieldProperty); }
            set { SetValue(InitializeFieldProperty, value); }
        }

        public static readonly DependencyProperty InitializeFieldProperty = DependencyProperty.Register(
                "InitializeField",
                typeof(InitializeFieldDelegate),
                typeof(PropertyExtension<F,C>),
                new PropertyMetadata(InitializeFieldPropertyChanged));

        private static void InitializeFieldPropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {
        }

        /// <summary>
        /// Same pattern for fields: the object is cast to F first, then InitializeField runs only
        /// when one has been assigned.
        /// </summary>
        public void RunInitializeField(Object fieldObject)
        {
            F field = (F)fieldObject;
            if (InitializeField != null)
            {
                InitializeField(field);
            }
        }

        #endregion
        #endregion
        #region Title

        public string Title
        {
            get { return (string)GetValue(TitleProperty); }
            set { SetValue(TitleProperty, value); }
        }

        /// <summary>
        /// Title, Description, PropertyName and Category all default to an empty string rather than
        /// null.
        /// </summary>
        public static readonly DependencyProperty TitleProperty = DependencyProperty.Register(
                "Title",
                typeof(string),
                typeof(PropertyExtension<F,C>),
                new PropertyMetadata("",TitlePropertyChanged));

        private static void TitlePropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {
        }

        #endregion

        #region Description

        public string Description
        {
            get { return (string)GetValue(DescriptionProperty); }
            set { SetValue(DescriptionProperty, value); }
        }

        public static readonly DependencyProperty DescriptionProperty = DependencyProperty.Register(
                "Description",
                typeof(string),
                typeof(PropertyExtension<F,C>),
                new PropertyMetadata("",DescriptionPropertyChanged));

        private static void DescriptionPropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {
        }

        #endregion

        #region PropertyName

        public string PropertyName
        {
            get { return (string)GetValue(PropertyNameProperty); }
            set { SetValue(PropertyNameProperty, value); }
        }

        public static readonly DependencyProperty PropertyNameProperty = DependencyProperty.Register(
                "PropertyName",
                typeof(string),
                typeof(PropertyExtension<F,C>),
                new PropertyMetadata("",PropertyNamePropertyChanged));

        private static void PropertyNamePropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {
        }

        #endregion

        #region Category

        public string Category
        {
            get { return (string)GetValue(CategoryProperty); }
            set { SetValue(CategoryProperty, value); }
        }

        public static readonly DependencyProperty CategoryProperty = DependencyProperty.Register(
                "Category",
                typeof(string),
                typeof(PropertyExtension<F,C>),
                new PropertyMetadata("",CategoryPropertyChanged));

        private static void CategoryPropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {
        }

        #endregion

        #region BindingConverter

        public IValueConverter BindingConverter
        {
            get { return (IValueConverter)GetValue(BindingConverterProperty); }
            set { SetValue(BindingConverterProperty, value); }
        }

        /// <summary>
        /// No default is supplied, so BindingConverter is null until one is set.
        /// </summary>
        public static readonly DependencyProperty BindingConverterProperty = DependencyProperty.Register(
                "BindingConverter",
                typeof(IValueConverter),
                typeof(PropertyExtension<F,C>),
                new PropertyMetadata(BindingConverterPropertyChanged));

        private static void BindingConverterPropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {
        }

        #endregion

        /// <summary>
        /// Orders extensions by Title with the culture-sensitive string comparison, so a list of
        /// them sorts alphabetically by title. A Title set to null on this instance would throw
        /// here.
        /// </summary>
        public int CompareTo(IPropertyExtension other)
        {
            return Title.CompareTo(other.Title);
        }

    }
}
