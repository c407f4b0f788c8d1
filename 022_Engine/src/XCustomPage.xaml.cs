/*
 * Shows a page of field controls on a ResizingInkCanvas, where they can be selected, moved and
 * sized. Beside it are a list of the same controls and a generated layout page of four
 * DoubleFields. Those four fields are bound two-way to Top, Left, Width and Height of
 * SelectedField, so editing a number writes straight into the chosen field. Selection is mirrored
 * between the canvas and the list box: each handler detaches the other's handler while it writes,
 * and both then end in UpdateSelectedField. SetLayoutMode hides the side panel and turns off
 * canvas editing unless the owning application is Create.
 */
using System;
using System.Linq;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Data;
using System.Diagnostics;

namespace Engine
{
    /// <summary>
    /// Interaction logic for XCustomPage.xaml
    /// </summary>
    /// 
    [KBObject(true, true, false, new string[] { "ParentPage" }, "", "", "")]
    public partial class XCustomPageOld : UserControl, IPageControl, ICodeOwner, System.ComponentModel.INotifyPropertyChanged
    {
        public event System.ComponentModel.PropertyChangedEventHandler PropertyChanged;
        // Raises PropertyChanged for the given name; bindings that use this control as their
        // Source, such as the four layout bindings, depend on it.
        public void NotifyPropertyChanged(string propertyName)
        {
            if (this.PropertyChanged != null)
            {
                this.PropertyChanged(this, new System.ComponentModel.PropertyChangedEventArgs(propertyName));
            }
        }

        #region ParentPage
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        public ConfiguratorPage ParentPage
        {
            get { return (ConfiguratorPage)GetValue(ParentPageProperty); }
            set { SetValue(ParentPageProperty, value); }
        }
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        ConfiguratorPage IPageControl.ParentPage
        {
            get { return this.ParentPage; }
            set { ParentPage = value; }
        }
        // Using a DependencyProperty as the backing store for ParentPage.  This enables animation, styling, binding, etc...
        public static readonly DependencyProperty ParentPageProperty =
            DependencyProperty.Register("ParentPage", typeof(ConfiguratorPage), typeof(XCustomPageOld),
                new FrameworkPropertyMetadata(new PropertyChangedCallback(XCustomPageOld.ParentPagePropertyChanged)));
        private static void ParentPagePropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {
            XCustomPageOld me = (XCustomPageOld)obj;
            // Forwards the dependency-property change to INotifyPropertyChanged, so
            // PropertyChanged listeners also learn of a new ParentPage.
            me.NotifyPropertyChanged("ParentPage");
        }
        #endregion

        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        public UIElementCollection Children
        {
            get
            {
                // Returns the canvas's own children, so fields added here can be selected on the
                // canvas and, through the selection handlers, in the list.
                return ricProperties.Children;

            }
        }


        public IPageControl Clone(ConfiguratorPage newParentPage)
        {
            // Builds a fresh page for newParentPage; the constructor also makes the new control
            // that page's PageControl.
            return new XCustomPageOld(newParentPage);
        }



        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        public ConfigureSettingsClass ConfigureSettings
        {
            // Always the shared ConfigureSettingsClass._me instance, so every page reads the same
            // settings.
            get { return ConfigureSettingsClass._me; }
        }

        private IGenericInputField m_selectedField;
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        public IGenericInputField SelectedField
        {
            get
            {
                return m_selectedField;
            }
            set
            {
                // Raising the change makes the four SelectedField bindings re-read from the new
                // field, or leaves them unresolved when it is null.
                m_selectedField = value;
                this.NotifyPropertyChanged("SelectedField");
            }
        }



        #region Name

        [System.ComponentModel.DefaultValue("")]
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        public string Name
        {
            get
            {
                if (this.ParentPage != null)
                {
                    // For example, a parent page named Size gives SizeControl; without a parent
                    // page the name is empty.
                    return this.ParentPage.Name + "Control"; //Name vs Caption!
                }
                else
                {
                    return "";
                }
            }
            set
            {
            }
        }
        #endregion

