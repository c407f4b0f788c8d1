/*
 * Builds the property editor for a configurator page out of the program's own field model. A
 * private ConfiguratorPage holds General and Control groups whose fields are bound, through paths
 * starting at ParentPage, to the page being edited, so each edit is written straight to that page.
 * Setting ParentPage detaches the field change handlers, announces the change, reattaches them and
 * runs each once to resync visibility. It then points the rule builder at the page and puts the
 * page's own ControlFrame into the live-sample grid. The icon and viewer-file buttons open the
 * resource picker with file-watcher events suspended, and add-row requests append empty
 * LanguageTags to the page.
 */
using System;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Data;

namespace Engine
{
    /// <summary>
    /// Property editor for a configurator page.
    /// </summary>
    public class XPageProperties : XProperties
    {

        #region Dependency Properties

        /// <summary>
        /// Host page for this editor's own fields; it has no parent, and its ControlFrame is what
        /// InitializePropertyFields places in gridProperties.
        /// </summary>
        ConfiguratorPage PagePropertiesPage;
        XPage PagePropertiesPageControl;

        ConfiguratorGroup GeneralGroup;
        ConfiguratorGroup ControlGroup;

        /// <summary>
        /// Each field below holds a value and its bindings, and the control after it is built from
        /// that field; bindings go on the field, while button and add-row events are hooked on the
        /// control.
        /// </summary>
        TextField PageName;
        XTextBox FieldNameControl;
        BooleanField UseCustomCaption;
        XCheckBox UseCustomCaptionControl;
        ObjectField LocalizedCaptions;
        XLocalizeStringBox LocalizedCaptionsControl;
        ObjectField LocalizedDescriptions;
        XLocalizeStringBox LocalizedDescriptionsControl;
        TextField Icon;
        XTextBoxButton IconControl;
        TextField ViewerFile;
        XTextBoxButton ViewerFileControl;
        TextField PageControl;
        XComboBox PageControlControl;
        ColorField CustomPageBackColor;
        XColorPicker CustomPageBackColorControl;
        BooleanField Enabled;
        XCheckBox EnabledControl;

        /// <summary>
        /// Page being edited. Every field binding path starts here, so while it is null the fields
        /// have nothing to show and the add-row handlers do nothing.
        /// </summary>
        public ConfiguratorPage ParentPage
        {
            get { return (ConfiguratorPage)GetValue(ParentPageProperty); }
            set { SetValue(ParentPageProperty, value); }
        }

        /// <summary>
        /// Default is null; every change of page goes through ParentPagePropertyChanged.
        /// </summary>
        public static readonly DependencyProperty ParentPageProperty = DependencyProperty.Register
            (
                "ParentPage",
                typeof(ConfiguratorPage),
                typeof(XPageProperties),
                new FrameworkPropertyMetadata((ConfiguratorPage)null, new PropertyChangedCallback(ParentPagePropertyChanged))
            );

        // ===============================================================================
        private static void ParentPagePropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
        // ===============================================================================
        {
            XPageProperties thispage = (XPageProperties)obj;
            // Handlers are detached while the change is announced, so values reaching the fields
            // during the switch don't run them one by one. CallAllFieldHandlers then runs each
            // once against what the fields now hold. Removal and re-adding must stay paired to
            // keep exactly one subscription per handler.
            thispage.RemoveFieldHandlers();
            thispage.NotifyPropertyChanged("ParentPage");
            thispage.AddFieldHandlers();
            thispage.CallAllFieldHandlers();

            // A null page is passed on as null; otherwise the cast requires the page to be an
            // IHierarchicalObject.
            thispage.ruleBuilder.ParentObject = (IHierarchicalObject)e.NewValue;

            // The old page's frame is removed first because an element can belong to only one
            // panel; with a null page the preview stays empty.
            thispage.gridLiveSample.Children.Clear();
            ConfiguratorPage page = (ConfiguratorPage)e.NewValue;
            if (page != null)
            {
                thispage.gridLiveSample.Children.Add(page.ControlFrame);
            }
        }

        #endregion

