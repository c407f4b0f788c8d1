/*
 * Shows the picture whose filename comes from its parent input field's ViewerFilename. A one-way
 * binding created in Initialize copies that value into ImageFilename, and the change callback for
 * ImageFilename loads the picture through the parent field's configurator into the m_img Image
 * element. The constructor that takes a field links the two objects in both directions before
 * building the visuals. Name and UserDefined are read from the parent field. The remaining members
 * fill the field-control, code-owner and change-notification contracts that the engine calls.
 */
using System;
using System.ComponentModel;
using System.Diagnostics;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Data;

namespace Engine
{


    //**********************************************************************************
    // This field control displays the image whose filename is given by the parent field's 
    // viewer filename
    //**********************************************************************************


    [KBObject(true, true, false, new string[] { "ParentField"}, "", "", "")]
    public partial class XImageOld : UserControl, IGenericFieldControl, ICodeOwner, IKBObject, INamedObject, INotifyPropertyChanged
    {
        #region DependencyProperty definitions


        // ParentField is stored as a dependency property so that the binding path
        // "ParentField.ViewerFilename" re-evaluates when the field is replaced. Its callback also
        // raises PropertyChanged for INotifyPropertyChanged listeners.
        public static readonly DependencyProperty ParentFieldProperty = DependencyProperty.Register(
                "ParentField",
                typeof(IGenericInputField),
                typeof(XImage),
                new FrameworkPropertyMetadata(new PropertyChangedCallback(ParentFieldPropertyChanged)));


        // ImageFilename is the target of the binding set up in Initialize. All image loading
        // happens in its change callback, not in the property setter.
        public static readonly DependencyProperty ImageFilenameProperty = DependencyProperty.Register(
                "ImageFilename",
                typeof(string),
                typeof(XImage),
                new FrameworkPropertyMetadata(new PropertyChangedCallback(ImageFilenamePropertyChanged)));


        #endregion

        #region Standard Fields


        // Raised only through NotifyPropertyChanged, with the name of the property that changed.
        public event PropertyChangedEventHandler PropertyChanged;


        #endregion

        #region IGenericFieldControl


        #region constructors

        // environment use
        // only required if you specify it in the XML
        public XImageOld(IGenericInputField parentField)
        {
            //*** throw assert if this is set to null
            Debug.Assert(parentField != null);
            // ParentField must be set before Initialize runs. The binding created there then
            // resolves the field's current ViewerFilename straight away and paints the first
            // image.
            this.ParentField = parentField;
            // Gives the field a back-reference to this control, so the field and its control point
            // at each other.
            this.ParentField.FieldControl = this;
            
            // provide a way for the environment to intialize this class.  This function call 
            // is important to ensure that all WPF fields are set up correctly.
            Initialize();  // throw a major error here if this is missing
        }

        // developer use, instantiate using C# code
        public XImageOld()
        {
            // The shared dictionary is merged before InitializeComponent so that resource lookups
            // in the XAML can resolve against it.
            this.Resources.MergedDictionaries.Add(SharedResourceDictionaryManager._me.SharedDictionary);

            // provide a way for the environment to intialize this class.  This function call 
            // is important to ensure that all WPF fields are set up correctly.
            Initialize();  // throw a major error here if this is missing
        }


        // set up standard fields and call initializecomponent
        private void Initialize()
        {
            // HERE WE SET UP THE WPF FIELDS!!!!
            InitializeComponent();

            // sets automatic width on the user control (i've found this works best for all controls )
            // in this window as opposed to trying to bind the width of the control to the field's width
            this.Width = Double.NaN;


            // The source is the control itself rather than the field. This means replacing
            // ParentField re-targets the path instead of leaving the binding attached to the old
            // field.
            Binding myBinding = new Binding();
            myBinding.Path = new PropertyPath("ParentField.ViewerFilename");
            // OneWay: the control only reads the filename and never writes it back to the field.
            myBinding.Mode = BindingMode.OneWay;
            myBinding.Source = this;
            myBinding.UpdateSourceTrigger = UpdateSourceTrigger.PropertyChanged;
            // From here on, every change to the field's ViewerFilename, and every new ParentField,
            // passes through ImageFilenamePropertyChanged.
            BindingOperations.SetBinding(this, ImageFilenameProperty, myBinding);
        }


        #endregion

        // Reads and writes go through the dependency property, so bindings and
        // ParentFieldPropertyChanged see every assignment.
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        public IGenericInputField ParentField
        {
            get { return (IGenericInputField)GetValue(ParentFieldProperty); }
            set { SetValue(ParentFieldProperty, value); }
        }

        // for binding
        private static void ParentFieldPropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {
            // The static callback receives the owning object, so it casts back to reach the
            // instance's PropertyChanged event.
            XImageOld me = obj as XImageOld;
            me.NotifyPropertyChanged("ParentField");
        }

        // required
        // should NOT contain code to copy specific control attributes.  That will
        // be accomplished by XAML binding to the IGenericInputField (which is a 
        // DependencyObject so we can bind to it properties) 
        //        
        public IGenericFieldControl Clone(IGenericInputField parentField)
        {
            return new XImage(parentField);
        }

        // required
        // same as the function above except the caller doesn't pass in a new parentField and the 
        // calling code is responsible for correctly 'binding' a new parentField to the XControl that 
        // is returned
        public IGenericFieldControl Clone()
        {
            return new XImage();
        }


