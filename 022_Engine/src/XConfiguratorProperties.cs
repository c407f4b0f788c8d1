/*
 * Provides the properties panel for a configurator. It builds a small tree of field objects (a
 * page, three groups and one field per setting), pairs each field with an editing control, and
 * binds every field two-way to a property on Configurator. The bindings use this control as their
 * source with paths starting at Configurator, so a PropertyChanged notification for Configurator
 * lets them follow the new object. The PropertyChanged handler also hands the new configurator to
 * the rule builder. The constructor must load the XAML before InitializePropertyFields, which adds
 * the page's frame to gridProperties, and before the grid move that follows.
 */
using System;
using System.Collections.Generic;
using System.Windows.Controls;
using System.Windows;
using System.Windows.Data;
using System.Threading;

namespace Engine
{
    public class XConfiguratorProperties : XProperties
    {
        public XConfiguratorProperties()
        {
            this.Resources.MergedDictionaries.Add(SharedResourceDictionaryManager._me.SharedDictionary);
            // DataContext is this control itself, so XAML bindings resolve against its own
            // properties.
            this.DataContext = this;
            this.InitializeComponent();
           
            // Subscribed before the fields are built; any later Configurator change passes the new
            // object to ruleBuilder as its ParentObject.
            PropertyChanged += new System.ComponentModel.PropertyChangedEventHandler(XConfiguratorProperties_PropertyChanged);
            this.InitializePropertyFields();

            // Moves gridWithStuff from the outer grid into the tab page; it must be removed first
            // because a WPF element can have only one logical parent.
            gridOutsideTab.Children.Remove(this.gridWithStuff);
            gridInsideTab.Children.Add(this.gridWithStuff);
            tabControlProperties.Visibility = System.Windows.Visibility.Visible;
            tabPageMap.Visibility = System.Windows.Visibility.Visible;

            ruleBuilder.OutputFieldsMenuVisibility = Visibility.Collapsed;
            ruleBuilder.AddComponentMenuVisibility = Visibility.Collapsed;
            ruleBuilder.AddNestedConfiguratorComponentMenuVisibility = Visibility.Collapsed;
        }

        private void XConfiguratorProperties_PropertyChanged(object sender, System.ComponentModel.PropertyChangedEventArgs e)
        {
            if (e.PropertyName == "Configurator")
            {
                ruleBuilder.ParentObject = Configurator;
            }
        }

        #region "subs"