        #region Constructor
        // ===============================================================================
        public XPageProperties()
        // ===============================================================================
        {
            // Merged before InitializeComponent so resource references in the XAML can find the
            // shared styles when it is parsed.
            Resources.MergedDictionaries.Add(SharedResourceDictionaryManager._me.SharedDictionary);
            // This is required when DataBinding through this & a dependency property.
            // See algo in http://www.codeproject.com/KB/WPF/MVVM_databinding.aspx
            this.DataContext = this;

            // InitializeComponent creates the named elements (gridProperties, gridWithStuff,
            // ruleBuilder and the tabs) that InitializePropertyFields and the lines below use, so
            // it must come first.
            InitializeComponent();

            InitializePropertyFields();

            // gridWithStuff is taken out of gridOutsideTab before going into gridInsideTab, since
            // adding it while it still has a parent panel would throw.
            gridOutsideTab.Children.Remove(gridWithStuff);
            gridInsideTab.Children.Add(gridWithStuff);

            tabControlProperties.Visibility = Visibility.Visible;
            tabLiveSample.Visibility = Visibility.Visible;

            // Don't want the "+" menu showing up
            ruleBuilder.OutputFieldsMenuVisibility = Visibility.Collapsed;
            ruleBuilder.AddComponentMenuVisibility = Visibility.Collapsed;
            ruleBuilder.AddNestedConfiguratorComponentMenuVisibility = Visibility.Collapsed;
        }