        // required
        // This function tells the calling agent whether a field control and perform a 
        // certain field type.
        public bool AllowType(FieldTypeEnum type)
        {
            // Only Image is accepted. Every other listed type, and any value not listed, falls
            // through to false.
            switch (type)
            {
                case FieldTypeEnum.Checkbox:
                    return false;
                case FieldTypeEnum.Dropdown:
                    return false;
                case FieldTypeEnum.Integer:
                    return false;
                case FieldTypeEnum.Float:
                    return false;
                case FieldTypeEnum.Text:
                    return false;  // for computer-generate image filenames
                case FieldTypeEnum.Image:
                    return true;          
                default:
                    return false;
            }
        }


        // whether or not this field control makes it possible for the user to input values other
        // than those specified in the list

        public YesNoEither LimitToList
        {
            get
            {
                // Always No. The answer does not depend on the parent field.
                return YesNoEither.No;
            }
        }


        #endregion

        #region XImage properties

        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        public string ImageFilename
        {
            // Normally written by the binding rather than by code; a direct SetValue would replace
            // the binding.
            get { return (string)GetValue(ImageFilenameProperty); }
            set { SetValue(ImageFilenameProperty, value); }
        }

        // for binding
        private static void ImageFilenamePropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {
            // force a notification on INotifyPropertyChange
            XImageOld me = obj as XImageOld;
            // Listeners are notified before the image is loaded, so they see the new filename even
            // if loading fails.
            me.NotifyPropertyChanged("ImageFilename");

            // in addition to notifying property change, force the image to repaint
            if ((me.ParentField != null) && (me.ParentField.ParentConfigurator != null) && (e.NewValue != null))
            {
                // A picture is loaded only when there is a field, that field has a configurator,
                // and the new value is non-null. The filename text is resolved through the
                // configurator with a third argument of 0.
                me.m_img.Source = UtilityFunctions.GetImageFromConfigurator(me.ParentField.ParentConfigurator, e.NewValue.ToString(), 0);
            }
            else
            {
                // In every other case the image is cleared, so a picture from a previous field or
                // filename is never left on screen.
                me.m_img.Source = null;
            }
        }


        #endregion


        #region Standard Properties

        [DefaultValue("")]
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        public string Name
        {
            // Derived from the field every time it is read. For a field named "Size" this returns
            // "SizeControl"; with no field it returns an empty string.
            get
            {
                //this is neccessary because when runInKeyout, the members are renmade from
                //their underlying field name, so we have to change the name here to match

                if (this.ParentField == null)
                {
                    return "";
                }
                else
                {
                    return this.ParentField.Name + "Control";
                }
            }
            // Writes are ignored, so the name always follows the parent field.
            set
            {
            }
        }



        // Starts at -1, matching the DefaultValue attribute. The setter notifies on every write,
        // even when the value is unchanged.
        private int m_codeLineEnd = -1;
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        [DefaultValue(-1)]
        public virtual int CodeLineEnd
        {
            get { return m_codeLineEnd; }
            set
            {
                m_codeLineEnd = value;
                NotifyPropertyChanged("CodeLineEnd");
            }
        }

        // Same pattern as CodeLineEnd: the initial value is -1, and every assignment raises a
        // notification.
        private int m_codeLineStart = -1;
        [DefaultValue(-1)]
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        public virtual int CodeLineStart
        {
            get { return m_codeLineStart; }
            set
            {
                m_codeLineStart = value;
                NotifyPropertyChanged("CodeLineStart");
            }
        }


        //used for keyin_datamodule display (would not be included when saving the definition, because it causes a cross reference).
        //this allows us to display the dropdowns for accessible rules, inputs and tables.
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        public ICodeOwner IncludeRuleEventsFrom
        {
            // Always null, so no other code owner is offered for rule, input or table lookups.
            get { return null; }
        }


        /// <summary>
        /// Will we save this guy?
        /// </summary>

        public bool UserDefined
        {
            get
            {
                // With no parent field the control reports false. Otherwise it returns the field's
                // own UserDefined flag.
                if (this.ParentField == null)
                {
                    return false;
                }
                else
                {
                    return this.ParentField.UserDefined;
                }
            }
            // Writes are ignored; the value comes only from the parent field.
            set
            {
            }
        }


        /// <summary>
        /// Is the control being watched (otherwise, it is temporarily frozen).  This is used in 
        /// controlling the dynamic behavior of the cards
        /// </summary>

        private bool m_isWatched = true;
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        public bool IsWatched
        {
            get
            {
                return m_isWatched;
            }
            set
            {
                // The comparison is made before assignment, so IsWatched is announced only on a
                // real change. For example, setting true while already true raises nothing.
                bool changed = !Object.Equals(m_isWatched, value);
                m_isWatched = value;

                if (changed)
                {
                    NotifyPropertyChanged("IsWatched");
                }
            }
        }


        #endregion

        #region INotifyPropertyChanged Members

        // When there are no subscribers, the call does nothing.
        public void NotifyPropertyChanged(String propertyName)
        {
            if (PropertyChanged != null)
            {
                PropertyChanged(this, new PropertyChangedEventArgs(propertyName));
            }

        }

        #endregion



        #region Events

        private void userControl_IsEnabledChanged(object sender, DependencyPropertyChangedEventArgs e)
        {
            // Pushes the control's new enabled state down to ParentField.Enabled. The guard skips
            // events whose old and new values are the same.
            if ((bool)e.OldValue != (bool)e.NewValue)
            {
                //modify both in an event handler
                ParentField.Enabled = (bool)e.NewValue;
            }
        }

        #endregion
    }
}