        #region CodeLineEnd
        [System.ComponentModel.DefaultValue(-1)]
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        public virtual int CodeLineEnd
        {
            get { return this.m_codeLineEnd; }
            set
            {
                this.m_codeLineEnd = value;
                NotifyPropertyChanged("CodeLineEnd");
            }
        }
        // Starts at -1, the same as the DefaultValue attribute; the setter raises a change notice
        // even when the value is equal.
        private int m_codeLineEnd = -1;
        #endregion

        #region CodeLineStart
        [System.ComponentModel.DefaultValue(-1)]
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        public virtual int CodeLineStart
        {
            get { return this.m_codeLineStart; }
            set
            {
                this.m_codeLineStart = value;
                NotifyPropertyChanged("CodeLineStart");
            }
        }
        // Starts at -1, and it notifies on every set, like CodeLineEnd.
        private int m_codeLineStart = -1;
        #endregion

        #region IncludeRulesFrom
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        ICodeOwner ICodeOwner.IncludeRuleEventsFrom
        {
            // Returns null in every case, so no other ICodeOwner is named here.
            get { return null; }
        }
        #endregion


        #region UserDefined
        public bool UserDefined
        {
            get
            {
                // Follows the parent page, and is false when there is none.
                if (this.ParentPage != null)
                {
                    return this.ParentPage.UserDefined;
                }
                else
                {
                    return false;
                }
            }
            set { }
        }
        #endregion

        #region IsWatched
        private bool m_isWatched = true;
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        public bool IsWatched
        {
            get { return this.m_isWatched; }
            set
            {
                // Compares before storing, so IsWatched is raised only on a real change; setting
                // true twice raises nothing.
                bool hasChanged = !object.Equals(this.m_isWatched, value);
                this.m_isWatched = value;
                if (hasChanged)
                {
                    this.NotifyPropertyChanged("IsWatched");
                }
            }
        }

        #endregion

        #region Constructors
        public XCustomPageOld(ConfiguratorPage MyParentPage)
        {
            // Resources are merged and DataContext is set before InitializeComponent so the XAML
            // finds them while it loads.
            this.Resources.MergedDictionaries.Add(SharedResourceDictionaryManager._me.SharedDictionary);
            this.DataContext = this;
            Debug.Assert(MyParentPage != null);
            this.ParentPage = MyParentPage;           
            // Registers this control as the page's PageControl before the UI is built; the parent
            // page must not be null.
            this.ParentPage.PageControl = this;
            this.InitializeComponent();
            // SetLayoutMode and InitializeLayoutFields use named XAML elements, so both must
            // follow InitializeComponent.
            this.SetLayoutMode();
            this.InitializeLayoutFields();
        }
        public XCustomPageOld()
        {
            this.Resources.MergedDictionaries.Add(SharedResourceDictionaryManager._me.SharedDictionary);
            this.DataContext = this;
            this.InitializeComponent();
            // With no parent page, SetLayoutMode changes nothing, so the layout panel stays
            // visible and editable.
            this.SetLayoutMode();
            this.InitializeLayoutFields();
        }
        #endregion


        // The page, group and controls that make up the layout editor; InitializeLayoutFields
        // builds all of them.
        private ConfiguratorPage LayoutPropertiesPage;
        private XPage LayoutPropertiesPageControl;
        private ConfiguratorGroup LayoutGroup;

        // Each DoubleField is paired with the XTextBox that edits it.
        private DoubleField Left;
        private XTextBox LeftControl; 
        private DoubleField Top;
        private XTextBox TopControl;
        private DoubleField FieldWidth;
        private XTextBox FieldWidthControl;
        private DoubleField FieldHeight;
        private XTextBox FieldHeightControl;