        // ===============================================================================
        private void InitializePropertyFields()
        // ===============================================================================
        {

            // Created with no parent; the groups take this page and each field takes a group, so
            // page, groups, fields and controls must be built in this order.
            PagePropertiesPage = new ConfiguratorPage(null);
            PagePropertiesPageControl = new XPage(PagePropertiesPage);

            GeneralGroup = new ConfiguratorGroup(PagePropertiesPage);
            ControlGroup = new ConfiguratorGroup(PagePropertiesPage);

            PageName = new TextField(GeneralGroup);
            FieldNameControl = new XTextBox(PageName);

            UseCustomCaption = new BooleanField(GeneralGroup);
            UseCustomCaptionControl = new XCheckBox(UseCustomCaption);

            LocalizedCaptions = new ObjectField(GeneralGroup);
            LocalizedCaptionsControl = new XLocalizeStringBox(LocalizedCaptions);

            LocalizedDescriptions = new ObjectField(GeneralGroup);
            LocalizedDescriptionsControl = new XLocalizeStringBox(LocalizedDescriptions);

            Icon = new TextField(GeneralGroup);
            IconControl = new XTextBoxButton(Icon);

            ViewerFile = new TextField(GeneralGroup);
            ViewerFileControl = new XTextBoxButton(ViewerFile);

            PageControl = new TextField(ControlGroup);
            PageControlControl = new XComboBox(PageControl);

            CustomPageBackColor = new ColorField(ControlGroup);
            CustomPageBackColorControl = new XColorPicker(CustomPageBackColor);

            Enabled = new BooleanField(ControlGroup);
            EnabledControl = new XCheckBox(Enabled);

            // Add Event Handlers
            IconControl.ButtonClicked += new XTextBoxButton.ButtonClickedEventHandler(IconControl_ButtonClicked);
            ViewerFileControl.ButtonClicked += new XTextBoxButton.ButtonClickedEventHandler(ViewerFileControl_ButtonClicked);

            LocalizedCaptionsControl.AddRowRequested += new XLocalizeStringBox.AddRowRequestedEventHandler(LocalizedCaptionsControl_AddRowRequested);
            LocalizedDescriptionsControl.AddRowRequested += new XLocalizeStringBox.AddRowRequestedEventHandler(LocalizedDescriptionsControl_AddRowRequested);

            // Every LanguageTag built below pairs a resource text with the current UI culture's
            // ThreeLetterISOLanguageName in lower case, e.g. "eng" for an English UI.
            string TwoLetterLanguageCode = System.Threading.Thread.CurrentThread.CurrentUICulture.ThreeLetterISOLanguageName.ToLower();

            // the page itself:
            PagePropertiesPage.Name = Properties.Resources.PagePropertiesName;

            LanguageTag tempLanguageTag = new LanguageTag(Properties.Resources.PagePropertiesDesc, TwoLetterLanguageCode);

            PagePropertiesPage.LocalizedDescriptions.Add(tempLanguageTag);

            // One OneWay Binding object is shared by the EnabledProperty of every field except
            // Icon and ViewerFile, so those fields are editable exactly when
            // ParentPage.UserDefined allows. A Binding can be reused like this because once in use
            // it is sealed against change.
            Binding enabledBinding = new Binding("ParentPage.UserDefined")
            {
                Mode = BindingMode.OneWay,
                Source = this,
                UpdateSourceTrigger = UpdateSourceTrigger.PropertyChanged
            };

            // Update binding settings
            GeneralGroup.Name = Properties.Resources.General;
            ControlGroup.Name = Properties.Resources.Control;

            PageName.Name = Properties.Resources.Name;
            tempLanguageTag = new LanguageTag(Properties.Resources.PageNameDesc, TwoLetterLanguageCode);
            PageName.LocalizedDescriptions.Add(tempLanguageTag);
            // Two-way bindings with PropertyChanged as trigger write each edit to the page as it
            // happens, not when the control loses focus; the same pattern repeats for every field
            // below.
            Binding nameBinding = new Binding("ParentPage.Name")
            {
                Mode = BindingMode.TwoWay,
                Source = this,
                UpdateSourceTrigger = UpdateSourceTrigger.PropertyChanged
            };

            BindingOperations.SetBinding(PageName, TextField.ValueProperty, nameBinding);
            BindingOperations.SetBinding(PageName, TextField.EnabledProperty, enabledBinding);

            UseCustomCaption.Name = Properties.Resources.UseCustomCaptionName;
            tempLanguageTag = new LanguageTag(Properties.Resources.PageUseCustomCaptionDesc, TwoLetterLanguageCode);
            UseCustomCaption.LocalizedDescriptions.Add(tempLanguageTag);
            Binding useCustomCaptionBinding = new Binding("ParentPage.UseCustomCaption")
            {
                Mode = BindingMode.TwoWay,
                Source = this,
                UpdateSourceTrigger = UpdateSourceTrigger.PropertyChanged
            };

            BindingOperations.SetBinding(UseCustomCaption, BooleanField.ValueProperty, useCustomCaptionBinding);
            BindingOperations.SetBinding(UseCustomCaption, BooleanField.EnabledProperty, enabledBinding);

            LocalizedCaptions.Name = Properties.Resources.LocalizedCaptionsName;
            tempLanguageTag = new LanguageTag(Properties.Resources.LocalizedCaptionsDesc, TwoLetterLanguageCode);
            LocalizedCaptions.LocalizedDescriptions.Add(tempLanguageTag);
            Binding localizedCaptionsBinding = new Binding("ParentPage.LocalizedCaptions")
            {
                Mode = BindingMode.TwoWay,
                Source = this,
                UpdateSourceTrigger = UpdateSourceTrigger.PropertyChanged
            };

            BindingOperations.SetBinding(LocalizedCaptions, ObjectField.ValueProperty, localizedCaptionsBinding);
            BindingOperations.SetBinding(LocalizedCaptions, ObjectField.EnabledProperty, enabledBinding);

            LocalizedDescriptions.Name = Properties.Resources.LocalizedDescriptionsName;
            tempLanguageTag = new LanguageTag(Properties.Resources.LocalizedDescriptionsDesc, TwoLetterLanguageCode);
            LocalizedDescriptions.LocalizedDescriptions.Add(tempLanguageTag);
            Binding localizedDescriptionsBinding = new Binding("ParentPage.LocalizedDescriptions")
            {
                Mode = BindingMode.TwoWay,
                Source = this,
                UpdateSourceTrigger = UpdateSourceTrigger.PropertyChanged
            };

            BindingOperations.SetBinding(LocalizedDescriptions, ObjectField.ValueProperty, localizedDescriptionsBinding);
            BindingOperations.SetBinding(LocalizedDescriptions, ObjectField.EnabledProperty, enabledBinding);

            PageControl.Name = Properties.Resources.PageControlName;
            tempLanguageTag = new LanguageTag(Properties.Resources.PageControlDesc, TwoLetterLanguageCode);
            PageControl.LocalizedDescriptions.Add(tempLanguageTag);
            // One XComboBoxItem is created per name that
            // PageControlNameToControlConverter.GetPageControlNames returns, each given
            // PageControl as its first argument; the items aren't kept in a variable here.
            foreach (string pagecontrol in PageControlNameToControlConverter.GetPageControlNames())
            {
                XComboBoxItem item = new XComboBoxItem(PageControl, pagecontrol);
            }
            // The converter translates between ParentPage.PageControl and the name held by the
            // field, and PageControl_ValueChanged compares that name with PageControlCustomLayout.
            Binding pageControlBinding = new Binding("ParentPage.PageControl")
            {
                Mode = BindingMode.TwoWay,
                Source = this,
                Converter = new PageControlNameToControlConverter(),
                UpdateSourceTrigger = UpdateSourceTrigger.PropertyChanged
            };

            BindingOperations.SetBinding(PageControl, TextField.ValueProperty, pageControlBinding);
            BindingOperations.SetBinding(PageControl, TextField.EnabledProperty, enabledBinding);

            Enabled.Name = Properties.Resources.EnabledName;
            tempLanguageTag = new LanguageTag(Properties.Resources.EnabledDesc, TwoLetterLanguageCode);
            Enabled.LocalizedDescriptions.Add(tempLanguageTag);
            Binding enabledValueBinding = new Binding("ParentPage.Enabled")
            {
                Mode = BindingMode.TwoWay,
                Source = this,
                UpdateSourceTrigger = UpdateSourceTrigger.PropertyChanged
            };

            BindingOperations.SetBinding(Enabled, BooleanField.ValueProperty, enabledValueBinding);
            BindingOperations.SetBinding(Enabled, BooleanField.EnabledProperty, enabledBinding);

            Icon.Name = Properties.Resources.IconName;
            tempLanguageTag = new LanguageTag(Properties.Resources.IconDesc, TwoLetterLanguageCode);
            Icon.LocalizedDescriptions.Add(tempLanguageTag);
            // Icon and ViewerFile get a value binding but no enabledBinding, so their enabled
            // state doesn't follow UserDefined; new values come through the resource picker in the
            // button handlers.
            IconControl.CanOnlyDelete = true;
            Binding imageFileNameBinding = new Binding("ParentPage.IconFilename")
            {
                Mode = BindingMode.TwoWay,
                Source = this,
                UpdateSourceTrigger = UpdateSourceTrigger.PropertyChanged
            };

            BindingOperations.SetBinding(Icon, TextField.ValueProperty, imageFileNameBinding);

            ViewerFile.Name = Properties.Resources.ViewerFileName;
            tempLanguageTag = new LanguageTag(Properties.Resources.ViewerFileDesc, TwoLetterLanguageCode);
            ViewerFile.LocalizedDescriptions.Add(tempLanguageTag);
            ViewerFileControl.CanOnlyDelete = true;
            Binding viewerFileNameBinding = new Binding("ParentPage.ViewerFilename")
            {
                Mode = BindingMode.TwoWay,
                Source = this,
                UpdateSourceTrigger = UpdateSourceTrigger.PropertyChanged
            };

            BindingOperations.SetBinding(ViewerFile, TextField.ValueProperty, viewerFileNameBinding);

            CustomPageBackColor.Name = Properties.Resources.CustomPageBackColorName;
            tempLanguageTag = new LanguageTag(Properties.Resources.CustomPageBackColorDesc, TwoLetterLanguageCode);
            CustomPageBackColor.LocalizedDescriptions.Add(tempLanguageTag);

            Binding customPageBackColorBinding = new Binding("ParentPage.BackColor")
            {
                Mode = BindingMode.TwoWay,
                Source = this,
                UpdateSourceTrigger = UpdateSourceTrigger.PropertyChanged
            };

            BindingOperations.SetBinding(CustomPageBackColor, ColorField.ValueProperty, customPageBackColorBinding);
            BindingOperations.SetBinding(CustomPageBackColor, ColorField.EnabledProperty, enabledBinding);

            // Handlers are attached once here; ParentPagePropertyChanged later removes and re-adds
            // them, so those calls must stay paired or a change would run a handler more than
            // once.
            AddFieldHandlers();
            // The editor page's own ControlFrame is the visible property panel.
            gridProperties.Children.Add(PagePropertiesPage.ControlFrame);
        }

