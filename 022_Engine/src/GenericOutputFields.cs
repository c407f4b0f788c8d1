/*
 * Models a CAD feature's state and supplies WPF controls that edit and display configurator input
 * fields. CADFeatureField keeps the feature's on/off state in its base boolean value, where true
 * means the feature is active; NewName and IsDeleted are stored alongside it. XColorPickerOld and
 * XImage attach to a parent input field: the constructor that takes a field sets ParentField and
 * makes itself that field's FieldControl, their Name and UserDefined are read from the field, and
 * IsEnabled changes are copied into the field's Enabled. XImage binds its ImageFilename to
 * ParentField.ViewerFilename when its template is applied, and each new filename loads a picture
 * into the template's "img" element. FileWatcherManager is one shared FileSystemWatcher that
 * reports only last-write changes, DataTableDialog shows a DataTable with itself as the data
 * context, and the converter collapses an element whose bound value is null.
 */
using System;
using System.Diagnostics;
using System.Data;
using System.Linq;
using System.Xml.XPath;
using System.Windows;
using System.Windows.Media;
using System.Windows.Controls;
using System.ComponentModel;
using System.IO;
using System.Windows.Data;

namespace Engine
{
    /// <summary>
    /// The boolean base value means "feature active". Worked example: Suppress() sets IsSuppressed
    /// true, which stores Value false, so ValueAsType and IsUnsuppressed then both read false.
    /// </summary>
    public class CADFeatureField : GenericOutputField<bool> 
    {
        /// <summary>
        /// Starts as an empty string to match the DefaultValue("") declared on NewName, so an
        /// untouched field equals its declared default.
        /// </summary>
        private string m_newName = "";
        private bool m_isDeleted = false;
       /// <summary>
       /// Passes FieldTypeEnum.CADFeatureField to the base so the field reports its type;
       /// XColorPickerOld and XImage check the same enum in AllowType.
       /// </summary>
       public CADFeatureField(IOutput parentOutput, string name) : base(parentOutput, FieldTypeEnum.CADFeatureField, name) { }
       public CADFeatureField() { }

       [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
       public override ImageSource Icon
       {
           get
           {
               // Yields null whenever the field has no parent configurator. Otherwise it loads
               // FEATURE.gif, and null is passed as the configurator argument, so
               // ParentConfigurator only decides whether any icon is returned.
               return (ParentConfigurator != null) ? UtilityFunctions.GetImageFromConfigurator(null, "FEATURE.gif", 0) : null;
           }
       }

       [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.Both)]
       [System.ComponentModel.DefaultValue(false)]
       [IncludeWhenNotUserDefined]
       public bool IsSuppressed 
       {
           // This is the inverse of the stored value, so Value true reads as not suppressed. Only
           // this view is written to file (Both); IsUnsuppressed is excluded (None), so the state
           // is saved once.
           get { return !ValueAsType; }
           set 
           {
               // The value is inverted before it is stored, so setting IsSuppressed = true stores
               // Value = false.
               Value = !value;
               NotifyPropertyChanged("IsSuppressed");
           }
       }

       [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
       public bool IsUnsuppressed
       {
           get { return ValueAsType; }
           set
           {
               // This writes the same base value as IsSuppressed, but without inversion.
               Value = value;
               NotifyPropertyChanged("IsUnsuppressed");
           }
       }

       [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.Both)]
       [System.ComponentModel.DefaultValue("")]
       [IncludeWhenNotUserDefined]
       public string NewName 
       {
           // NewName is independent of Value, so renaming never changes suppression.
           get { return m_newName; }
           set 
           {
               m_newName = value;
               NotifyPropertyChanged("NewName");
           }
       
       }