        private void InitializeLayoutFields()
        {
            LayoutPropertiesPage = new ConfiguratorPage(null);
            LayoutPropertiesPageControl = new XPage(LayoutPropertiesPage);
            LayoutGroup = new ConfiguratorGroup(LayoutPropertiesPage);

            Left = new DoubleField(LayoutGroup);
            XCADDrawingBox ldb = new XCADDrawingBox(Left); 
            LeftControl = new XTextBox(Left);
            Top = new DoubleField(LayoutGroup);
            TopControl = new XTextBox(Top);
            FieldWidth = new DoubleField(LayoutGroup);
            FieldWidthControl = new XTextBox(FieldWidth);
            FieldHeight = new DoubleField(LayoutGroup);
            FieldHeightControl = new XTextBox(FieldHeight);

            // The lowercased three-letter ISO language code of the UI culture, for example eng for
            // English; each description added below is tagged with it.
            string CultureCode = System.Threading.Thread.CurrentThread.CurrentUICulture.ThreeLetterISOLanguageName.ToLower();

            LayoutPropertiesPage.Name = Engine.Properties.Resources.LayoutPropertiesPage;
            LanguageTag lt = new LanguageTag(Engine.Properties.Resources.LayoutPropertiesPageDesc, CultureCode);
            LayoutPropertiesPage.LocalizedDescriptions.Add(lt);

            LayoutGroup.Name = Engine.Properties.Resources.LayoutGroup;

            Top.Name = Engine.Properties.Resources.Top;
            lt = new LanguageTag(Engine.Properties.Resources.TopDesc, CultureCode);
            Top.LocalizedDescriptions.Add(lt);
            // The Source is this control rather than the DataContext, and the path goes through
            // SelectedField, so the value follows whichever field is selected; the PropertyChanged
            // trigger writes every change back at once instead of on focus loss.
            Binding TopBinding = new Binding("SelectedField.Top");
            TopBinding.Mode = BindingMode.TwoWay;
            TopBinding.Source = this;
            TopBinding.UpdateSourceTrigger = UpdateSourceTrigger.PropertyChanged;
            BindingOperations.SetBinding(Top, GenericField<double>.ValueProperty, TopBinding);

            Left.Name = Engine.Properties.Resources.Left;
            lt = new LanguageTag(Engine.Properties.Resources.LeftDesc, CultureCode);
            Left.LocalizedDescriptions.Add(lt);
            // Same pattern as Top, bound to SelectedField.Left.
            Binding LeftBinding = new Binding("SelectedField.Left");
            LeftBinding.Mode = BindingMode.TwoWay;
            LeftBinding.Source = this;
            LeftBinding.UpdateSourceTrigger = UpdateSourceTrigger.PropertyChanged;
            BindingOperations.SetBinding(Left, GenericField<double>.ValueProperty, LeftBinding);

            FieldWidth.Name = Engine.Properties.Resources.FieldWidth;
            lt = new LanguageTag(Engine.Properties.Resources.FieldWidthDesc, CultureCode);
            FieldWidth.LocalizedDescriptions.Add(lt);
            // Same pattern, bound to SelectedField.Width.
            Binding FieldWidthBinding = new Binding("SelectedField.Width");
            FieldWidthBinding.Mode = BindingMode.TwoWay;
            FieldWidthBinding.Source = this;
            FieldWidthBinding.UpdateSourceTrigger = UpdateSourceTrigger.PropertyChanged;
            BindingOperations.SetBinding(FieldWidth, GenericField<double>.ValueProperty, FieldWidthBinding);

            FieldHeight.Name = Engine.Properties.Resources.FieldHeight;
            lt = new LanguageTag(Engine.Properties.Resources.FieldHeightDesc, CultureCode);
            FieldHeight.LocalizedDescriptions.Add(lt);
            // Same pattern, bound to SelectedField.Height.
            Binding FieldHeightBinding = new Binding("SelectedField.Height");
            FieldHeightBinding.Mode = BindingMode.TwoWay;
            FieldHeightBinding.Source = this;
            FieldHeightBinding.UpdateSourceTrigger = UpdateSourceTrigger.PropertyChanged;
            BindingOperations.SetBinding(FieldHeight, GenericField<double>.ValueProperty, FieldHeightBinding);

            // Puts the layout page's frame into the right-hand column, below the field list.
            this.gridProperties.Children.Add(this.LayoutPropertiesPage.ControlFrame);
        }
        private void SetLayoutMode()
        {
            // Without a parent page or configurator, the full editor stays on.
            if (this.ParentPage != null && this.ParentPage.ParentConfigurator != null)
            {
                if (this.ParentPage.ParentConfigurator.OwningApp != FileExtensions.KBAppEnum.Create)
                {
                    // Zero-width columns hide the splitter and the layout panel, and EditingMode
                    // None stops selecting, moving or sizing fields on the canvas.
                    columnGridSplitter.Width = new GridLength(0);
                    columnLayoutProperties.Width = new GridLength(0);
                    columnGridSplitter.IsEnabled = false;
                    ricProperties.EditingMode = System.Windows.Controls.InkCanvasEditingMode.None;
                }
                


            }

            

        }
        private void ricProperties_SelectionChanged(object sender, EventArgs e)
        {
            // The list box handler is detached while its selection is rewritten; otherwise each
            // Add would fire lbFields_SelectionChanged and push the selection back into the
            // canvas.
            this.lbFields.SelectionChanged -= new SelectionChangedEventHandler(lbFields_SelectionChanged);

            this.lbFields.SelectedItems.Clear();
            foreach (UIElement current in this.ricProperties.GetSelectedElements())
            {
                // Every selected canvas element must implement IGenericFieldControl; the list box
                // items are those same control objects.
                IGenericFieldControl currentField = (IGenericFieldControl)current;
                if (currentField != null)
                {
                    this.lbFields.SelectedItems.Add(currentField);
                }
            }

            // Re-attached before UpdateSelectedField so that later clicks in the list are handled
            // again.
            this.lbFields.SelectionChanged += new SelectionChangedEventHandler(lbFields_SelectionChanged);

            this.UpdateSelectedField();
        }