        #endregion
        // ===============================================================================
        void IconControl_ButtonClicked()
        // ===============================================================================
        {
            // File-watcher events are switched off while the modal resource picker is open.
            // Afterwards they are set back to their earlier state rather than to true, so a caller
            // that already had them off keeps them off.
            bool oldEnabled = FileWatcherManager.Me.EnableRaisingEvents;
            FileWatcherManager.Me.EnableRaisingEvents = false;
            ConfiguratorResourcesWindow resourceWindow = new ConfiguratorResourcesWindow(ParentPage.ParentConfigurator, true);
            // The picker opens on the current icon. Only a true dialog result writes the choice
            // back, so Cancel or closing the window (false or null) leaves the value as it was.
            resourceWindow.ResourceName = (string)Icon.Value;
            bool? result = resourceWindow.ShowDialog();
            if ((result ?? false))
            {
                Icon.Value = resourceWindow.ResourceName;
            }

            FileWatcherManager.Me.EnableRaisingEvents = oldEnabled;
        }

        // ===============================================================================
        void ViewerFileControl_ButtonClicked()
        // ===============================================================================
        {
            bool oldEnabled = FileWatcherManager.Me.EnableRaisingEvents;
            FileWatcherManager.Me.EnableRaisingEvents = false;

            ConfiguratorResourcesWindow resourceWindow = new ConfiguratorResourcesWindow(ParentPage.ParentConfigurator, true);
            // Same flow as the icon button, preselecting the current viewer file through
            // ValueAsType.
            resourceWindow.ResourceName = ViewerFile.ValueAsType;
            bool? result = resourceWindow.ShowDialog();
            if ((result ?? false))
            {
                ViewerFile.Value = resourceWindow.ResourceName;
            }

            FileWatcherManager.Me.EnableRaisingEvents = oldEnabled;
        }