        private void InitializePropertyFields()
        {
                       
            // The page is built with a null ConfiguratorProject. Groups hang off the page, fields
            // off their group, and each control is constructed around its field, so construction
            // runs parent first.
            this.PagePropertiesPage = new ConfiguratorPage((ConfiguratorProject)null);
            this.PagePropertiesPageControl = new XPage(this.PagePropertiesPage);
            this.GeneralGroup = new ConfiguratorGroup(this.PagePropertiesPage);
            this.OptionsGroup = new ConfiguratorGroup(PagePropertiesPage);
            this.VersionGroup = new ConfiguratorGroup(this.PagePropertiesPage);
            this.ConfiguratorName = new TextField(this.GeneralGroup);
            this.ConfiguratorNameControl = new XTextBox(this.ConfiguratorName);
            this.Icon = new TextField(this.GeneralGroup);
            this.IconControl = new XTextBoxButton(this.Icon);
            this.TwoLevelFolderStructure = new BooleanField(this.OptionsGroup);
            this.TwoLevelFolderStructureControl = new XCheckBox(this.TwoLevelFolderStructure);
            this.MajorVersion = new IntegerField(this.VersionGroup);
            this.MajorVersionControl = new XTextBox(this.MajorVersion);
            this.MinorVersion = new IntegerField(this.VersionGroup);
            this.MinorVersionControl = new XTextBox(this.MinorVersion);
            this.AutoIncrementBuildNumber = new BooleanField(this.VersionGroup);
            this.AutoIncrementBuildNumberControl = new XCheckBox(this.AutoIncrementBuildNumber);
            this.BuildNumber = new IntegerField(this.VersionGroup);
            this.BuildNumberControl = new XTextBox(this.BuildNumber);
            this.GUID = new TextField(this.VersionGroup);
            this.GUIDControl = new XTextBox(this.GUID);
            

            // Clicking the icon box's button opens the resource picker in
            // IconControl_ButtonClicked.
            IconControl.ButtonClicked += new XTextBoxButton.ButtonClickedEventHandler(IconControl_ButtonClicked);

            // Three-letter lowercase ISO language name of the UI culture, for example "eng" for
            // English, used to tag every localized description below.
            string culture = Thread.CurrentThread.CurrentUICulture.ThreeLetterISOLanguageName.ToLower();

            this.PagePropertiesPage.Name = Properties.Resources.ConfiguratorPropertiesName;
            LanguageTag LT = new LanguageTag(Properties.Resources.ConfiguratorPropertiesDesc, culture);
            this.PagePropertiesPage.LocalizedDescriptions.Add(LT);

            this.GeneralGroup.Name = Properties.Resources.General;
            this.OptionsGroup.Name = Properties.Resources.Options;
            this.VersionGroup.Name = Properties.Resources.Version;

            #region General Group
            ConfiguratorName.Name = Properties.Resources.Name;
            LT = new LanguageTag(Properties.Resources.ConfiguratorNameDesc, culture);
            ConfiguratorName.LocalizedDescriptions.Add(LT);
            // Pattern used for every field: the source is this control and the path starts at
            // Configurator. TwoWay lets edits reach the configurator, and the PropertyChanged
            // trigger writes each change of the field's value to the configurator at once.
            Binding b = new Binding("Configurator.Name");
            b.Mode = BindingMode.TwoWay;
            b.Source = this;
            b.UpdateSourceTrigger = UpdateSourceTrigger.PropertyChanged;
            BindingOperations.SetBinding(ConfiguratorName, TextField.ValueProperty, b);

            Icon.Name = Properties.Resources.IconName;
            LT = new LanguageTag(Properties.Resources.PreviewIconDesc, culture);
            Icon.LocalizedDescriptions.Add(LT);          
            IconControl.CanOnlyDelete = true;
            b = new Binding("Configurator.IconFilename");
            b.Mode = BindingMode.TwoWay;
            b.Source = this;
            b.UpdateSourceTrigger = UpdateSourceTrigger.PropertyChanged;
            // Icon binds through GenericField<string>.ValueProperty, so the button handler's write
            // to Icon.Value also lands in Configurator.IconFilename.
            BindingOperations.SetBinding(Icon, GenericField<string>.ValueProperty, b);
            
            #endregion"General Group"

            #region Options Group

            TwoLevelFolderStructure.Name = Properties.Resources.TwoLevelFolderStructureName;
            LT = new LanguageTag(Properties.Resources.TwoLevelFolderStructureDesc, culture);
            TwoLevelFolderStructure.LocalizedDescriptions.Add(LT);
            
            b = new Binding("Configurator.TwoLevelFolderStructure");
            b.Mode = BindingMode.TwoWay;
            b.Source = this;
            b.UpdateSourceTrigger = UpdateSourceTrigger.PropertyChanged;
            BindingOperations.SetBinding(TwoLevelFolderStructure, BooleanField.ValueProperty, b);

            #endregion "Options Group"

            #region Version Group

            MajorVersion.Name = Properties.Resources.MajorVersionName;
            LT = new LanguageTag(Properties.Resources.VersionDesc, culture);
            MajorVersion.LocalizedDescriptions.Add(LT);
            b = new Binding("Configurator.MajorVersion");
            b.Mode = BindingMode.TwoWay;
            b.Source = this;
            b.UpdateSourceTrigger = UpdateSourceTrigger.PropertyChanged;
            // Major, minor and build numbers each get a minimum of 1, set before their binding is
            // attached.
            MajorVersion.Min = 1;
            BindingOperations.SetBinding(MajorVersion, IntegerField.ValueProperty, b);

            MinorVersion.Name = Properties.Resources.MinorVersionName;
            LT = new LanguageTag(Properties.Resources.VersionDesc, culture);
            MinorVersion.LocalizedDescriptions.Add(LT);
            b = new Binding("Configurator.MinorVersion");
            b.Mode = BindingMode.TwoWay;
            b.Source = this;
            b.UpdateSourceTrigger = UpdateSourceTrigger.PropertyChanged;
            MinorVersion.Min = 1;
            BindingOperations.SetBinding(MinorVersion, IntegerField.ValueProperty, b);

            AutoIncrementBuildNumber.Name = Properties.Resources.AutoIncrementBuildNumberName;
            LT = new LanguageTag(Properties.Resources.AutoIncrementBuildNumberDesc, culture);
            AutoIncrementBuildNumber.LocalizedDescriptions.Add(LT);

            b = new Binding("Configurator.AutoIncrementBuildNumber");
            b.Mode = BindingMode.TwoWay;
            b.Source = this;
            b.UpdateSourceTrigger = UpdateSourceTrigger.PropertyChanged;
            BindingOperations.SetBinding(AutoIncrementBuildNumber, BooleanField.ValueProperty, b);
            // Keeps BuildNumber editable only while auto-increment is off; see
            // AutoIncrementBuildNumber_ValueChanged.
            AutoIncrementBuildNumber.ValueChanged += new ValueChangedEventHandler(AutoIncrementBuildNumber_ValueChanged);

            BuildNumber.Name = Properties.Resources.BuildNumberName;
            LT = new LanguageTag(Properties.Resources.VersionDesc, culture);
            BuildNumber.LocalizedDescriptions.Add(LT);
            b = new Binding("Configurator.BuildNumber");
            b.Mode = BindingMode.TwoWay;
            b.Source = this;
            b.UpdateSourceTrigger = UpdateSourceTrigger.PropertyChanged;
            BuildNumber.Min = 1;
            BindingOperations.SetBinding(BuildNumber, IntegerField.ValueProperty, b);

            GUID.Name = Properties.Resources.GUIDName;
            LT = new LanguageTag(Properties.Resources.GUIDDesc, culture);
            GUID.LocalizedDescriptions.Add(LT);
            b = new Binding("Configurator.GUID");
            b.Mode = BindingMode.TwoWay;
            b.Source = this;
            b.UpdateSourceTrigger = UpdateSourceTrigger.PropertyChanged;
            BindingOperations.SetBinding(GUID, GenericField<string>.ValueProperty, b);
            // The GUID is shown but not editable; its binding stays two-way.
            GUID.Enabled = false;

            #endregion "Version Group"

            // This is the most important step, it makes the GUI update whenever the value changes
            AddFieldHandlers();

            // The page's ControlFrame holds the whole group and field layout; adding it to
            // gridProperties is what puts the fields on screen.
            this.gridProperties.Children.Add(this.PagePropertiesPage.ControlFrame);
        }
        
