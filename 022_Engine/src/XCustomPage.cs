/*
 * Provides a page-layout editor made of two synchronised views, a field list and a resizing ink
 * canvas, plus a small property editor showing the position and size of the selected field.
 * XCustomPage builds that editor as a private page whose four number fields are two-way bound to
 * SelectedField. It mirrors selection between list and canvas, unhooking the opposite handler each
 * time so the two never re-trigger each other. The value converters serve data bindings.
 * ConfiguratorWatcher subscribes to every object collected from a project and raises IsDirty only
 * for properties whose IncludeInFile attribute targets the kbc file.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using System.Text;
using System.Windows;
using System.Windows.Controls;
using System.Xml.Serialization;
using System.ComponentModel;

namespace Engine
{
    #region class XCustomPage ------------------------------------------------------[XCustomPage] -----------------

    [KBObject(true, true, false, new string[] {"ParentPage"})]
    public class XCustomPage : UserControl, IPageControl, ICodeOwner, IKBObject, INamedObject, INotifyPropertyChanged
    {
        #region Class INotifyPropertyChanged implementation

        public event PropertyChangedEventHandler PropertyChanged;
        public void NotifyPropertyChanged(string propertyName)
        {
            if (this.PropertyChanged != null)
            {
                this.PropertyChanged(this, new PropertyChangedEventArgs(propertyName));
            }
        }

        #endregion

        // Private layout editor: a standalone page and group holding four DoubleFields (Left, Top,
        // FieldWidth, FieldHeight), each shown by its own XTextBox and bound to the matching
        // property of SelectedField.
        private ConfiguratorPage LayoutPropertiesPage;
        private XPage LayoutPropertiesPageControl;
        private ConfiguratorGroup LayoutGroup;
        private DoubleField Left;
        private XTextBox LeftControl;
        private DoubleField Top;
        private XTextBox TopControl;
        private DoubleField FieldWidth;
        private XTextBox FieldWidthControl;
        private DoubleField FieldHeight;
        private XTextBox FieldHeightControl;

        #region class ParentPage property

        // The change callback re-raises the change through INotifyPropertyChanged, so listeners of
        // either mechanism see a new parent page.
        public static readonly DependencyProperty ParentPageProperty =
        DependencyProperty.Register("ParentPage", typeof(ConfiguratorPage), typeof(XCustomPage),
                new FrameworkPropertyMetadata(
                    new PropertyChangedCallback(ParentPagePropertyChanged)));

        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        public ConfiguratorPage ParentPage
        {
            get
            {
                return ((ConfiguratorPage)GetValue(XCustomPage.ParentPageProperty));
            }

            set
            {
                SetValue(XCustomPage.ParentPageProperty, value);
            }
        }

        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        ConfiguratorPage IPageControl.ParentPage
        {
            get
            {
                return ParentPage;
            }

            set
            {
                ParentPage = value;
            }
        }

        private static void ParentPagePropertyChanged(DependencyObject obj,
            DependencyPropertyChangedEventArgs e)
        {
            XCustomPage XCustomPage = (XCustomPage)obj;
            XCustomPage.NotifyPropertyChanged("ParentPage");
        }

        #endregion class ParentPage property

        // The canvas is looked up in the template on every read, so the template must already be
        // applied; Initialize applies it in the constructor.
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        public UIElementCollection Children
        {
            get
            {
                ResizingInkCanvas control = this.GetTemplateChild("ricProperties") as ResizingInkCanvas;
                return control.Children;
            }
        }

        // Only the parent link is set on the copy: selection, code line numbers and IsWatched
        // start at their defaults, and the constructor points newParentPage.PageControl at the new
        // instance.
        public IPageControl Clone(ConfiguratorPage newParentPage)
        {
            return new XCustomPage(newParentPage);
        }

        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        public ConfigureSettingsClass ConfigureSettings
        {
            get
            {
                return ConfigureSettingsClass._me;
            }
        }
        
        #region Public Properties
        // Every assignment raises a change notification, which makes the four bound layout fields
        // re-read SelectedField.Left, Top, Width and Height; null leaves those binding paths
        // unresolved.
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        public IGenericInputField SelectedField
        {
            get { return m_selectedField; }
            set 
            { 
                m_selectedField = value;
                NotifyPropertyChanged("SelectedField");
            }
        }
        private IGenericInputField m_selectedField;

        // Derived from the parent page, e.g. a parent named "Options" gives "OptionsControl"; with
        // no parent it is empty, and assigned values are discarded.
        [DefaultValue("")]
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        public string Name
        { 
            get
            {
                if (ParentPage != null)
                {
                    return ParentPage.Name + "Control";
                }
                else
                {
                    return "";
                }
            }
            set
            {
                // do nothing
            }
        }

        // Both code line markers start at -1 and raise a notification on every assignment, even
        // when the value is unchanged.
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        [DefaultValue(-1)]
        public virtual int CodeLineEnd
        {
            get
            {
                return m_codeLineEnd;
            }

            set
            {
                m_codeLineEnd = value;
                NotifyPropertyChanged("CodeLineEnd");
            }
        }
        private int m_codeLineEnd = -1;

        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        [DefaultValue(-1)]
        public virtual int CodeLineStart
        {
            get
            {
                return m_codeLineStart;
            }

            set
            {
                m_codeLineStart = value;
                NotifyPropertyChanged("CodeLineStart");
            }
        }
        private int m_codeLineStart = -1;

        
        // Always null for this control.
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        ICodeOwner ICodeOwner.IncludeRuleEventsFrom
        {
            get
            {
                return null;
            }
        }


        // Mirrors the parent page's flag and is false without a parent; the setter discards
        // values.
        public bool UserDefined
        {
            get
            {
               if (ParentPage != null)
                {
                    return ParentPage.UserDefined;
                }
                else
                {
                    return false;
                }
            }
            set { }
        }

        // Notifies only when the value really changes; ConfiguratorWatcher reads this flag on the
        // sender and ignores changes from objects where it is false.
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        public bool IsWatched
        {
            get { return m_isWatched; }
            set 
            { 
                bool updateControl = !(object.Equals(m_isWatched, value));
                m_isWatched =  value;

                if (updateControl)
                {
                    NotifyPropertyChanged("IsWatched");
                }
            }
        }
        private bool m_isWatched = true;

        #endregion

        #region Constructor

        // The back-reference ParentPage.PageControl is set before Initialize so that SetLayoutMode
        // already sees the parent and its configurator. The assertion only fires in debug builds.
        public XCustomPage(ConfiguratorPage MyParentPage)
        {
            System.Diagnostics.Debug.Assert(MyParentPage != null);

            ParentPage = MyParentPage;
            ParentPage.PageControl = this;

            Initialize();
        }

        // Without a parent page SetLayoutMode finds no configurator, so the layout editor stays
        // visible and the canvas keeps its editing mode.
        public XCustomPage() 
        {
            Initialize();
        }

        private void Initialize()
        {
            // The control is its own DataContext, so template bindings resolve against its
            // properties such as SelectedField, and its own name scope lets RegisterName record
            // "userControl" and the template parts.
            this.Resources.MergedDictionaries.Add(SharedResourceDictionaryManager._me.SharedDictionary);
            this.DataContext = this;
            NameScope.SetNameScope(this, new NameScope());
            this.RegisterName("userControl", this);

            // ApplyTemplate must come before SetLayoutMode and InitializeLayoutFields, because
            // both fetch template children by name.
            this.ApplyTemplate();
            SetLayoutMode();
            InitializeLayoutFields();
        }

        #endregion

        #region Private methods

        // Runs when the template is applied: it registers the canvas and the field list under
        // their own names and connects the two selection handlers that keep them in step.
        public override void OnApplyTemplate()
        {
            ResizingInkCanvas ric = this.GetTemplateChild("ricProperties") as ResizingInkCanvas;

            if (ric != null)
            {
                this.RegisterName(ric.Name, ric);
                ric.SelectionChanged += new EventHandler(ricProperties_SelectionChanged);
            }

            ListBox lb = this.GetTemplateChild("lbFields") as ListBox;

            if (lb != null)
            {
                this.RegisterName(lb.Name, lb);
                lb.SelectionChanged += new SelectionChangedEventHandler(lbFields_SelectionChanged);
            }
        }

        // Builds the editor outside the project's pages: the page is created with a null parent
        // and only its ControlFrame is placed into the template's gridProperties.
        private void InitializeLayoutFields()
        {
            LayoutPropertiesPage = new ConfiguratorPage(null);
            LayoutPropertiesPageControl = new XPage(LayoutPropertiesPage);
            LayoutGroup = new ConfiguratorGroup(LayoutPropertiesPage);
            Left = new DoubleField(LayoutGroup);

            XCADDrawingBox CADDrawingBox1 = new XCADDrawingBox(Left);
            LeftControl = new XTextBox(Left);
            Top = new DoubleField(LayoutGroup);
            TopControl = new XTextBox(Top);
            FieldWidth = new DoubleField(LayoutGroup);
            FieldWidthControl = new XTextBox(FieldWidth);
            
            FieldHeight = new DoubleField(LayoutGroup);
            FieldHeightControl = new XTextBox(FieldHeight);

            // Descriptions are tagged with the lower-cased three-letter ISO name of the UI
            // culture, e.g. "eng" for an English UI.
            string language = System.Threading.Thread.CurrentThread.CurrentUICulture.ThreeLetterISOLanguageName.ToLower();
            LayoutPropertiesPage.Name = Engine.Properties.Resources.LayoutPropertiesPage;
            LanguageTag Ltag = new LanguageTag(Engine.Properties.Resources.LayoutPropertiesPageDesc, language);
            LayoutPropertiesPage.LocalizedDescriptions.Add(Ltag);

            LayoutGroup.Name = Engine.Properties.Resources.LayoutGroup;

            Top.Name = Engine.Properties.Resources.Top;
            Ltag = new LanguageTag(Engine.Properties.Resources.TopDesc, language);
            Top.LocalizedDescriptions.Add(Ltag);
            // TwoWay binding with PropertyChanged trigger pushes each edited value into the
            // selected field at once, and with this control as source the path follows every
            // SelectedField change.
            System.Windows.Data.Binding topBinding = new System.Windows.Data.Binding("SelectedField.Top");
            topBinding.Mode = System.Windows.Data.BindingMode.TwoWay;
            topBinding.Source = this;
            topBinding.UpdateSourceTrigger = System.Windows.Data.UpdateSourceTrigger.PropertyChanged;
            System.Windows.Data.BindingOperations.SetBinding(Top, DoubleField.ValueProperty, topBinding);

            Left.Name = Engine.Properties.Resources.Left;
            Ltag = new LanguageTag(Engine.Properties.Resources.LeftDesc, language);
            Left.LocalizedDescriptions.Add(Ltag);
            System.Windows.Data.Binding leftBinding = new System.Windows.Data.Binding("SelectedField.Left");
            leftBinding.Mode = System.Windows.Data.BindingMode.TwoWay;
            leftBinding.Source = this;
            leftBinding.UpdateSourceTrigger = System.Windows.Data.UpdateSourceTrigger.PropertyChanged;
            System.Windows.Data.BindingOperations.SetBinding(Left, DoubleField.ValueProperty, leftBinding);
            
            FieldWidth.Name = Engine.Properties.Resources.FieldWidth;
            Ltag = new LanguageTag(Engine.Properties.Resources.FieldWidthDesc, language);
            FieldWidth.LocalizedDescriptions.Add(Ltag);
            System.Windows.Data.Binding widthBinding = new System.Windows.Data.Binding("SelectedField.Width");
            widthBinding.Mode = System.Windows.Data.BindingMode.TwoWay;
            widthBinding.Source = this;
            widthBinding.UpdateSourceTrigger = System.Windows.Data.UpdateSourceTrigger.PropertyChanged;
            System.Windows.Data.BindingOperations.SetBinding(FieldWidth, DoubleField.ValueProperty, widthBinding);
            
            FieldHeight.Name = Engine.Properties.Resources.FieldHeight;
            Ltag = new LanguageTag(Engine.Properties.Resources.FieldHeightDesc, language);
            FieldHeight.LocalizedDescriptions.Add(Ltag);
            System.Windows.Data.Binding heightBinding = new System.Windows.Data.Binding("SelectedField.Height");
            heightBinding.Mode = System.Windows.Data.BindingMode.TwoWay;
            heightBinding.Source = this;
            heightBinding.UpdateSourceTrigger = System.Windows.Data.UpdateSourceTrigger.PropertyChanged;
            System.Windows.Data.BindingOperations.SetBinding(FieldHeight, DoubleField.ValueProperty, heightBinding);

            // Replace grid with new page
            Grid grid = this.GetTemplateChild("gridProperties") as Grid;
            grid.Children.Add(LayoutPropertiesPage.ControlFrame);                
        }

        // In any application other than Create, the splitter and layout property columns are
        // shrunk to zero width and canvas editing is switched off, leaving a read-only view. A
        // missing parent page or configurator keeps full editing.
        private void SetLayoutMode()
        {
            if (ParentPage != null && ParentPage.ParentConfigurator != null &&
                ParentPage.ParentConfigurator.OwningApp != FileExtensions.KBAppEnum.Create)
            {
                // Close property field editor
                ColumnDefinition columnGridSplitter = this.GetTemplateChild("columnGridSplitter") as ColumnDefinition;
                columnGridSplitter.Width = new GridLength(0);
                columnGridSplitter.IsEnabled = false;
                ColumnDefinition columnLayoutProperties = this.GetTemplateChild("columnLayoutProperties") as ColumnDefinition;
                columnLayoutProperties.Width = new GridLength(0);

                // disable drawing
                ResizingInkCanvas ribCustomPage = this.GetTemplateChild("ricProperties") as ResizingInkCanvas;
                ribCustomPage.EditingMode = System.Windows.Controls.InkCanvasEditingMode.None;
            }
        }

        /// <summary>
        /// Selection changed in the canvas, the field list selection has to be updated
        /// </summary>
        private void ricProperties_SelectionChanged(object sender, EventArgs e)
        {
            // Copies the canvas selection into the list, keeping only elements that implement
            // IGenericFieldControl, then refreshes SelectedField.
            ListBox lb = this.GetTemplateChild("lbFields") as ListBox;
            ResizingInkCanvas ric = this.GetTemplateChild("ricProperties") as ResizingInkCanvas;
            
            // Clear and Add raise the list's SelectionChanged; with the handler detached, that
            // does not call lbFields_SelectionChanged, which would write the selection back to the
            // canvas and raise this handler again.
            lb.SelectionChanged -= new SelectionChangedEventHandler(lbFields_SelectionChanged);
            lb.SelectedItems.Clear();
            foreach (System.Windows.UIElement element in ric.GetSelectedElements())
            {
                IGenericFieldControl control = element as IGenericFieldControl;
                if (control != null)
                {
                    lb.SelectedItems.Add(control);
                }
            }
            lb.SelectionChanged += new SelectionChangedEventHandler(lbFields_SelectionChanged);
            UpdateSelectedField();
        }

        /// <summary>
        /// Update selected field
        /// </summary>
        private void UpdateSelectedField()
        {
            // ListBox.SelectedItem is the first item of a multiple selection, so with several
            // fields selected the layout editor shows and edits only that one.
            ListBox lb = this.GetTemplateChild("lbFields") as ListBox;
            IGenericFieldControl selectedControl = lb.SelectedItem as IGenericFieldControl;

            if (selectedControl != null)
            {
                SelectedField = selectedControl.ParentField;
            }
            else
            {
                SelectedField = null;
            }

            // The four layout fields are enabled only while a field is selected, so no value can
            // be typed against an unresolved binding path.
            Top.Enabled = !(this.SelectedField == null);
            Left.Enabled = !(this.SelectedField == null);
            FieldHeight.Enabled = !(this.SelectedField == null);
            FieldWidth.Enabled = !(this.SelectedField == null);
        }

        /// <summary>
        /// Update window + update selected elements
        /// </summary>
        private void lbFields_SelectionChanged(object sender, SelectionChangedEventArgs e)
        {
            // Every selected list item must be an IGenericFieldControl that is also a UIElement;
            // the direct casts throw for anything else.
            ListBox lb = this.GetTemplateChild("lbFields") as ListBox;
            ResizingInkCanvas ric = this.GetTemplateChild("ricProperties") as ResizingInkCanvas;
            // The canvas handler is detached while its selection is rebuilt, so this change is not
            // copied back into the list.
            ric.SelectionChanged -= new EventHandler(ricProperties_SelectionChanged);
            
            // The first Select call passes no elements, resetting the canvas selection before the
            // list's items are applied.
            ric.Select(null, null);

            System.Collections.ObjectModel.ObservableCollection<System.Windows.UIElement> strokes = new System.Collections.ObjectModel.ObservableCollection<System.Windows.UIElement>();
            foreach (object item in lb.SelectedItems)
            {
                IGenericFieldControl control = (IGenericFieldControl)item;
                strokes.Add((System.Windows.UIElement)control);
            }

            ric.Select(null, strokes);
            // The handler is reattached only after the second Select, and UpdateSelectedField then
            // runs once for the whole change.
            ric.SelectionChanged += new EventHandler(ricProperties_SelectionChanged);

            UpdateSelectedField();
        }
        #endregion
    }
    #endregion

    #region class XNotBooleanToVisibilityConverter -----------[XNotBooleanToVisibilityConverter] -----------------

    /// <summary>
    /// Inverts a boolean into visibility: true gives Collapsed and false gives Visible.
    /// </summary>
    public class XNotBooleanToVisibilityConverter : System.Windows.Data.IValueConverter
    {
        object System.Windows.Data.IValueConverter.Convert(object value, Type targetType, object parameter, System.Globalization.CultureInfo culture)
        {
            return Convert(value, targetType, parameter, culture);
        }

        /// <summary>
        /// The value is cast directly, so a null or non-boolean input throws. Example: true equals
        /// hidden and returns Collapsed.
        /// </summary>
        public object Convert(object value, Type targetType, object parameter, System.Globalization.CultureInfo culture)
        {
            bool hidden = true;
            Visibility vi = Visibility.Visible;
            if ((bool)value == false)
            {
                vi = Visibility.Visible;
            }
            else if ((bool)value == hidden)
            {
                vi = Visibility.Collapsed;
            }
            return vi;
        }
        object System.Windows.Data.IValueConverter.ConvertBack(object value, Type targetType, object parameter, System.Globalization.CultureInfo culture)
        {
            return ConvertBack(value, targetType, parameter, culture);
        }

        /// <summary>
        /// Reverses Convert: Visible gives false, while both Collapsed and Hidden give true, so
        /// Hidden does not survive a round trip. Any other value asserts in debug builds and gives
        /// false.
        /// </summary>
        public object ConvertBack(object value, Type targetType, object parameter, System.Globalization.CultureInfo culture)
        {
            Visibility vi = (System.Windows.Visibility) value;
            object o;
            switch (vi)
            {
                case Visibility.Visible:
                    o = false;
                    break;
                case Visibility.Collapsed:
                case Visibility.Hidden:
                    o = true;
                    break;
                default:
                    System.Diagnostics.Debug.Assert(false);
                    o = false;
                    break;
            }
            return o;
        }
    }

#endregion

#region   class DoubleToGridLengthStarConverter--[DoubleToGridLengthStarConverter]---------------

    /// <summary>
    /// Turns a number into a star-sized grid length, e.g. 2.5 gives 2.5*; a value that cannot be
    /// cast to double asserts in debug builds and falls back to 1*.
    /// </summary>
    public class DoubleToGridLengthStarConverter : System.Windows.Data.IValueConverter
    {
        public object Convert(object value, Type targetType, object parameter, System.Globalization.CultureInfo culture)
        {
            try
            {
                return new GridLength((double)value, GridUnitType.Star);
            }
            catch (Exception e)
            {
                System.Diagnostics.Debug.Assert(false, e.Message);
                return new GridLength(1, System.Windows.GridUnitType.Star);
            }
        }

        /// <summary>
        /// Returns the numeric part of the grid length regardless of its unit type; a
        /// non-GridLength value asserts in debug builds and returns 1.
        /// </summary>
        public object ConvertBack(object value, Type targetType, object parameter, System.Globalization.CultureInfo culture)
        {
            try
            {
                GridLength gl = (GridLength)value;
                return gl.Value;
            }
            catch (Exception e)
            {
                System.Diagnostics.Debug.Assert(false, e.Message);
                return 1;
            }
        }
    }
    #endregion

#region  class FormTitleConverter---[FormTitleConverter]---------------

    /// <summary>
    /// Builds a window title from the bound value and the converter parameter.
    /// </summary>
    public class FormTitleConverter : System.Windows.Data.IValueConverter
    {
        public object Convert(object value, Type targetType, object parameter, System.Globalization.CultureInfo culture)
        {
            // Example: value "Pump" and parameter "Designer" give "Designer - Pump"; a null or
            // empty value gives "Designer" alone.
            string fieldValue = System.Convert.ToString(value);
            string appName = System.Convert.ToString(parameter);

            if (String.IsNullOrEmpty(fieldValue))
            {
                return appName;
            }
            else
            {
                return appName + " - " + fieldValue;
            }
        }

        /// <summary>
        /// One-way only: converting back asserts in debug builds and returns null.
        /// </summary>
        public object ConvertBack(object value, Type targetType, object parameter, System.Globalization.CultureInfo culture)
        {
            System.Diagnostics.Debug.Assert(false);
            return null;
        }
    }
    #endregion

    #region class ConfiguratorWatcher ------------------------------------------[ConfiguratorWatcher] -----------------
    /// <summary>
    /// This class checks for property change events below the configurator and sets the dirty bit to true
    /// </summary>
    public class ConfiguratorWatcher : INotifyPropertyChanged
    {
        #region Property change notification

        /// <summary>
        /// Raises PropertyChanged for IsDirty and IsWatching so views can bind to them.
        /// </summary>
        public event PropertyChangedEventHandler PropertyChanged;
        public void NotifyPropertyChanged(string propertyName)
        {
            if (this.PropertyChanged != null)
            {
                this.PropertyChanged(this, new PropertyChangedEventArgs(propertyName));
            }
        }
        #endregion

        #region Public Properties
        /// <summary>
        /// Flag to indicate that one of the watched objects has changed
        /// </summary>
        public bool IsDirty
        {
            // Notifies on every assignment, even when the value is unchanged, so listeners hear
            // each change and each reset from Refresh.
            get { return m_isDirty; }
            set 
            {
                m_isDirty = value;
                NotifyPropertyChanged("IsDirty");
            }
        }

        /// <summary>
        /// Indicates whether we check for modifications
        /// </summary>
        public bool IsWatching
        {
            // When false, kbo_PropertyChanged returns at once, so changes made meanwhile never set
            // IsDirty; notifications fire only on a real change.
            get { return m_isWatching; }
            set
            {
                bool notNeeded = object.Equals(m_isWatching, value);
                m_isWatching = value;

                if (notNeeded == false)
                {
                    NotifyPropertyChanged("IsWatching");
                }
            }
        }
        #endregion Public Properties

        /// <summary>
        /// m_kbObjects holds exactly the objects currently subscribed, so UnRegisterKBOs can detach
        /// from the same set it attached to.
        /// </summary>
        private ConfiguratorProject m_configurator;
        private List<IKBObject> m_kbObjects = new List<IKBObject>();
        private bool m_isDirty = false;
        private bool m_isWatching = true;

        /// <summary>
        /// This class registers for events from all properties on KBC classes.  
        /// When one changes it sets the isDirty bit to true.
        /// </summary>
        /// <param name="configurator"></param>
        public void Register(ConfiguratorProject configurator)
        {
            // Must be called before changes can be tracked; until then the list is empty and no
            // handlers are attached.
            m_configurator = configurator;
            Refresh();
        }

        /// <summary>
        /// Unregister all KBOs and retrieve the new ones
        /// </summary>
        public void Refresh()
        {
            // Clears the dirty flag and detaches from the old objects before the list is rebuilt,
            // so no object keeps a stale subscription or is subscribed twice.
            IsDirty = false;
            UnRegisterKBOs();
            m_kbObjects.Clear();
            // Collects the project's objects relevant to the kbc file type into m_kbObjects, then
            // subscribes to each one.
            UtilityFunctions.GetAllKBObjects(m_configurator, IncludeInFileAttribute.FileTypeEnum.kbc, m_kbObjects);

            foreach (IKBObject kbo in m_kbObjects)
            {
                kbo.PropertyChanged += new PropertyChangedEventHandler(kbo_PropertyChanged);
            }
        }

        private void UnRegisterKBOs()
        {
            foreach (IKBObject kbo in m_kbObjects)
            {
                // A new delegate built from the same instance method compares equal to the one
                // added, so this removes the earlier subscription.
                kbo.PropertyChanged -= new PropertyChangedEventHandler(kbo_PropertyChanged);
            }
        }

        #region Private methods

        /// <summary>
        /// Property changed, if included in file set dirty bit
        /// </summary>
        private void kbo_PropertyChanged(object sender, PropertyChangedEventArgs e)
        {
            // Checks from cheapest to costliest: watcher switched off, sender not watched, unknown
            // property, no IncludeInFile attribute, wrong file type. Only a change passing all of
            // them marks the project dirty.
            if (IsWatching == false)
            {
                return;
            }

            IKBObject kbo = (IKBObject)sender;

            if (kbo.IsWatched == false)
            {
                return;
            }

            // Looks the property up by name on the sender's runtime type; a name with no matching
            // public property is ignored.
            System.Reflection.PropertyInfo propertyInfo = kbo.GetType().GetProperty(e.PropertyName);
            if (propertyInfo == null)
            {
                return;
            }

            object[] attributes = propertyInfo.GetCustomAttributes(false);
            // Only attributes whose type is exactly IncludeInFileAttribute count, and if there are
            // several only the first is used.
            var attributesToIncludeInFile = (from att in attributes
                                       where att.GetType().Equals(typeof(IncludeInFileAttribute))
                                       select att).ToList();
            if (attributesToIncludeInFile.Count == 0)
            {
                return;
            }
        
            
            IncludeInFileAttribute fieldIncludeInFile = (IncludeInFileAttribute)attributesToIncludeInFile[0];
            IncludeInFileAttribute.FileTypeEnum fileType = fieldIncludeInFile.FileType;

            // Properties marked None, such as those on XCustomPage, never dirty the project; only
            // kbc or Both do.
            if (fileType == IncludeInFileAttribute.FileTypeEnum.None)
            {
                return;
            }

            if (fileType != IncludeInFileAttribute.FileTypeEnum.kbc &&
                fileType != IncludeInFileAttribute.FileTypeEnum.Both)
            {
                return;
            }

            IsDirty = true;
        }
        #endregion
    }
    #endregion
}
