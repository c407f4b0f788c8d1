/*
 * Edits one ConfiguratorGroup through a property page built in code, with a General and a Control
 * group whose fields are two-way bound to paths under ParentGroup and drawn inside gridProperties.
 * Setting ParentGroup is the entry point: it re-syncs the field handlers and hands the group to
 * ruleBuilder. One handler hides the caption list unless custom captions are on, and another makes
 * the name field always show the group's stored Name. The icon button opens a resource picker with
 * file watching paused.
 */
using System;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Data;

namespace Engine
{
    public class XGroupProperties : XProperties
    {
        /// <summary>
        /// Registered with a change callback, so every assignment to ParentGroup, including null,
        /// runs ParentGroupPropertyChanged.
        /// </summary>
        public static readonly DependencyProperty ParentGroupProperty =
            DependencyProperty.Register("ParentGroup", typeof(ConfiguratorGroup), typeof(XGroupProperties),
            new FrameworkPropertyMetadata( new PropertyChangedCallback(ParentGroupPropertyChanged)));
        public ConfiguratorGroup ParentGroup
        {
            get { return (ConfiguratorGroup)GetValue(ParentGroupProperty); }
            set { SetValue(ParentGroupProperty, value); }
        }
        /// <summary>
        /// Handlers are detached while PropertyChanged is raised, so values arriving from the new
        /// group during the notification don't trigger them. They are then reattached and run once,
        /// so caption visibility and the name field match the new group even if no value event
        /// fired. The new value, cast to IHierarchicalObject, becomes ruleBuilder's parent, so a
        /// null group passes on as null.
        /// </summary>
        private static void ParentGroupPropertyChanged( DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {
            XGroupProperties Ctrl = (XGroupProperties)obj;

            Ctrl.RemoveFieldHandlers();
            Ctrl.NotifyPropertyChanged("ParentGroup");
            Ctrl.AddFieldHandlers();
            Ctrl.CallAllFieldHandlers();

            Ctrl.ruleBuilder.ParentObject = (IHierarchicalObject)e.NewValue;
        }

        /// <summary>
        /// The shared dictionary is merged before InitializeComponent so resources used by the
        /// markup can be found. InitializePropertyFields runs last because it adds its page frame
        /// to gridProperties.
        /// </summary>
        public XGroupProperties()
        {
            Resources.MergedDictionaries.Add(SharedResourceDictionaryManager._me.SharedDictionary);
            DataContext = this;
            InitializeComponent();
            InitializePropertyFields();

            // Collapses the animated row to zero height and caps its maximum at its minimum, and
            // disables the error pane toggle.
            rowAnimated.Height = new GridLength(0);
            rowAnimated.MaxHeight = rowAnimated.MinHeight;
            tglbtnErrorPane.IsEnabled = false;
        }
        //---------------------------------------------------------------------------------------
        private ConfiguratorPage GroupPropertiesPage;
        private XPage GroupPropertiesPageControl;

        private ConfiguratorGroup GeneralGroup;
        private ConfiguratorGroup ControlGroup;

        private TextField GroupName;
        private XTextBox GroupNameControl;
        private BooleanField UseCustomCaption;
        private XCheckBox UseCustomCaptionControl;
        private ObjectField LocalizedCaptions;
        private XLocalizeStringBox LocalizedCaptionsControl;
        private TextField Icon;
        private XTextBoxButton IconControl;
        private BooleanField Visible;
        private XCheckBox VisibleControl;
        private BooleanField Enabled;
        private XCheckBox EnabledControl;

        /// <summary>
        /// Builds a page with no parent and pairs each field with the control built from it. Every
        /// binding uses UpdateSourceTrigger.PropertyChanged, so edits reach ParentGroup as soon as
        /// a field's value changes. Handlers are attached only after all bindings exist.
        /// </summary>
        private void InitializePropertyFields()
        {
            GroupPropertiesPage = new ConfiguratorPage(null);
            GroupPropertiesPageControl = new XPage(GroupPropertiesPage);

            GeneralGroup = new ConfiguratorGroup(GroupPropertiesPage);
            ControlGroup = new ConfiguratorGroup(GroupPropertiesPage);

            GroupName = new TextField(GeneralGroup);
            GroupNameControl = new XTextBox(GroupName);
            UseCustomCaption = new BooleanField(GeneralGroup);
            UseCustomCaptionControl = new XCheckBox(UseCustomCaption);
            LocalizedCaptions = new ObjectField(GeneralGroup);
            LocalizedCaptionsControl = new XLocalizeStringBox(LocalizedCaptions);
            Icon = new TextField(GeneralGroup);
            IconControl = new XTextBoxButton(Icon);
            Visible = new BooleanField(ControlGroup);
            VisibleControl = new XCheckBox(Visible);
            Enabled = new BooleanField(ControlGroup);
            EnabledControl = new XCheckBox(Enabled);


            IconControl.ButtonClicked += new XTextBoxButton.ButtonClickedEventHandler(IconControl_ButtonClicked);
            LocalizedCaptionsControl.AddRowRequested += new XLocalizeStringBox.AddRowRequestedEventHandler(LocalizedCaptionsControl_AddRowRequested);

            //Page info
            String UICulture = System.Threading.Thread.CurrentThread.CurrentUICulture.ThreeLetterISOLanguageName.ToLower();
            // Each description is tagged with the lowercased three-letter ISO language name of the
            // UI culture, for example "eng" for en-US.
            GroupPropertiesPage.Name = Properties.Resources.GroupPropertiesName;
            LanguageTag LTag = new LanguageTag(Properties.Resources.GroupPropertiesDesc, UICulture);
            GroupPropertiesPage.LocalizedDescriptions.Add(LTag);

            //Group info
            System.Windows.Data.Binding b = new System.Windows.Data.Binding("ParentGroup.UserDefined");
            // One-way from ParentGroup.UserDefined to GeneralGroup's Enabled property. The name,
            // caption and icon fields are therefore editable only while UserDefined is true; the
            // Control group has no such binding.
            b.Mode = System.Windows.Data.BindingMode.OneWay;
            b.Source = this;
            b.UpdateSourceTrigger = UpdateSourceTrigger.PropertyChanged;
            BindingOperations.SetBinding(GeneralGroup, ConfiguratorGroup.EnabledProperty, b);

            GeneralGroup.Name = Properties.Resources.General;
            ControlGroup.Name = Properties.Resources.Control;

            GroupName.Name = Properties.Resources.Name;
            LTag = new LanguageTag(Properties.Resources.GroupNameDesc, UICulture);
            GroupName.LocalizedDescriptions.Add(LTag);
            b = new System.Windows.Data.Binding("ParentGroup.Name");
            b.Mode = System.Windows.Data.BindingMode.TwoWay;
            b.Source = this;
            b.UpdateSourceTrigger = UpdateSourceTrigger.PropertyChanged;
            BindingOperations.SetBinding(GroupName, TextField.ValueProperty, b);

            UseCustomCaption.Name = Properties.Resources.UseCustomCaptionName;
            LTag = new LanguageTag(Properties.Resources.GroupUseCustomCaptionDesc, UICulture);
            UseCustomCaption.LocalizedDescriptions.Add(LTag);
            b = new System.Windows.Data.Binding("ParentGroup.UseCustomCaption");
            b.Mode = System.Windows.Data.BindingMode.TwoWay;
            b.Source = this;
            b.UpdateSourceTrigger = UpdateSourceTrigger.PropertyChanged;
            BindingOperations.SetBinding(UseCustomCaption, GenericField<bool>.ValueProperty, b);

            LocalizedCaptions.Name = Properties.Resources.LocalizedCaptionsName;
            LTag = new LanguageTag(Properties.Resources.LocalizedCaptionsDesc, UICulture);
            LocalizedCaptions.LocalizedDescriptions.Add(LTag);
            b = new System.Windows.Data.Binding("ParentGroup.LocalizedCaptions");
            b.Mode = System.Windows.Data.BindingMode.TwoWay;
            b.Source = this;
            b.UpdateSourceTrigger = UpdateSourceTrigger.PropertyChanged;
            BindingOperations.SetBinding(LocalizedCaptions, ObjectField.ValueProperty, b);

            Icon.Name = Properties.Resources.IconName;
            LTag = new LanguageTag(Properties.Resources.IconDesc, UICulture);
            Icon.LocalizedDescriptions.Add(LTag);
            IconControl.CanOnlyDelete = true;
            b = new System.Windows.Data.Binding("ParentGroup.IconFilename");
            b.Mode = System.Windows.Data.BindingMode.TwoWay;
            b.Source = this;
            b.UpdateSourceTrigger = UpdateSourceTrigger.PropertyChanged;
            BindingOperations.SetBinding(Icon, TextField.ValueProperty, b);

            Visible.Name = Properties.Resources.VisibleName;
            LTag = new LanguageTag(Properties.Resources.VisibleDesc, UICulture);
            Visible.LocalizedDescriptions.Add(LTag);
            b = new System.Windows.Data.Binding("ParentGroup.Visible");
            b.Mode = System.Windows.Data.BindingMode.TwoWay;
            b.Source = this;
            b.UpdateSourceTrigger = UpdateSourceTrigger.PropertyChanged;
            BindingOperations.SetBinding(Visible, GenericField<bool>.ValueProperty, b);

            Enabled.Name = Properties.Resources.EnabledName;
            LTag = new LanguageTag(Properties.Resources.EnabledDesc, UICulture);
            Enabled.LocalizedDescriptions.Add(LTag);
            b = new System.Windows.Data.Binding("ParentGroup.Enabled");
            b.Mode = System.Windows.Data.BindingMode.TwoWay;
            b.Source = this;
            b.UpdateSourceTrigger = UpdateSourceTrigger.PropertyChanged;
            BindingOperations.SetBinding(Enabled, GenericField<bool>.ValueProperty, b);

            AddFieldHandlers();

            gridProperties.Children.Add(GroupPropertiesPage.ControlFrame);
        }
        /// <summary>
        /// The previous EnableRaisingEvents value is restored rather than set to true, so a watcher
        /// that was already off stays off. Icon.Value changes only when the dialog returns true,
        /// and through the two-way binding that writes ParentGroup.IconFilename; a cancel leaves
        /// both untouched.
        /// </summary>
        void IconControl_ButtonClicked()
        {
            //This is added because the file watcher seems to block and/or just
            //take forever to dispose. This stops the file watcher the moment
            //the dialog opens.
            bool WatcherEnabled = FileWatcherManager.Me.EnableRaisingEvents;
            FileWatcherManager.Me.EnableRaisingEvents = false;

            ConfiguratorResourcesWindow dlg = new ConfiguratorResourcesWindow(ParentGroup.ParentConfigurator, true);
            dlg.ResourceName = (String)Icon.Value;
            if( dlg.ShowDialog() == true)
            {
                Icon.Value = dlg.ResourceName;
            }

            FileWatcherManager.Me.EnableRaisingEvents = WatcherEnabled;
        }
        /// <summary>
        /// Adds one empty LanguageTag to the collection the caption field is bound to; with no
        /// group the request is ignored.
        /// </summary>
        void LocalizedCaptionsControl_AddRowRequested()
        {
            if (ParentGroup != null)
                ParentGroup.LocalizedCaptions.Add(new LanguageTag());
        }
        /// <summary>
        /// Must stay paired with RemoveFieldHandlers, because adding twice without removing would
        /// subscribe each handler twice.
        /// </summary>
        private void AddFieldHandlers()
        {
            UseCustomCaption.ValueChanged += UseCustomCaption_ValueChanged;
            GroupName.ValueChanged += FieldName_ValueChanged;
        }
        private void RemoveFieldHandlers()
        {
            UseCustomCaption.ValueChanged -= UseCustomCaption_ValueChanged;
            GroupName.ValueChanged -= FieldName_ValueChanged;
        }
        /// <summary>
        /// Passes the current value as both old and new; the handlers ignore their arguments and
        /// read the fields directly.
        /// </summary>
        private void CallAllFieldHandlers()
        {
            UseCustomCaption_ValueChanged(UseCustomCaption.Value, UseCustomCaption.Value);
            FieldName_ValueChanged(GroupName.Value, GroupName.Value);
        }
        /// <summary>
        /// Unticking the box hides LocalizedCaptions. Value is unboxed to Boolean, so it must hold
        /// a bool when this runs.
        /// </summary>
        private void UseCustomCaption_ValueChanged(object OldValue, object NewValue)
        {
            LocalizedCaptions.Visible = (Boolean)UseCustomCaption.Value;
        }
        /// <summary>
        /// Copies ParentGroup.Name back into the field after every change, so the field shows the
        /// Name the group holds once the binding has written the edit.
        /// </summary>
        private void FieldName_ValueChanged(object OldValue, object NewValue)
        {
            if (ParentGroup != null)
                GroupName.Value = ParentGroup.Name;
        }
    }
}