        private void AutoIncrementBuildNumber_ValueChanged(object OldValue, object NewValue)
        {
            // ValueAsType gives the checkbox value as a bool: true disables BuildNumber, and false
            // enables it.
            BuildNumber.Enabled = !AutoIncrementBuildNumber.ValueAsType; 
        }
        #endregion

        #region "event handlers"

        #region "subs"

        private void AddFieldHandlers()
        {            
            // Only ConfiguratorName gets a ValueChanged handler here; the other fields rely on
            // their bindings alone.
            ConfiguratorName.ValueChanged += new ValueChangedEventHandler(ConfiguratorName_ValueChanged);
        }

        private void RemoveFieldHandlers()
        {            
            // Unsubscribing with a new delegate instance works because delegates compare equal
            // when they wrap the same method on the same target.
            ConfiguratorName.ValueChanged -= new ValueChangedEventHandler(ConfiguratorName_ValueChanged);
        }

        private void CallAllFieldHandlers()
        {
            // Passes the current value as both old and new, replaying the handler as if the field
            // had just changed.
            ConfiguratorName_ValueChanged(ConfiguratorName.Value, ConfiguratorName.Value);
        }

        /// <summary>
        /// Fires when a property of this control changes; updates the rule builder when the configurator changes
        /// </summary>
        /// <param name="sender"></param>
        /// <param name="e"></param>
        private void MyBase_PropertyChanged(object sender, System.ComponentModel.PropertyChangedEventArgs e)
        {
            if (e.PropertyName == "Configurator")
            {
                ruleBuilder.ParentObject = Configurator;
            }
        }

        private void ConfiguratorName_ValueChanged(object OldValue, object NewValue)
        {
            if (Configurator != null)
            {
                // Copies Configurator.Name back into the field so the field shows exactly what the
                // configurator holds; with no configurator the field is left as it is.
                ConfiguratorName.Value = Configurator.Name;
            }
        }

        #endregion

        #region "event-handling methods"

        // Displays the item icon window
        private void IconControl_ButtonClicked()
        {
            // The file watcher's current state is saved and its events are turned off while the
            // modal resource window is open, then restored to the saved state rather than simply
            // switched back on.
            bool CachedWatcherState = FileWatcherManager.Me.EnableRaisingEvents;
            FileWatcherManager.Me.EnableRaisingEvents = false;

            ConfiguratorResourcesWindow PRW = new ConfiguratorResourcesWindow(Configurator, true);
            // Starts the picker on the current icon resource name.
            PRW.ResourceName = (string)this.Icon.Value;

            bool? Result = PRW.ShowDialog();
            if (Result == true)
            {
                // Only an explicit true dialog result writes the choice; false or null leaves the
                // icon unchanged. The write flows through the binding into
                // Configurator.IconFilename.
                this.Icon.Value = PRW.ResourceName;
            }

            FileWatcherManager.Me.EnableRaisingEvents = CachedWatcherState;
        }

        #endregion
        #endregion

        #region "declarations"

        /// <summary>
        /// Each setting has a field object, which holds its name, localized description and bound
        /// value, and a control built around that field.
        /// </summary>
        private ConfiguratorPage PagePropertiesPage;
        private XPage PagePropertiesPageControl;
        private ConfiguratorGroup GeneralGroup;
        private ConfiguratorGroup OptionsGroup;
        private ConfiguratorGroup VersionGroup;
        private TextField ConfiguratorName;
        private XTextBox ConfiguratorNameControl;
        private TextField Icon;
        private XTextBoxButton IconControl;
        private BooleanField TwoLevelFolderStructure;
        private XCheckBox TwoLevelFolderStructureControl;
        private IntegerField MajorVersion;
        private XTextBox MajorVersionControl;
        private IntegerField MinorVersion;
        private XTextBox MinorVersionControl;
        private BooleanField AutoIncrementBuildNumber;
        private XCheckBox AutoIncrementBuildNumberControl;
        private IntegerField BuildNumber;
        private XTextBox BuildNumberControl;
        private TextField GUID;
        private XTextBox GUIDControl;

        #endregion


    }  //Class
}