        // ===============================================================================
        void LocalizedCaptionsControl_AddRowRequested()
        // ===============================================================================
        {
            // With no page being edited the request is ignored; otherwise an empty LanguageTag is
            // appended to the page's LocalizedCaptions, which the caption box is bound to.
            if (ParentPage != null)
            {
                ParentPage.LocalizedCaptions.Add(new LanguageTag());
            }
        }

        // ===============================================================================
        void LocalizedDescriptionsControl_AddRowRequested()
        // ===============================================================================
        {
            if (ParentPage != null)
            {
                ParentPage.LocalizedDescriptions.Add(new LanguageTag());
            }
        }

        // ===============================================================================
        private void AddFieldHandlers()
        // ===============================================================================
        {
            UseCustomCaption.ValueChanged += UseCustomCaption_ValueChanged;
            PageControl.ValueChanged += PageControl_ValueChanged;
            PageName.ValueChanged += PageName_ValueChanged;
        }

        // ===============================================================================
        private void RemoveFieldHandlers()
        // ===============================================================================
        {
            // Removing a handler that isn't attached has no effect, so this can run before the
            // first AddFieldHandlers.
            UseCustomCaption.ValueChanged -= UseCustomCaption_ValueChanged;
            PageControl.ValueChanged -= PageControl_ValueChanged;
            PageName.ValueChanged -= PageName_ValueChanged;
        }

        // ===============================================================================
        private void CallAllFieldHandlers()
        // ===============================================================================
        {
            // Each handler gets the current value as both old and new; none of them reads its
            // arguments, so this simply reapplies their visibility and name logic to the current
            // state.
            UseCustomCaption_ValueChanged(UseCustomCaption.Value, UseCustomCaption.Value);
            PageControl_ValueChanged(PageControl.Value, PageControl.Value);
            PageName_ValueChanged(PageName.Value, PageName.Value);
        }

        // ===============================================================================
        private void UseCustomCaption_ValueChanged(object OldValue, object NewValue)
        // ===============================================================================
        {
            // The captions list is shown only while UseCustomCaption is true; Value is unboxed as
            // a bool.
            LocalizedCaptions.Visible = (bool)UseCustomCaption.Value;
        }

        // ===============================================================================
        private void PageControl_ValueChanged(object OldValue, object NewValue)
        // ===============================================================================
        {
            // The back-colour field is shown only when the selected page control's name equals the
            // PageControlCustomLayout resource text; any other name, or none, hides it.
            CustomPageBackColor.Visible = (PageControl.ValueAsType == Properties.Resources.PageControlCustomLayout);
        }

        // ===============================================================================
        private void PageName_ValueChanged(object OldValue, object NewValue)
        // ===============================================================================
        {
            // After a name edit has passed through the two-way binding, the field is set to the
            // Name the page actually holds, so it shows the page's version of the name; with no
            // page it keeps what was typed.
            if (ParentPage != null)
            {
                PageName.Value = ParentPage.Name;
            }
        }
    }
}