        private void UpdateSelectedField()
        {
            // SelectedItem is the first selected entry, so with several fields selected the layout
            // fields show and edit only that one; for example, selecting three fields still edits
            // just the first.
            IGenericFieldControl selectedFieldControl = (IGenericFieldControl)this.lbFields.SelectedItem;
            if (selectedFieldControl != null)
            {
                this.SelectedField = selectedFieldControl.ParentField;
            }
            else
            {
                this.SelectedField = null;
            }
            // With no selection the four bindings have nothing to write to, so their fields are
            // disabled.
            this.Top.Enabled = !(this.SelectedField == null);
            this.Left.Enabled = !(this.SelectedField == null);
            this.FieldHeight.Enabled = !(this.SelectedField == null);
            this.FieldWidth.Enabled = !(this.SelectedField == null);
        }

        private void lbFields_SelectionChanged(object sender, SelectionChangedEventArgs e)
        {
            // Detaching the canvas handler keeps the Select calls below from firing
            // ricProperties_SelectionChanged and rewriting the list box mid-loop.
            this.ricProperties.SelectionChanged -= new EventHandler(this.ricProperties_SelectionChanged);
            // Clears the canvas selection first; Select takes strokes and elements, and only
            // elements are used here.
            this.ricProperties.Select(null, null);
            System.Collections.ObjectModel.ObservableCollection<UIElement> tmp = new System.Collections.ObjectModel.ObservableCollection<UIElement>();
            // The list items are the field controls themselves, so they can be handed to the
            // canvas as UIElements.
            foreach (IGenericFieldControl currentField in this.lbFields.SelectedItems)
            {
                tmp.Add((UIElement)currentField);
            }
            this.ricProperties.Select(null, tmp);
            this.ricProperties.SelectionChanged += new EventHandler(this.ricProperties_SelectionChanged);

            this.UpdateSelectedField();
        
        }
    }
}