       [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.Both)]
       [System.ComponentModel.DefaultValue(false)]
       [IncludeWhenNotUserDefined]
       public bool IsDeleted
       {
           get { return m_isDeleted; }
           set
           {
               // IsDeleted is a separate flag. Setting it leaves Value alone, so a deleted feature
               // can still report IsUnsuppressed as true.
               m_isDeleted = value;
               NotifyPropertyChanged("IsDeleted");
           }

       }
       
       /// <summary>
       /// Short hand for "IsSuppressed = True"
       /// </summary>
       public void Suppress()
       {
           // This goes through the property setter, so the value is inverted and PropertyChanged
           // is raised just as with a direct assignment.
           IsSuppressed = true;
       }

       /// <summary>
       /// Short hand for "IsSuppressed = False"
       /// </summary>
       public void Unsuppress()
       {
           IsSuppressed = false;
       }


    }


    #region /////////  Color Picker  //////////


    [KBObject(true,true,false,new string[] { "ParentField" })]
    public partial class XColorPickerOld : UserControl, IGenericFieldControl, ICodeOwner, IKBObject, INamedObject, INotifyPropertyChanged
    {
        // Both code-line fields start at -1, matching the DefaultValue(-1) on CodeLineEnd and
        // CodeLineStart.
        private int m_codeLineEnd = -1;
        private int m_codeLineStart = -1;
        private bool m_isWatched = true;

        public event PropertyChangedEventHandler PropertyChanged;
        public void NotifyPropertyChanged(string propertyName)
        {
            if (PropertyChanged != null)
                PropertyChanged(this, new PropertyChangedEventArgs(propertyName));
        }

        // ParentField is a dependency property so the XAML binding Path=ParentField.Value, which
        // colours the border, can follow it. Its callback also reports the change through
        // INotifyPropertyChanged.
        public static readonly System.Windows.DependencyProperty ParentFieldProperty =
            System.Windows.DependencyProperty.Register("ParentField",
            typeof(IGenericInputField), typeof(XColorPickerOld),
            new FrameworkPropertyMetadata(null, new PropertyChangedCallback(ParentFieldPropertyChanged)));
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        public IGenericInputField ParentField
        {
            get
            {
                return (IGenericInputField)GetValue(ParentFieldProperty);
            }
            set
            {
                SetValue(ParentFieldProperty, value);
            }
        }
        private static void ParentFieldPropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {
            XColorPickerOld control = (XColorPickerOld)obj;
            // This forwards a dependency-property change to INotifyPropertyChanged listeners,
            // which do not observe dependency properties directly.
            control.NotifyPropertyChanged("ParentField");
        }

        #region IGenericFieldControl Members

        public IGenericFieldControl Clone(IGenericInputField parentField)
        {
            // The new control's constructor sets parentField.FieldControl to the copy, so the
            // field ends up owned by the clone rather than by this control.
            return new XColorPickerOld(parentField);
        }

        public IGenericFieldControl Clone()
        {
            // This returns an unattached control: ParentField is null, so Name is "" and
            // UserDefined is false.
            return new XColorPickerOld();
        }

        public bool AllowType(FieldTypeEnum type)
        {
            return (type == FieldTypeEnum.ColorField);
        }

        public YesNoEither LimitToList
        {
            get { return YesNoEither.No; }
        }
        #endregion

        #region ICodeOwner Members

        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        [System.ComponentModel.DefaultValue("")]
        public new string Name
        {
            // Derived from the field, so a field named "Paint" gives "PaintControl", and
            // assignments are discarded. Because Name is declared with new, code that holds the
            // control as a FrameworkElement still reaches the framework's own Name.
            get { return (ParentField != null) ? ParentField.Name + "Control" : ""; }
            set { }
        }

        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        [System.ComponentModel.DefaultValue(-1)]
        public virtual int CodeLineEnd
        {
            get { return m_codeLineEnd; }
            set
            {
                // Notification is raised on every assignment, even when the value is unchanged,
                // unlike IsWatched.
                m_codeLineEnd = value;
                NotifyPropertyChanged("CodeLineEnd");
            }
        }

        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        [System.ComponentModel.DefaultValue(-1)]
        public virtual int CodeLineStart
        {
            get { return m_codeLineStart; }
            set
            {
                m_codeLineStart = value;
                NotifyPropertyChanged("CodeLineStart");
            }
        }

        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        public ICodeOwner IncludeRuleEventsFrom
        {
            get { return null; }
        }

        public bool UserDefined
        {
            // Mirrors the parent field and falls back to false without one; the setter ignores its
            // value.
            get { return (ParentField != null) ? ParentField.UserDefined : false; }
            set { }
        }

        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        public bool IsWatched
        {
            get { return m_isWatched; }
            set
            {
                // The change is compared before storing so PropertyChanged fires only when the
                // value really differs.
                bool changed = !object.Equals(m_isWatched, value);
                m_isWatched = value;
                if (changed)
                    NotifyPropertyChanged("IsWatched");
            }
        }
        #endregion

        #region Constructor

        public XColorPickerOld(IGenericInputField parentField)
        {
            // Debug.Assert only runs in debug builds. In a release build a null field fails with
            // NullReferenceException on the FieldControl assignment that follows.
            Debug.Assert(parentField != null);
            ParentField = parentField;
            ParentField.FieldControl = this;
            Initialize();
        }

        public XColorPickerOld()
        {
            Initialize();
        }

        private void Initialize()
        {
            // The shared dictionary is merged before InitializeComponent so resources looked up
            // while the XAML loads can already be found.
            Resources.MergedDictionaries.Add(SharedResourceDictionaryManager._me.SharedDictionary);
            InitializeComponent();

        }

        #endregion

        private void _brdTB_MouseDown(object sender, RoutedEventArgs e)
        {
            // The XAML wires this handler to the "..." button's Click. The dialog starts from the
            // field's value, which the cast requires to be a Color. On OK the chosen colour is
            // stored in its string form, e.g. "#FF0000FF" for opaque blue.
            Microsoft.Samples.CustomControls.ColorPickerDialog dialog = new Microsoft.Samples.CustomControls.ColorPickerDialog() { StartingColor = (Color)ParentField.Value };
            if (dialog.ShowDialog().Value)
                ParentField.Value = dialog.SelectedColor.ToString();

        }


        private void userControl_GotKeyboardFocus(object sender, RoutedEventArgs e)
        {
                // This runs whenever focus enters the control or any child, because
                // GotKeyboardFocus bubbles up from children.
                ParentField.HasFocus = true;
        }

        private void userControl_LostKeyboardFocus(object sender, RoutedEventArgs e)
        {
                // LostKeyboardFocus also bubbles from children. When focus only moves between
                // parts of this control, IsKeyboardFocusWithin is still true, so the field keeps
                // HasFocus and the event is marked handled.
                if (this.IsKeyboardFocusWithin) { 
                    e.Handled = true;
                    return; 
                }

                ParentField.HasFocus = false; 
        }

        /// <summary>
        /// Updates the ParentInputField objects Enabled property.  This keeps
        /// the ParentInputField in sync with the Control's IsEnabled property.
        /// </summary>
        private void userControl_IsEnabledChanged(object sender, DependencyPropertyChangedEventArgs e)
        {
            // Verify that IsEnabled actually changed.  There have been cases where this
            // event fires when the property hasn't really changed. This may be because
            // the IsEnabled status of the control's parent has changed (perphaps via databinding)
            // and thus this (child) control IsEnabled property has thus also changed.
            if ((bool)e.OldValue != (bool)e.NewValue)
                ParentField.Enabled = (bool)e.NewValue;
        }

    }




    #endregion



    #region ////////  XImage  ///////////

    /// <summary>
    /// The control has no markup of its own. The picture appears only when the applied template
    /// contains an Image named "img".
    /// </summary>
    [KBObject(true, true, false, new string[] { "ParentField" })]
    public class XImage : UserControl, IGenericFieldControl, ICodeOwner, IKBObject, INamedObject, INotifyPropertyChanged
    {
        private int m_codeLineEnd = -1;
        private int m_codeLineStart = -1;
        private bool m_isWatched = true;

        #region INotifyPropertyChanged Members
        public event PropertyChangedEventHandler PropertyChanged;
        public void NotifyPropertyChanged(string propertyName)
        {
            if (PropertyChanged != null)
                PropertyChanged(this, new PropertyChangedEventArgs(propertyName));
        }
        #endregion

        // Same role as in the colour picker: this lets the ViewerFilename binding set up in
        // OnApplyTemplate follow ParentField, and it raises PropertyChanged.
        public static readonly System.Windows.DependencyProperty ParentFieldProperty =
            System.Windows.DependencyProperty.Register("ParentField",
            typeof(IGenericInputField), typeof(XImage),
            new FrameworkPropertyMetadata(null, new PropertyChangedCallback(ParentFieldPropertyChanged)));
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        public IGenericInputField ParentField
        {
            get
            {
                return (IGenericInputField)GetValue(ParentFieldProperty);
            }
            set
            {
                SetValue(ParentFieldProperty, value);
            }
        }
 
        private static void ParentFieldPropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {
            XImage control = (XImage)obj;
            control.NotifyPropertyChanged("ParentField");
        }

        #region IGenericFieldControl Members

        public IGenericFieldControl Clone(IGenericInputField parentField)
        {
            // As with the colour picker, the copy becomes the field's FieldControl.
            return new XImage(parentField);
        }

        public IGenericFieldControl Clone()
        {
            return new XImage();
        }

        public bool AllowType(FieldTypeEnum type)
        {
            // Only image fields can be hosted by this control.
            return (type == FieldTypeEnum.ImageField);
        }

        public YesNoEither LimitToList
        {
            get { return YesNoEither.No; }
        }

        #endregion

        #region ImageFilename

        // The default is null, and every change runs ImageFilenamePropertyChanged, which loads or
        // clears the picture.
        public static readonly System.Windows.DependencyProperty ImageFilenameProperty =
            System.Windows.DependencyProperty.Register("ImageFilename",
            typeof(string), typeof(XImage),
            new FrameworkPropertyMetadata(null, new PropertyChangedCallback(ImageFilenamePropertyChanged)));
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        public string ImageFilename
        {
            get
            {
                return (string)GetValue(ImageFilenameProperty);
            }
            set
            {
                SetValue(ImageFilenameProperty, value);
            }
        }

        private static void ImageFilenamePropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {
            XImage control = (XImage)obj;
            control.NotifyPropertyChanged("ImageFilename");

            // The else belongs to the inner condition, so both branches are skipped when the
            // template has no "img". The filename is then only held on the property. When it is
            // present, a null filename or a missing field or configurator clears the picture.
            Image img = control.GetTemplateChild("img") as Image;
            if (img != null)
                //  This refreshed in the DrawingViewer because this property (ImageFilename) is bound directly to the Source property of the img control 
                if (control.ParentField != null && control.ParentField.ParentConfigurator != null && e.NewValue != null) //  This additional logic is used when this control is embeded into a excel value cell
                    img.Source = UtilityFunctions.GetImageFromConfigurator(control.ParentField.ParentConfigurator, e.NewValue.ToString(), 0);
                else
                    img.Source = null;
        }

        #endregion

        #region ICodeOwner Members

        [System.ComponentModel.DefaultValue("")]
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        public new string Name
        {
            // Same rule as the colour picker: a field "Logo" gives "LogoControl", and the setter
            // discards its value.
            get { return (ParentField != null) ? ParentField.Name + "Control" : ""; }
            set { }
        }

        [System.ComponentModel.DefaultValue(-1)]
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        public virtual int CodeLineEnd
        {
            get { return m_codeLineEnd; }
            set
            {
                m_codeLineEnd = value;
                NotifyPropertyChanged("CodeLineEnd");
            }
        }

        [System.ComponentModel.DefaultValue(-1)]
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

        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        public ICodeOwner IncludeRuleEventsFrom
        {
            get { return null; }
        }

        public bool UserDefined
        {
            // Mirrors the parent field, or false when there is none; assignments are ignored.
            get { return (ParentField != null) ? ParentField.UserDefined : false; }
            set { }
        }

        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        public bool IsWatched
        {
            get { return m_isWatched; }
            set
            {
                // PropertyChanged is raised only when the value actually changes.
                bool changed = !object.Equals(m_isWatched, value);
                m_isWatched = value;
                if (changed)
                    NotifyPropertyChanged("IsWatched");
            }
        }

        #endregion

        #region Constructor


        public XImage(IGenericInputField parentField)
        {
            // As in the colour picker, a null field gets past the assert in a release build and
            // then fails on the FieldControl assignment.
            Debug.Assert(parentField != null);
            ParentField = parentField;
            ParentField.FieldControl = this;
            Initialize();
        }

        public XImage()
        {
            Initialize();
        }

        private void Initialize()
        {
            // XImage has no InitializeComponent, so it creates its own name scope and registers
            // itself as "userControl". This lets template parts find it with
            // ElementName=userControl.
            NameScope.SetNameScope(this, new System.Windows.NameScope());
            RegisterName("userControl", this);

        }


        public override void OnApplyTemplate()
        {

            // Keeps ParentField.Enabled in step with IsEnabled; the handler dereferences
            // ParentField.
            IsEnabledChanged += new DependencyPropertyChangedEventHandler(userControl_IsEnabledChanged);

            ////  Explicitly get the img.Source from Binding the "ImageFilename" to the "ParentField.ViewerFilename".  
            ////  This is done here becasue the ImageFilename DependencyProperty needs to refresh when the Source of the IGenericInputField changes
            ////  I have found through experimentation that this needs to happen on the OnApplyTemplate rather than the constructor or elsewhere
            Image img = GetTemplateChild("img") as Image;
            // The path is resolved against this control, so replacing ParentField or changing its
            // ViewerFilename both push a new ImageFilename and reload the picture.
            Binding binding = new Binding("ParentField.ViewerFilename");
            binding.Mode = BindingMode.OneWay;
            binding.Source = this;
            binding.UpdateSourceTrigger = UpdateSourceTrigger.PropertyChanged;
            // Without getting the ViewerFilename set up this this initialization call crashes the program
            if (ParentField != null) 
                SetBinding(XImage.ImageFilenameProperty, binding);   // Interesting, IsLoaded == false
        }

        /// <summary>
        /// Updates the ParentInputField objects Enabled property.  This keeps
        /// the ParentInputField in sync with the Control's IsEnabled property.
        /// </summary>
        private void userControl_IsEnabledChanged(object sender, DependencyPropertyChangedEventArgs e)
        {
            // Verify that IsEnabled actually changed.  There have been cases where this
            // event fires when the property hasn't really changed. This may be because
            // the IsEnabled status of the control's parent has changed (perphaps via databinding)
            // and thus this (child) control IsEnabled property has thus also changed.
            if ((bool)e.OldValue != (bool)e.NewValue)
                ParentField.Enabled = (bool)e.NewValue;
        }

        #endregion

    }

    #endregion



    #region FileWatcherManager

    /// <summary>
    /// A singleton wrapper for the .Net FileSystemWatcher class
    /// Maintains a single instance
    /// </summary>
    public sealed class FileWatcherManager : FileSystemWatcher
    {
       /// <summary>
       /// A static readonly field is set once per AppDomain. The explicit static constructor below
       /// keeps the type from being marked beforefieldinit, so the instance is created when the
       /// type is first used.
       /// </summary>
       private static readonly FileWatcherManager me = new FileWatcherManager();

        static FileWatcherManager()
        {
            
        }

        private FileWatcherManager()
        {
            // Only last-write changes are reported. Path and EnableRaisingEvents are not set here,
            // so callers must set them on Me before any events fire.
            NotifyFilter = NotifyFilters.LastWrite;
        }

        /// <summary>
        /// The private constructor makes this the only instance, shared by every caller.
        /// </summary>
        public static FileWatcherManager Me
        {
            get { return me; }
        }

        ~FileWatcherManager()
        {
        }


    }

    #endregion

    #region Data table dialog


    public partial class DataTableDialog : System.Windows.Window, INotifyPropertyChanged
    {
        #region INotifyPropertyChanged Members
        public event PropertyChangedEventHandler PropertyChanged;
        public void NotifyPropertyChanged(string propertyName)
        {
            if (PropertyChanged != null)
                PropertyChanged(this, new PropertyChangedEventArgs(propertyName));
        }
        #endregion

        /// <summary>
        /// Exposes the shared settings instance as a property so XAML bound to this dialog's
        /// DataContext can reach it.
        /// </summary>
        public ConfigureSettingsClass ConfigureSettings { get { return ConfigureSettingsClass._me; } }
        /// <summary>
        /// The table is held in a dependency property, and the callback also raises PropertyChanged
        /// so bindings on either mechanism see a new table.
        /// </summary>
        public static readonly DependencyProperty ParentDataTableProperty =
            DependencyProperty.Register("ParentDataTable",
            typeof(System.Data.DataTable), typeof(DataTableDialog),
            new FrameworkPropertyMetadata(null, new PropertyChangedCallback(ParentDataTablePropertyChanged)));
        public System.Data.DataTable ParentDataTable
        {
            get
            {
                return (System.Data.DataTable)GetValue(ParentDataTableProperty);
            }
            set
            {
                SetValue(ParentDataTableProperty, value);
            }
        }

        private static void ParentDataTablePropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {
            DataTableDialog control = (DataTableDialog)obj;
            control.NotifyPropertyChanged("ParentDataTable");
        }



        public DataTableDialog(System.Data.DataTable dataTable)
        {

            // The shared resources are merged before InitializeComponent so the XAML's XButton and
            // XDataGrid can resolve resources from them while loading.
            Resources.MergedDictionaries.Add(SharedResourceDictionaryManager._me.SharedDictionary);

            // With the dialog as its own DataContext, bindings can reach ParentDataTable and
            // ConfigureSettings by path.
            this.DataContext = this;
            // An owner is needed for WindowStartupLocation="CenterOwner" in the XAML to centre the
            // dialog over the active window.
            Owner = UtilityFunctions.GetActiveWindow();

            InitializeComponent();

            // The table is assigned after InitializeComponent, so the named elements already exist
            // when the change notification is raised.
            ParentDataTable = dataTable;
        }

        private void btnClose_Click(object sender, RoutedEventArgs e)
        {
            Close();
        }
    }
    #endregion


    #region Converters

    /// <summary>
    /// Converter to make the viewer Collapse when not in use.
    /// </summary>
    public class ObjectExistsToVisibilityConverter : IValueConverter
    {

        public object Convert(object value, Type targetType, object parameter, System.Globalization.CultureInfo culture)
        {
            // Only null collapses the element: an empty string or 0 is still non-null and gives
            // Visible.
            return ((value == null) ? System.Windows.Visibility.Collapsed : System.Windows.Visibility.Visible);
        }

        public object ConvertBack(object value, Type targetType, object parameter, System.Globalization.CultureInfo culture)
        {
            // The converter works one way only. Converting back triggers an assert in debug builds
            // and returns null otherwise.
            Debug.Assert(false);
            return null;
        }
    }



    #endregion
}
