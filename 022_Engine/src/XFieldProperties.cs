/*
 * Edits one input field of a configurator through a private ConfiguratorPage that this panel
 * builds and fills with its own fields and controls. Each field is two-way bound to a property
 * path under ParentField, so editing the generated controls writes straight to the edited field.
 * When ParentField is set, the panel moves its event handlers from the old field to the new one
 * and refreshes the enabled control types, what is visible, the live sample and, when the field's
 * database is ready, the database-derived options. The field's PropertyChanged events are routed
 * by property name to handlers and are always followed by UpdateUI. The database handlers share
 * the dbUpdateInProgress flag, so writes back into the field, such as SQLQuery,
 * DataSourceValuePath or EasySQLTableName, do not start the same refresh again while one is
 * running.
 */
using System;
using System.Windows;
using System.Windows.Data;
using System.Data;
using System.Collections.Generic;
using System.ComponentModel;

namespace Engine
{
    /// <summary>
    /// Panel that shows the property page for the IGenericInputField held in ParentField; it is its
    /// own DataContext and the Source of every binding it creates.
    /// </summary>
    public class XFieldProperties : XProperties
    {
        #region VARIABLES

        /// <summary>
        /// The live-sample control: a clone of ParentField.FieldControl attached to ParentField and
        /// shown in RealViewGroup. RefreshRealViewControl replaces it, and it stays null while the
        /// field has no control.
        /// </summary>
        public IGenericFieldControl RealViewFieldControl;

        // Configurator Page-Related
        ConfiguratorPage 
	        FieldPropertiesPage;

        /// <summary>
        /// The XPage built over FieldPropertiesPage in InitializePropertyFields; the page itself is
        /// shown by adding its ControlFrame to gridProperties.
        /// </summary>
        XPage 
	        FieldPropertiesPageControl;

        //prevents repetitive events ocurring while editing the db fields
        public bool dbUpdateInProgress;

        // Configurator Group-Related
        ConfiguratorGroup 
	        GeneralGroup,
	        ControlGroup,
	        DataSourceGroup,
	        RealViewGroup;

        // Field-Related
        TextField FieldName;
        /// <summary>
        /// Each field below is created in InitializePropertyFields inside one of the four groups
        /// and bound to a property of ParentField. Its X control is built over it and renders its
        /// value.
        /// </summary>
        BooleanField UseCustomCaption;
        /// <summary>
        /// Shown only while ParentField.UseCustomCaption is true (see UpdateUI).
        /// </summary>
        ObjectField LocalizedCaptions;
        ObjectField LocalizedDescriptions;
        TextField Icon;
        TextField ViewerFile;
        /// <summary>
        /// Holds the field type as a string; FieldTypeToStringConverter maps it to and from
        /// ParentField.FieldType, and its combo items come from the same converter.
        /// </summary>
        TextField FieldType;
        /// <summary>
        /// Holds a control template name. Its items are a "none" entry plus the keys of
        /// Configurator.FieldControlTemplates, and FieldControlNameToControlConverter maps the name
        /// to the control object on ParentField.
        /// </summary>
        TextField FieldControl;
        /// <summary>
        /// Minimum and Maximum are shown only for double and integer fields, and both take their
        /// displayed precision from ParentField.Precision.
        /// </summary>
        DoubleField Minimum;
        DoubleField Maximum;
        /// <summary>
        /// Limited to 0..255 in InitializePropertyFields and shown only for double fields.
        /// </summary>
        IntegerField Precision;
        /// <summary>
        /// Shown only when the field's control is an XComboBox or an XCardBox; its rows can be
        /// added, sorted, or given an image through ValueListControl events.
        /// </summary>
        ObjectField ValueList;
        IntegerField ValueListImageHeight;
        BooleanField Visible;
        BooleanField Enabled;

        // Database Related
        TextField DataSource; //this is a string corresponding to the Name of a
        //ConfiguratorDBInfo object within the parent ConfiguratorProject
        TextField SQLMode;//options are 'easy' or 'advanced'
        /// <summary>
        /// In easy SQL mode UpdateSQLWhenEasy overwrites this query, so typed text only survives in
        /// custom mode.
        /// </summary>
        TextField CustomSQLQuery;//sql query string
        /// <summary>
        /// Its combo items are rebuilt by RefreshEasySQLTableNames from the tables of the selected
        /// data source.
        /// </summary>
        TextField EasySQLTableName;//name of the table to use
        /// <summary>
        /// A list of ReferencedField rows; the column names offered for each row are loaded from
        /// the selected table by UpdateReferencedFieldsColumnNames.
        /// </summary>
        ObjectField EasySQLReferencedFields;
        TextField DataSourceValuePath;//The column we use for our ValueList
        /// <summary>
        /// When true, the generated easy query selects every column ("*") instead of the distinct
        /// values of the value path column.
        /// </summary>
        BooleanField EasySQLShowAllColumns;
        /// <summary>
        /// Has no binding; it exists only to host DBTestButtonControl, whose click runs the current
        /// SQLQuery.
        /// </summary>
        ObjectField DBTestButton;

        // Field Controls
        XTextBox FieldNameControl;
        /// <summary>
        /// Each control is constructed over its matching field in InitializePropertyFields, so none
        /// of them exists before that method runs.
        /// </summary>
        XCheckBox UseCustomCaptionControl;
        XLocalizeStringBox LocalizedCaptionsControl;
        XLocalizeStringBox LocalizedDescriptionsControl;
        /// <summary>
        /// IconControl, ViewerFileControl and DataSourceControl have CanOnlyDelete set. Their
        /// button opens a picker window whose result is written to the field.
        /// </summary>
        XTextBoxButton IconControl;
        XTextBoxButton ViewerFileControl;
        XComboBox FieldTypeControl;
        XComboBox FieldControlControl;
        XTextBox MinimumControl;
        XTextBox MaximumControl;
        XTextBox PrecisionControl;
        /// <summary>
        /// Raises the image-pick, add-row and A-Z / Z-A sort events that are wired up in the
        /// constructor.
        /// </summary>
        XValueListBox ValueListControl;
        XTextBox ValueListImageHeightControl;
        XCheckBox VisibleControl;
        XCheckBox EnabledControl;

        //Database Field Controls
        XTextBoxButton DataSourceControl;
        XComboBox SQLModeControl;
        XMultilineTextBox CustomSQLQueryControl;
        XComboBox EasySQLTableNameControl;
        /// <summary>
        /// Its Columns list is cleared and refilled from the selected table's columns, and its rule
        /// button opens a rule builder for one ReferencedField.
        /// </summary>
        XReferencedFieldsBox EasySQLReferencedFieldsControl;
        XComboBox DataSourceValuePathControl;
        XCheckBox EasySQLShowAllColumnsControl;
        /// <summary>
        /// Clicking runs ParentField.SQLQuery against the field's data source and shows the result
        /// table.
        /// </summary>
        XFieldButton DBTestButtonControl;

        #endregion

        #region PROPERTIES

        /// <summary>
        /// Dependency property for the edited field; every change, including to or from null, goes
        /// through ParentFieldPropertyChanged.
        /// </summary>
        public static readonly DependencyProperty ParentFieldProperty =
            DependencyProperty.Register("ParentField", typeof(IGenericInputField), typeof(XFieldProperties),
            new FrameworkPropertyMetadata(new PropertyChangedCallback(ParentFieldPropertyChanged)));
        /// <summary>
        /// WPF bindings and styles call SetValue directly and skip this wrapper, so all reaction to
        /// a new field belongs in ParentFieldPropertyChanged, not in the setter.
        /// </summary>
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

        #endregion

        #region THE CAPTAIN

        /// <summary>
        /// Moves event subscriptions from the old field to the new one, then brings every dependent
        /// part of the panel up to date. Bindings refresh first, then control-type enabling,
        /// visibility and the live sample, and the database options last.
        /// </summary>
        private static void ParentFieldPropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {
            // The property is registered on XFieldProperties, so the sender is always this panel
            // type.
            XFieldProperties fieldProperties = (XFieldProperties)obj;

            IGenericInputField oldParentField = (IGenericInputField)e.OldValue;
            // Detaching from the old field stops its PropertyChanged, ValueChanged and
            // OnReplaceField events from still driving this panel after it edits another field.
            if (oldParentField != null)
            {
                oldParentField.PropertyChanged -= new PropertyChangedEventHandler(fieldProperties.ParentField_PropertyChanged);
                oldParentField.ValueChanged -= new Engine.ValueChangedEventHandler(fieldProperties.ParentField_ValueChanged);
                oldParentField.OnReplaceField -= new OnReplaceFieldEventHandler(fieldProperties.ParentField_OnReplaceField);
            }
            //update our used control fields
            fieldProperties.NotifyPropertyChanged("ParentField");

            // The same three handlers are attached to the new field, so its property changes reach
            // ParentField_PropertyChanged from now on.
            IGenericInputField newParentField = (IGenericInputField)e.NewValue;
            if (newParentField != null)
            {
                newParentField.PropertyChanged += new PropertyChangedEventHandler(fieldProperties.ParentField_PropertyChanged);
                newParentField.ValueChanged += new Engine.ValueChangedEventHandler(fieldProperties.ParentField_ValueChanged);
                newParentField.OnReplaceField += new OnReplaceFieldEventHandler(fieldProperties.ParentField_OnReplaceField);
            }

            // Enables only those control-template items whose template accepts the new field's
            // type.
            fieldProperties.FieldTypeChanged();

            // Visibility depends on the new field's type, control and SQL settings; the live
            // sample is then rebuilt around the new field.
            fieldProperties.UpdateUI();
            fieldProperties.RefreshRealViewControl();

            // The rule builder now works on the new field; a null ParentField passes null through
            // the cast.
            fieldProperties.ruleBuilder.ParentObject = (IHierarchicalObject)e.NewValue;

            // Database lookups run only for a field whose database is ready and when no refresh is
            // running. The flag is held through UpdateAllDatabaseFields so that the
            // PropertyChanged events raised by its own writes return early in the DB handlers.
            if ((newParentField != null) && (newParentField.IsDBReady) && (fieldProperties.dbUpdateInProgress == false))
            {
                fieldProperties.dbUpdateInProgress = true;
                fieldProperties.UpdateAllDatabaseFields();
                fieldProperties.dbUpdateInProgress = false;
            }
        }

        /// <summary>
        /// Subscribed and unsubscribed together with the other field handlers; its body takes no
        /// action on value changes.
        /// </summary>
        private void ParentField_ValueChanged(object oldValue, object newValue)
        {
        }

        #endregion

        #region XFieldOptions

        /// <summary>
        /// The order matters: styles are merged before InitializeComponent so the XAML can use
        /// them, InitializePropertyFields needs gridProperties from InitializeComponent, and the
        /// control events can only be wired after InitializePropertyFields has created the
        /// controls.
        /// </summary>
        public XFieldProperties()
        {
            //property control syncronization flag
            dbUpdateInProgress = false;

            // Add the shared dictionary, which contains all widget styles
            this.Resources.MergedDictionaries.Add(SharedResourceDictionaryManager._me.SharedDictionary);

            // All bindings built in code name this panel as their Source, and the XAML resolves
            // against it as DataContext.
            this.DataContext = this;

            // Creates the XAML-declared parts, including gridProperties and ruleBuilder, used by
            // the lines below.
            InitializeComponent();

            // A different configurator brings different field control templates, so the control
            // combo list is rebuilt on this event.
            ConfiguratorChanged += new EventHandler(XFieldProperties_ConfiguratorChanged);

            // Builds the page, groups, fields, controls and bindings; the controls handled below
            // exist only after this call.
            InitializePropertyFields();

            //Event connections
            IconControl.ButtonClicked += new XTextBoxButton.ButtonClickedEventHandler(IconControl_ButtonClicked);
            // Each click or request event is handled by one of the FieldControlCallbacks methods
            // below.
            ViewerFileControl.ButtonClicked += new XTextBoxButton.ButtonClickedEventHandler(ViewerFileControl_ButtonClicked);
            ValueListControl.ImageButtonClicked += new XValueListBox.ImageButtonClickedEventHandler(ValueListControl_ImageButtonClicked);
            DataSourceControl.ButtonClicked += new XTextBoxButton.ButtonClickedEventHandler(DataSourceControl_ButtonClicked);
            DBTestButtonControl.ButtonClicked += new XFieldButton.ButtonClickedEventHandler(DBTestButtonControl_ButtonClicked);
            EasySQLReferencedFieldsControl.RuleButtonClicked += new XReferencedFieldsBox.RuleButtonClickedEventHandler(EasySQLReferencedFieldsControl_RuleButtonClicked);
            EasySQLReferencedFieldsControl.AddRowRequested += new XReferencedFieldsBox.AddRowRequestedEventHandler(EasySQLReferencedFieldsControl_AddRowRequested);
            LocalizedCaptionsControl.AddRowRequested += new XLocalizeStringBox.AddRowRequestedEventHandler(LocalizedCaptionsControl_AddRowRequested);
            LocalizedDescriptionsControl.AddRowRequested += new XLocalizeStringBox.AddRowRequestedEventHandler(LocalizedDescriptionsControl_AddRowRequested);
            ValueListControl.AddRowRequested += new XValueListBox.AddRowRequestedEventHandler(ValueListControl_AddRowRequested);
            ValueListControl.SortAtoZRequested += new EventHandler(ValueListControl_SortAtoZRequested);
            ValueListControl.SortZtoARequested += new EventHandler(ValueListControl_SortZtoARequested);
            // The embedded rule builder is shown without its output-fields, add-component and
            // nested-configurator menus.
            ruleBuilder.OutputFieldsMenuVisibility = Visibility.Collapsed;
            ruleBuilder.AddComponentMenuVisibility = Visibility.Collapsed;
            ruleBuilder.AddNestedConfiguratorComponentMenuVisibility = Visibility.Collapsed;
        }

        #endregion

        #region InitializeFieldOptions

        /// <summary>
        /// Creates the page and its four groups, one field per edited property with its control,
        /// and the binding from each field to its ParentField property path. At the end it adds the
        /// page's frame to the panel's grid. Each field is created with its group as parent and
        /// each control with its field, in the same order the pairs are declared.
        /// </summary>
        private void InitializePropertyFields()
        {
            //Create our Configurator Page
            FieldPropertiesPage = new ConfiguratorPage(null);
            // The XPage is built over the page created just above, so the page must exist first.
            FieldPropertiesPageControl = new XPage(FieldPropertiesPage);

            //Create our Configurator Groups
            GeneralGroup = new ConfiguratorGroup(FieldPropertiesPage);
            // Groups are created in the order General, Control, DataSource, RealView, all under
            // the same page.
            ControlGroup = new ConfiguratorGroup(FieldPropertiesPage);
            DataSourceGroup = new ConfiguratorGroup(FieldPropertiesPage);
            RealViewGroup = new ConfiguratorGroup(FieldPropertiesPage);

            //Create our Configurator Fields and their GUI controls
            FieldName = new TextField(GeneralGroup);
            // Pattern for every pair below: create the field in its group, then build its control
            // over that field.
            FieldNameControl = new XTextBox(FieldName);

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

            FieldType = new TextField(ControlGroup);
            FieldTypeControl = new XComboBox(FieldType);

            FieldControl = new TextField(ControlGroup);
            FieldControlControl = new XComboBox(FieldControl);

            Minimum = new DoubleField(ControlGroup);
            MinimumControl = new XTextBox(Minimum);

            Maximum = new DoubleField(ControlGroup);
            MaximumControl = new XTextBox(Maximum);

            Precision = new IntegerField(ControlGroup);
            PrecisionControl = new XTextBox(Precision);

            ValueList = new ObjectField(ControlGroup);
            ValueListControl = new XValueListBox(ValueList);

            ValueListImageHeight = new IntegerField(ControlGroup);
            ValueListImageHeightControl = new XTextBox(ValueListImageHeight);

            Visible = new BooleanField(ControlGroup);
            VisibleControl = new XCheckBox(Visible);

            Enabled = new BooleanField(ControlGroup);
            EnabledControl = new XCheckBox(Enabled);

            DataSource = new TextField(DataSourceGroup);
            DataSourceControl = new XTextBoxButton(DataSource);

            SQLMode = new TextField(DataSourceGroup);
            SQLModeControl = new XComboBox(SQLMode);

            CustomSQLQuery = new TextField(DataSourceGroup);
            CustomSQLQueryControl = new XMultilineTextBox(CustomSQLQuery);

            EasySQLTableName = new TextField(DataSourceGroup);
            EasySQLTableNameControl = new XComboBox(EasySQLTableName);

            EasySQLReferencedFields = new ObjectField(DataSourceGroup);
            EasySQLReferencedFieldsControl = new XReferencedFieldsBox(EasySQLReferencedFields);

            DataSourceValuePath = new TextField(DataSourceGroup);
            DataSourceValuePathControl = new XComboBox(DataSourceValuePath);

            EasySQLShowAllColumns = new BooleanField(DataSourceGroup);
            EasySQLShowAllColumnsControl = new XCheckBox(EasySQLShowAllColumns);

            DBTestButton = new ObjectField(DataSourceGroup);
            DBTestButtonControl = new XFieldButton(DBTestButton);

            // Only receives combo items as they are constructed. Those items are later found
            // through the field's ValueList, so constructing an item with a field is what places
            // it in that field's list.
            XComboBoxItem theXCBItem;

            // Language code used for every description tag below, such as "eng" for an English UI
            // culture: the three-letter ISO name of the current UI culture, lower-cased.
            string defaultLanguage = System.Threading.Thread.CurrentThread.CurrentUICulture.ThreeLetterISOLanguageName.ToLower();

            //ParentConfigurator Page Setup
            FieldPropertiesPage.Name = Engine.Properties.Resources.FieldPropertiesName;
            // Each page, group and field gets one LanguageTag built from a resource string and
            // defaultLanguage.
            LanguageTag PartPropertiesDescLanguageTag = new LanguageTag(Engine.Properties.Resources.FieldPropertiesDesc, defaultLanguage);
            FieldPropertiesPage.LocalizedDescriptions.Add(PartPropertiesDescLanguageTag);

            //define these here to avoid duplication
            Binding TheBinding;
            // One OneWay binding shared by every field that may only be edited when
            // ParentField.UserDefined is true. It is bound to each field's EnabledProperty, so it
            // must not be changed after its first SetBinding.
            Binding TheWritableBinding = new Binding("ParentField.UserDefined");
            TheWritableBinding.Mode = BindingMode.OneWay;
            TheWritableBinding.Source = this;
            TheWritableBinding.UpdateSourceTrigger = UpdateSourceTrigger.PropertyChanged;

            //ParentConfigurator Group Setup
            GeneralGroup.Name = Engine.Properties.Resources.General;
            ControlGroup.Name = Engine.Properties.Resources.Control;
            DataSourceGroup.Name = Engine.Properties.Resources.DataSource;
            RealViewGroup.Name = Engine.Properties.Resources.LiveSample;

            //ParentField-specific Setup
            FieldName.Name = Engine.Properties.Resources.Name;
            // Fields are named and described the same way throughout: a resource name plus one
            // description tag in defaultLanguage.
            LanguageTag NameDescLanguageTag = new LanguageTag(Engine.Properties.Resources.FieldNameDesc, defaultLanguage);
            FieldName.LocalizedDescriptions.Add(NameDescLanguageTag);
            // A new Binding per field because each has its own path. TwoWay with the
            // PropertyChanged trigger writes every edit to ParentField at once instead of waiting
            // for focus loss.
            TheBinding = new Binding("ParentField.Name");
            TheBinding.Mode = BindingMode.TwoWay;
            TheBinding.Source = this;
            TheBinding.UpdateSourceTrigger = UpdateSourceTrigger.PropertyChanged;
            // FieldName's value follows ParentField.Name, and the next binding lets it be edited
            // only for user-defined fields.
            BindingOperations.SetBinding(FieldName, TextField.ValueProperty, TheBinding);
            //writability
            BindingOperations.SetBinding(FieldName, TextField.EnabledProperty, TheWritableBinding);

            // No writability binding is set for UseCustomCaption, so it can be edited whatever
            // UserDefined is.
            UseCustomCaption.Name = Engine.Properties.Resources.UseCustomCaptionName;
            LanguageTag UseCustomCaptionDescLanguageTag = new LanguageTag(Engine.Properties.Resources.FieldUseCustomCaptionDesc, defaultLanguage);
            UseCustomCaption.LocalizedDescriptions.Add(UseCustomCaptionDescLanguageTag);
            TheBinding = new Binding("ParentField.UseCustomCaption");
            TheBinding.Mode = BindingMode.TwoWay;
            TheBinding.Source = this;
            TheBinding.UpdateSourceTrigger = UpdateSourceTrigger.PropertyChanged;
            BindingOperations.SetBinding(UseCustomCaption, BooleanField.ValueProperty, TheBinding);

            LocalizedCaptions.Name = Engine.Properties.Resources.LocalizedCaptionsName;
            LanguageTag LocalizedCaptionsDescLanguageTag = new LanguageTag(Engine.Properties.Resources.LocalizedCaptionsDesc, defaultLanguage);
            LocalizedCaptions.LocalizedDescriptions.Add(LocalizedCaptionsDescLanguageTag);
            // Binds the caption collection object itself; rows are added through
            // LocalizedCaptionsControl_AddRowRequested.
            TheBinding = new Binding("ParentField.LocalizedCaptions");
            TheBinding.Mode = BindingMode.TwoWay;
            TheBinding.Source = this;
            TheBinding.UpdateSourceTrigger = UpdateSourceTrigger.PropertyChanged;
            BindingOperations.SetBinding(LocalizedCaptions, ObjectField.ValueProperty, TheBinding);

            LocalizedDescriptions.Name = Engine.Properties.Resources.LocalizedDescriptionsName;
            LanguageTag LocalizedDescriptionsDescLanguageTag = new LanguageTag(Engine.Properties.Resources.LocalizedDescriptionsDesc, defaultLanguage);
            LocalizedDescriptions.LocalizedDescriptions.Add(LocalizedDescriptionsDescLanguageTag);
            TheBinding = new Binding("ParentField.LocalizedDescriptions");
            TheBinding.Mode = BindingMode.TwoWay;
            TheBinding.Source = this;
            TheBinding.UpdateSourceTrigger = UpdateSourceTrigger.PropertyChanged;
            BindingOperations.SetBinding(LocalizedDescriptions, ObjectField.ValueProperty, TheBinding);

            FieldType.Name = Engine.Properties.Resources.FieldTypeName;
            LanguageTag FieldTypeDescLanguageTag = new LanguageTag(Engine.Properties.Resources.FieldTypeDesc, defaultLanguage);
            FieldType.LocalizedDescriptions.Add(FieldTypeDescLanguageTag);
            // One combo item per type string the converter knows, so the list and the binding
            // converter use the same strings.
            foreach (string theString in FieldTypeToStringConverter.GetInputFieldTypeStrings())
                theXCBItem = new XComboBoxItem(FieldType, theString);
            TheBinding = new Binding("ParentField.FieldType");
            TheBinding.Mode = BindingMode.TwoWay;
            TheBinding.Source = this;
            // The field holds a string and ParentField.FieldType an enum; the converter maps them
            // both ways.
            TheBinding.Converter = new FieldTypeToStringConverter();
            TheBinding.UpdateSourceTrigger = UpdateSourceTrigger.PropertyChanged;
            BindingOperations.SetBinding(FieldType, TextField.ValueProperty, TheBinding);
            //writability
            BindingOperations.SetBinding(FieldType, TextField.EnabledProperty, TheWritableBinding);

            // Minimum gets two bindings: its value from ParentField.Min and its displayed
            // precision from ParentField.Precision.
            Minimum.Name = Engine.Properties.Resources.MinimumName;
            LanguageTag MinimumNameDescLanguageTag = new LanguageTag(Engine.Properties.Resources.MinimumDesc, defaultLanguage);
            Minimum.LocalizedDescriptions.Add(MinimumNameDescLanguageTag);
            TheBinding = new Binding("ParentField.Min");
            TheBinding.Mode = BindingMode.TwoWay;
            TheBinding.Source = this;
            TheBinding.UpdateSourceTrigger = UpdateSourceTrigger.PropertyChanged;
            BindingOperations.SetBinding(Minimum, DoubleField.ValueProperty, TheBinding);
            // Binds the field's precision, so changing Precision on the page also changes how
            // Minimum is shown.
            TheBinding = new Binding("ParentField.Precision");
            TheBinding.Mode = BindingMode.TwoWay;
            TheBinding.Source = this;
            TheBinding.UpdateSourceTrigger = UpdateSourceTrigger.PropertyChanged;
            BindingOperations.SetBinding(Minimum, DoubleField.PrecisionProperty, TheBinding);

            Maximum.Name = Engine.Properties.Resources.MaximumName;
            LanguageTag MaximumDescLanguageTag = new LanguageTag(Engine.Properties.Resources.MaximumDesc, defaultLanguage);
            Maximum.LocalizedDescriptions.Add(MaximumDescLanguageTag);
            TheBinding = new Binding("ParentField.Max");
            TheBinding.Mode = BindingMode.TwoWay;
            TheBinding.Source = this;
            TheBinding.UpdateSourceTrigger = UpdateSourceTrigger.PropertyChanged;
            BindingOperations.SetBinding(Maximum, DoubleField.ValueProperty, TheBinding);
            // Maximum shares the same precision source as Minimum.
            TheBinding = new Binding("ParentField.Precision");
            TheBinding.Mode = BindingMode.TwoWay;
            TheBinding.Source = this;
            TheBinding.UpdateSourceTrigger = UpdateSourceTrigger.PropertyChanged;
            BindingOperations.SetBinding(Maximum, DoubleField.PrecisionProperty, TheBinding);

            Precision.Name = Engine.Properties.Resources.PrecisionName;
            // The Precision editor accepts only 0 to 255.
            Precision.Min = 0;
            Precision.Max = 255;
            LanguageTag PrecisionDescLanguageTag = new LanguageTag(Engine.Properties.Resources.PrecisionDesc, defaultLanguage);
            Precision.LocalizedDescriptions.Add(PrecisionDescLanguageTag);
            TheBinding = new Binding("ParentField.Precision");
            TheBinding.Mode = BindingMode.TwoWay;
            TheBinding.Source = this;
            TheBinding.UpdateSourceTrigger = UpdateSourceTrigger.PropertyChanged;
            BindingOperations.SetBinding(Precision, IntegerField.ValueProperty, TheBinding);


            // The value list can only be edited for user-defined fields (writability binding
            // below).
            ValueList.Name = Engine.Properties.Resources.ValueListName;
            LanguageTag ValueListDescLanguageTag = new LanguageTag(Engine.Properties.Resources.ValueListDesc, defaultLanguage);
            ValueList.LocalizedDescriptions.Add(ValueListDescLanguageTag);
            TheBinding = new Binding("ParentField.ValueList");
            TheBinding.Mode = BindingMode.TwoWay;
            TheBinding.Source = this;
            TheBinding.UpdateSourceTrigger = UpdateSourceTrigger.PropertyChanged;
            BindingOperations.SetBinding(ValueList, ObjectField.ValueProperty, TheBinding);
            //writability
            BindingOperations.SetBinding(ValueList, ObjectField.EnabledProperty, TheWritableBinding);


            // Image height for value list entries; shown under the same rule as the value list.
            ValueListImageHeight.Name = Engine.Properties.Resources.ValueListImageHeightName;
            LanguageTag ValueListImageHeightNameDescLanguageTag = new LanguageTag(Engine.Properties.Resources.ValueListImageHeightDesc, defaultLanguage);
            ValueListImageHeight.LocalizedDescriptions.Add(ValueListImageHeightNameDescLanguageTag);
            TheBinding = new Binding("ParentField.ValueListImageHeight");
            TheBinding.Mode = BindingMode.TwoWay;
            TheBinding.Source = this;
            TheBinding.UpdateSourceTrigger = UpdateSourceTrigger.PropertyChanged;
            BindingOperations.SetBinding(ValueListImageHeight, IntegerField.ValueProperty, TheBinding);
            //writability
            BindingOperations.SetBinding(ValueListImageHeight, IntegerField.EnabledProperty, TheWritableBinding);

            // The combo items for FieldControl are added by UpdateFieldControlOptions, not here.
            FieldControl.Name = Engine.Properties.Resources.FieldControlName;
            LanguageTag FieldControlDescLanguageTag = new LanguageTag(Engine.Properties.Resources.FieldControlDesc, defaultLanguage);
            FieldControl.LocalizedDescriptions.Add(FieldControlDescLanguageTag);
            TheBinding = new Binding("ParentField.FieldControl");
            TheBinding.Mode = BindingMode.TwoWay;
            TheBinding.Source = this;
            // Converts between the template name shown in the combo and the control object held by
            // ParentField.FieldControl.
            TheBinding.Converter = new FieldControlNameToControlConverter();
            TheBinding.UpdateSourceTrigger = UpdateSourceTrigger.PropertyChanged;
            BindingOperations.SetBinding(FieldControl, TextField.ValueProperty, TheBinding);
            //writability
            BindingOperations.SetBinding(FieldControl, TextField.EnabledProperty, TheWritableBinding);

            // Visible and Enabled are shown only once the field has a control (see UpdateUI).
            Visible.Name = Engine.Properties.Resources.VisibleName;
            LanguageTag VisibleDescLanguageTag = new LanguageTag(Engine.Properties.Resources.VisibleDesc, defaultLanguage);
            Visible.LocalizedDescriptions.Add(VisibleDescLanguageTag);
            TheBinding = new Binding("ParentField.Visible");
            TheBinding.Mode = BindingMode.TwoWay;
            TheBinding.Source = this;
            TheBinding.UpdateSourceTrigger = UpdateSourceTrigger.PropertyChanged;
            BindingOperations.SetBinding(Visible, BooleanField.ValueProperty, TheBinding);

            Enabled.Name = Engine.Properties.Resources.EnabledName;
            LanguageTag EnabledDescLanguageTag = new LanguageTag(Engine.Properties.Resources.EnabledDesc, defaultLanguage);
            Enabled.LocalizedDescriptions.Add(EnabledDescLanguageTag);
            TheBinding = new Binding("ParentField.Enabled");
            TheBinding.Mode = BindingMode.TwoWay;
            TheBinding.Source = this;
            TheBinding.UpdateSourceTrigger = UpdateSourceTrigger.PropertyChanged;
            BindingOperations.SetBinding(Enabled, BooleanField.ValueProperty, TheBinding);

            // Icon, ViewerFile and DataSource follow one pattern: a text field whose button opens
            // a picker window and whose value is bound to a name on ParentField.
            Icon.Name = Engine.Properties.Resources.IconName;
            LanguageTag IconNameDescLanguageTag = new LanguageTag(Engine.Properties.Resources.IconDesc, defaultLanguage);
            Icon.LocalizedDescriptions.Add(IconNameDescLanguageTag);
            IconControl.CanOnlyDelete = true;
            // Bound to IconFilename, so the resource name chosen in IconControl_ButtonClicked is
            // written to the field.
            TheBinding = new Binding("ParentField.IconFilename");
            TheBinding.Mode = BindingMode.TwoWay;
            TheBinding.Source = this;
            TheBinding.UpdateSourceTrigger = UpdateSourceTrigger.PropertyChanged;
            BindingOperations.SetBinding(Icon, TextField.ValueProperty, TheBinding);

            ViewerFile.Name = Engine.Properties.Resources.ViewerFileName;
            LanguageTag ViewerFileDescLanguageTag = new LanguageTag(Engine.Properties.Resources.ViewerFileDesc, defaultLanguage);
            ViewerFile.LocalizedDescriptions.Add(ViewerFileDescLanguageTag);
            ViewerFileControl.CanOnlyDelete = true;
            // Bound to ViewerFilename and set from the resource window in
            // ViewerFileControl_ButtonClicked.
            TheBinding = new Binding("ParentField.ViewerFilename");
            TheBinding.Mode = BindingMode.TwoWay;
            TheBinding.Source = this;
            TheBinding.UpdateSourceTrigger = UpdateSourceTrigger.PropertyChanged;
            BindingOperations.SetBinding(ViewerFile, TextField.ValueProperty, TheBinding);

            DataSource.Name = Engine.Properties.Resources.DataSource;
            LanguageTag DataSourceDescLanguageTag = new LanguageTag(Engine.Properties.Resources.DataSourceDesc, defaultLanguage);
            DataSource.LocalizedDescriptions.Add(DataSourceDescLanguageTag);
            DataSourceControl.CanOnlyDelete = true;
            // Bound to DataSourceName. A change reaches DataSourceNameChanged through the field's
            // PropertyChanged event and reloads the database options.
            TheBinding = new Binding("ParentField.DataSourceName");
            TheBinding.Mode = BindingMode.TwoWay;
            TheBinding.Source = this;
            TheBinding.UpdateSourceTrigger = UpdateSourceTrigger.PropertyChanged;
            BindingOperations.SetBinding(DataSource, TextField.ValueProperty, TheBinding);
            //writability
            BindingOperations.SetBinding(DataSource, TextField.EnabledProperty, TheWritableBinding);

            SQLMode.Name = Engine.Properties.Resources.SQLMode;
            LanguageTag SQLModeDescLanguageTag = new LanguageTag(Engine.Properties.Resources.SQLModeDesc, defaultLanguage);
            SQLMode.LocalizedDescriptions.Add(SQLModeDescLanguageTag);
            // The two combo items are the easy mode and the write-my-own-query mode, in that
            // order.
            theXCBItem = new XComboBoxItem(SQLMode, Engine.Properties.Resources.EasySQL);
            theXCBItem = new XComboBoxItem(SQLMode, Engine.Properties.Resources.WriteMyOwnSQLExpression);
            TheBinding = new Binding("ParentField.EasySQL");
            TheBinding.Mode = BindingMode.TwoWay;
            TheBinding.Source = this;
            // Maps the selected mode string to the boolean ParentField.EasySQL and back.
            TheBinding.Converter = new SQLModeStringToBooleanConverter();
            TheBinding.UpdateSourceTrigger = UpdateSourceTrigger.PropertyChanged;
            BindingOperations.SetBinding(SQLMode, TextField.ValueProperty, TheBinding);
            //writability
            BindingOperations.SetBinding(SQLMode, TextField.EnabledProperty, TheWritableBinding);

            CustomSQLQuery.Name = Engine.Properties.Resources.CustomSQLQuery;
            LanguageTag CustomSQLQueryDescLanguageTag = new LanguageTag(Engine.Properties.Resources.CustomSQLQueryDesc, defaultLanguage);
            CustomSQLQuery.LocalizedDescriptions.Add(CustomSQLQueryDescLanguageTag);
            // Bound to ParentField.SQLQuery, which UpdateSQLWhenEasy also writes in easy mode.
            TheBinding = new Binding("ParentField.SQLQuery");
            TheBinding.Mode = BindingMode.TwoWay;
            TheBinding.Source = this;
            TheBinding.UpdateSourceTrigger = UpdateSourceTrigger.PropertyChanged;
            BindingOperations.SetBinding(CustomSQLQuery, TextField.ValueProperty, TheBinding);
            //writability
            BindingOperations.SetBinding(CustomSQLQuery, TextField.EnabledProperty, TheWritableBinding);

            EasySQLTableName.Name = Engine.Properties.Resources.EasySQLTableName;
            LanguageTag EasySQLTableNameLanguageTag = new LanguageTag(Engine.Properties.Resources.EasySQLTableNameDesc, defaultLanguage);
            EasySQLTableName.LocalizedDescriptions.Add(EasySQLTableNameLanguageTag);
            // Bound to EasySQLTableName; a change runs EasySQLTableNameChanged, which rebuilds the
            // SQL, the column names and the value path options.
            TheBinding = new Binding("ParentField.EasySQLTableName");
            TheBinding.Mode = BindingMode.TwoWay;
            TheBinding.Source = this;
            TheBinding.UpdateSourceTrigger = UpdateSourceTrigger.PropertyChanged;
            BindingOperations.SetBinding(EasySQLTableName, TextField.ValueProperty, TheBinding);
            //writability
            BindingOperations.SetBinding(EasySQLTableName, TextField.EnabledProperty, TheWritableBinding);

            EasySQLReferencedFields.Name = Engine.Properties.Resources.EasySQLReferencedFields;
            LanguageTag EasySQLReferencedFieldsLanguageTag = new LanguageTag(Engine.Properties.Resources.EasySQLReferencedFieldsDesc, defaultLanguage);
            EasySQLReferencedFields.LocalizedDescriptions.Add(EasySQLReferencedFieldsLanguageTag);
            // Binds the list of ReferencedField rows; rows are added by
            // EasySQLReferencedFieldsControl_AddRowRequested.
            TheBinding = new Binding("ParentField.EasySQLReferencedFields");
            TheBinding.Mode = BindingMode.TwoWay;
            TheBinding.Source = this;
            TheBinding.UpdateSourceTrigger = UpdateSourceTrigger.PropertyChanged;
            BindingOperations.SetBinding(EasySQLReferencedFields, ObjectField.ValueProperty, TheBinding);
            //writability
            BindingOperations.SetBinding(EasySQLReferencedFields, ObjectField.EnabledProperty, TheWritableBinding);

            DataSourceValuePath.Name = Engine.Properties.Resources.DataSourceValuePath;
            LanguageTag DataSourceValuePathLanguageTag = new LanguageTag(Engine.Properties.Resources.DataSourceValuePathDesc, defaultLanguage);
            DataSourceValuePath.LocalizedDescriptions.Add(DataSourceValuePathLanguageTag);
            // The column whose values fill the field's value list; its options are rebuilt in
            // UpdateDBValuePathOptions.
            TheBinding = new Binding("ParentField.DataSourceValuePath");
            TheBinding.Mode = BindingMode.TwoWay;
            TheBinding.Source = this;
            TheBinding.UpdateSourceTrigger = UpdateSourceTrigger.PropertyChanged;
            BindingOperations.SetBinding(DataSourceValuePath, TextField.ValueProperty, TheBinding);
            //writability
            BindingOperations.SetBinding(DataSourceValuePath, TextField.EnabledProperty, TheWritableBinding);

            EasySQLShowAllColumns.Name = Engine.Properties.Resources.EasySQLShowAllColumns;
            LanguageTag EasySQLShowAllColumnsLanguageTag = new LanguageTag(Engine.Properties.Resources.EasySQLShowAllColumnsDesc, defaultLanguage);
            EasySQLShowAllColumns.LocalizedDescriptions.Add(EasySQLShowAllColumnsLanguageTag);
            // A change runs EasySQLShowAllColumnsChanged, which regenerates the easy query.
            TheBinding = new Binding("ParentField.EasySQLShowAllColumns");
            TheBinding.Mode = BindingMode.TwoWay;
            TheBinding.Source = this;
            TheBinding.UpdateSourceTrigger = UpdateSourceTrigger.PropertyChanged;
            BindingOperations.SetBinding(EasySQLShowAllColumns, BooleanField.ValueProperty, TheBinding);
            //writability
            BindingOperations.SetBinding(EasySQLShowAllColumns, BooleanField.EnabledProperty, TheWritableBinding);

            // The test button only needs a caption; its action is
            // DBTestButtonControl_ButtonClicked.
            DBTestButton.Name = Engine.Properties.Resources.TestSQL;

            // Puts the finished page on screen; gridProperties comes from InitializeComponent,
            // which must run first.
            this.gridProperties.Children.Add(FieldPropertiesPage.ControlFrame);
        }

        /// <summary>
        /// Handles the edited field being swapped for another. Setting ParentField runs
        /// ParentFieldPropertyChanged, which moves every event handler to newField and refreshes
        /// the panel.
        /// </summary>
        private void ParentField_OnReplaceField(IGenericInputField oldField, IGenericInputField newField)
        {
            ParentField = newField;

            //Re-assert our bindings to our new ParentField
            BindingOperations.ClearBinding(FieldType, TextField.ValueProperty);
            Binding TheBinding = new Binding("ParentField.FieldType");
            TheBinding.Mode = BindingMode.TwoWay;
            TheBinding.Source = this;
            TheBinding.Converter = new FieldTypeToStringConverter();
            TheBinding.UpdateSourceTrigger = UpdateSourceTrigger.PropertyChanged;
            BindingOperations.SetBinding(FieldType, TextField.ValueProperty, TheBinding);
        }

        /// <summary>
        /// Raised for a change of Configurator; rebuilds the control choices from the new
        /// configurator's templates.
        /// </summary>
        void XFieldProperties_ConfiguratorChanged(object sender, EventArgs e)
        {
            UpdateFieldControlOptions();
        }

        #endregion

        #region FieldControlCallbacks

        /// <summary>
        /// Opens the resource window on the current icon name and stores the chosen name only if
        /// the dialog returns true; the two-way binding then writes it to ParentField.IconFilename.
        /// </summary>
        private void IconControl_ButtonClicked()
        {
            // The file watcher is switched off for the modal dialog and then returned to its
            // earlier state, not forced on.
            bool previousFileWatcher = FileWatcherManager.Me.EnableRaisingEvents;
            FileWatcherManager.Me.EnableRaisingEvents = false;
            ConfiguratorResourcesWindow theConfiguratorResourcesWindow = new ConfiguratorResourcesWindow(this.ParentField.ParentConfigurator, true);
            theConfiguratorResourcesWindow.ResourceName = Icon.ValueAsType;
            bool? theResult = theConfiguratorResourcesWindow.ShowDialog();
            if (theResult == true)
            {
                Icon.Value = theConfiguratorResourcesWindow.ResourceName;
            }
            FileWatcherManager.Me.EnableRaisingEvents = previousFileWatcher;
        }

        /// <summary>
        /// Same flow as the icon picker, writing ParentField.ViewerFilename through the ViewerFile
        /// binding.
        /// </summary>
        private void ViewerFileControl_ButtonClicked()
        {
            bool previousFileWatcher = FileWatcherManager.Me.EnableRaisingEvents;
            FileWatcherManager.Me.EnableRaisingEvents = false;
            ConfiguratorResourcesWindow theConfiguratorResourcesWindow = new ConfiguratorResourcesWindow(this.ParentField.ParentConfigurator, true);
            theConfiguratorResourcesWindow.ResourceName = ViewerFile.ValueAsType;
            bool? theResult = theConfiguratorResourcesWindow.ShowDialog();
            if (theResult == true)
            {
                ViewerFile.Value = theConfiguratorResourcesWindow.ResourceName;
            }
            FileWatcherManager.Me.EnableRaisingEvents = previousFileWatcher;
        }

        /// <summary>
        /// Picks an image for one value list entry and writes the name straight onto that
        /// XComboBoxItem, not through a page field.
        /// </summary>
        private void ValueListControl_ImageButtonClicked(XComboBoxItem theXCBI)
        {
            bool previousFileWatcher = FileWatcherManager.Me.EnableRaisingEvents;
            FileWatcherManager.Me.EnableRaisingEvents = false;
            ConfiguratorResourcesWindow theConfiguratorResourcesWindow = new ConfiguratorResourcesWindow(this.ParentField.ParentConfigurator, true);
            theConfiguratorResourcesWindow.ResourceName = theXCBI.ImageFilename;
            bool? theResult = theConfiguratorResourcesWindow.ShowDialog();
            if (theResult == true)
            {
                theXCBI.ImageFilename = theConfiguratorResourcesWindow.ResourceName;
            }
            FileWatcherManager.Me.EnableRaisingEvents = previousFileWatcher;
        }

        /// <summary>
        /// Opens the data source window on the current name; a confirmed choice goes through the
        /// DataSource binding into ParentField.DataSourceName.
        /// </summary>
        private void DataSourceControl_ButtonClicked()
        {
            ConfiguratorDataSourcesWindow theConfiguratorDBInfoWindow = new ConfiguratorDataSourcesWindow(this.ParentField.ParentConfigurator, true);
            theConfiguratorDBInfoWindow.DataSourceName = DataSource.ValueAsType;
            bool? theResult = theConfiguratorDBInfoWindow.ShowDialog();
            if (theResult == true)
            {
                DataSource.Value = theConfiguratorDBInfoWindow.DataSourceName;
            }
        }

        /// <summary>
        /// Runs the field's current SQLQuery against its data source and shows the resulting table
        /// in a dialog.
        /// </summary>
        private void DBTestButtonControl_ButtonClicked()
        {
            // Without a field or configurator there is no data source to query.
            if ((ParentField == null) || (ParentField.ParentConfigurator == null))
                return;

            DataTable theDT;

            // Uses the query exactly as stored on the field, whether it was typed in custom mode
            // or generated in easy mode.
            theDT = UtilityFunctions.LoadDataTable(
                ParentField.GetDataSourceInfoObject(),
                ParentField.SQLQuery,
                true);

            DataTableDialog theDTD = new DataTableDialog(theDT);

            // When the dialog holds no table, it is never shown.
            if (theDTD.ParentDataTable == null)
                return;
            theDTD.ShowDialog();
        }

        /// <summary>
        /// Edits the value rule of one referenced field in a rule builder dialog. A row without a
        /// column name only gets an info message.
        /// </summary>
        private void EasySQLReferencedFieldsControl_RuleButtonClicked(ReferencedField RefField)
        {
            //first check that we have a column name.
            if (string.IsNullOrEmpty(RefField.ColumnName))
            {
                CustomMessageBox theMB = new CustomMessageBox(Engine.Properties.Resources.ReferencedFieldNeedsAColumnName, Engine.Properties.Resources.AppName,
                    CustomMessageBox.CustomMessageBoxIconEnum.Info, new string[] { Engine.Properties.Resources.OK }, null);
                theMB.ShowDialog();
                return;
            }

            //Bring up our rule-builder
            XRuleBuilderDialog theRuleBuilder = new XRuleBuilderDialog();
            theRuleBuilder.RuleBuilder.Configurator = this.ParentField.ParentConfigurator;
            theRuleBuilder.RuleBuilder.ParentObject = RefField;
            theRuleBuilder.RuleBuilder.Mode = XRuleBuilder.RuleBuilderModeEnum.Function;

            // The rule text is stored as ReferencedFieldValueCode only when the dialog returns
            // true; on cancel the previous code stays.
            bool? theResult = theRuleBuilder.ShowDialog();
            if (theResult == true)
            {
                RefField.ReferencedFieldValueCode = theRuleBuilder.RuleBuilder.Text;
            }
        }

        /// <summary>
        /// Adds a new ReferencedField owned by the edited field; with no field nothing happens.
        /// </summary>
        private void EasySQLReferencedFieldsControl_AddRowRequested()
        {
            if(ParentField != null)
                ParentField.EasySQLReferencedFields.Add(new ReferencedField(this.ParentField));
        }

        /// <summary>
        /// The caption and description handlers each append an empty LanguageTag for the user to
        /// fill in.
        /// </summary>
        private void LocalizedCaptionsControl_AddRowRequested()
        {
            if (ParentField != null)
                ParentField.LocalizedCaptions.Add(new LanguageTag());
        }

        private void LocalizedDescriptionsControl_AddRowRequested()
        {
            if (ParentField != null)
                ParentField.LocalizedDescriptions.Add(new LanguageTag());
        }

        /// <summary>
        /// The XComboBoxItem is built with the edited field and then discarded, so its constructor
        /// is what adds the new entry to the field's value list.
        /// </summary>
        private void ValueListControl_AddRowRequested()
        {
            if (ParentField != null)
                new XComboBoxItem(this.ParentField);
        }

        /// <summary>
        /// Orders value list entries by the string form of their Item. String.CompareTo compares
        /// under the current culture, so for example "apple" sorts before "Banana"; Reverse swaps
        /// the operands to give Z-A order.
        /// </summary>
        public class XCBICompare : IComparer<XComboBoxItem>
        {
            private bool reverse;
            public bool Reverse { get { return reverse; } set { reverse = value; } }

            public int Compare(XComboBoxItem x, XComboBoxItem y)
            {
                if(Reverse)
                    return y.Item.ToString().CompareTo(x.Item.ToString());
                else
                    return x.Item.ToString().CompareTo(y.Item.ToString());
            }
        }

        /// <summary>
        /// Sorts the edited field's value list Z-A in place; with no field nothing happens.
        /// </summary>
        void ValueListControl_SortZtoARequested(object sender, EventArgs e)
        {
            if (ParentField != null)
            {
                ParentField.ValueList.Sort(new XCBICompare { Reverse = true });
            }
        }

        /// <summary>
        /// Sorts the value list A-Z with the same comparer and Reverse false.
        /// </summary>
        void ValueListControl_SortAtoZRequested(object sender, EventArgs e)
        {
            if (ParentField != null)
            {
                ParentField.ValueList.Sort(new XCBICompare { Reverse = false });
            }
        }

        #endregion

        #region MessageHandling

        /// <summary>
        /// Routes each ParentField property change to its handler by name. Names not listed only
        /// fall through to UpdateUI, which runs after every change, so visibility always matches
        /// the field's current state.
        /// </summary>
        private void ParentField_PropertyChanged(object sender, PropertyChangedEventArgs e)
        {
            switch (e.PropertyName)
            {
                case ("UseCustomCaption"):
                    {
                        UseCustomCaptionChanged();
                        break;
                    }
                case ("FieldType"):
                    {
                        FieldTypeChanged();
                        break;
                    }
                case ("FieldControl"):
                    {
                        FieldControlChanged();
                        break;
                    }
                case ("Name"):
                    {
                        NameChanged();
                        break;
                    }
                case ("DataSourceName"):
                    {
                        DataSourceNameChanged();
                        break;
                    }
                case ("EasySQL"):
                    {
                        EasySQLChanged();
                        break;
                    }
                // A SQLQuery change only needs UpdateUI, which runs after the switch;
                // CustomSQLQueryChanged takes no action itself.
                case ("SQLQuery"):
                    {
                        CustomSQLQueryChanged();
                        break;
                    }
                case ("EasySQLTableName"):
                    {
                        EasySQLTableNameChanged();
                        break;
                    }
                case ("EasySQLReferencedFields"):
                    {
                        EasySQLReferencedFieldsChanged();
                        break;
                    }
                case ("EasySQLShowAllColumns"):
                    {
                        EasySQLShowAllColumnsChanged();
                        break;
                    }
                case ("DataSourceValuePath"):
                    {
                        DataSourceValuePathChanged();
                        break;
                    }
                default:
                    {
                        break;
                    }
            }
            // Runs for every property name, including those not listed above.
            this.UpdateUI();
        }

        private void UseCustomCaptionChanged()
        {

        }

        /// <summary>
        /// Rebuilds the FieldControl combo list: a "none" entry first, then one entry per key of
        /// Configurator.FieldControlTemplates. For example, templates "Slider" and "Spinner" give
        /// None, Slider, Spinner.
        /// </summary>
        private void UpdateFieldControlOptions()
        {
            //keep our current fieldcontrol HGUID
            object FieldControlHGUID = FieldControl.Value;

            //repopulate the fieldcontrol combobox
            FieldControl.ValueList.Clear();
            // With no configurator the list stays empty and the saved value is not put back.
            if (Configurator != null)
            {
                XComboBoxItem theXCBItem = new XComboBoxItem(FieldControl, Engine.Properties.Resources.FieldControlNone);
                foreach (KeyValuePair<string, IGenericFieldControl> theEntry in Configurator.FieldControlTemplates)
                    theXCBItem = new XComboBoxItem(FieldControl, theEntry.Key);

                FieldControl.Value = FieldControlHGUID;
            }
        }

        /// <summary>
        /// For each control template, enables its combo item only if the template's AllowType
        /// accepts ParentField.FieldType. The "none" item matches no template key, so this loop
        /// never changes it.
        /// </summary>
        private void FieldTypeChanged()
        {
            if ((ParentField == null) || (ParentField.ParentConfigurator == null))
                return;

            XComboBoxItem theXCBI;
            foreach (KeyValuePair<string, IGenericFieldControl> theEntry in ParentField.ParentConfigurator.FieldControlTemplates)
            {
                // Items are found by their Item value equal to the template key; a key with no
                // item in the list is skipped.
                theXCBI = FieldControl.ValueList.GetItemWithPropertyValue("Item", theEntry.Key);
                if (theXCBI != null)
                    theXCBI.IsEnabled = theEntry.Value.AllowType(ParentField.FieldType);
            }
        }

        private void FieldControlChanged()
        {
            RefreshRealViewControl();
        }

        /// <summary>
        /// Rebuilds the live sample. The old clone is removed and its bindings dropped, then a new
        /// clone of ParentField.FieldControl is attached to ParentField and placed in
        /// RealViewGroup.
        /// </summary>
        private void RefreshRealViewControl()
        {
            //delete our current fieldcontrol
            if (RealViewFieldControl != null)
            {
                RealViewGroup.GroupControl.Children.Clear();
                // Clearing the old clone's bindings detaches it from the field, so it no longer
                // follows the field after removal.
                BindingOperations.ClearAllBindings(RealViewFieldControl as DependencyObject);
                RealViewFieldControl = null;
            }

            if ((ParentField != null) && (ParentField.FieldControl != null))
            {
                // The field's value is saved before the clone is attached, and put back afterwards
                // if attaching changed it.
                object theParentValue = ParentField.Value;
                RealViewFieldControl = ParentField.FieldControl.Clone();
                RealViewFieldControl.IsWatched = false;
                // The field's IsWatched is turned off only while the clone is attached, and set
                // back to its earlier value afterwards.
                bool previousIsWatched = ParentField.IsWatched;
                ParentField.IsWatched = false;
                RealViewFieldControl.ParentField = ParentField;
                RealViewGroup.GroupControl.Children.Add(RealViewFieldControl as UIElement);
                if (!Object.Equals(ParentField.Value, theParentValue))
                    ParentField.Value = theParentValue;
                ParentField.IsWatched = previousIsWatched;
            }
        }

        /// <summary>
        /// Copies the field's new name into FieldName; with no field nothing happens.
        /// </summary>
        private void NameChanged()
        {
            if (ParentField != null)
            {
                FieldName.Value = ParentField.Name;
            }
        }

        /// <summary>
        /// Sets which fields and groups are shown, from the field's type, control, data source and
        /// SQL mode. For example, an integer field with an XComboBox control shows Minimum,
        /// Maximum, the value list and its image height, and hides Precision.
        /// </summary>
        private void UpdateUI()
        {
            if (ParentField == null)
                return;

            // The caption editor is shown only while the field uses a custom caption.
            LocalizedCaptions.Visible = ParentField.UseCustomCaption;
            Precision.Visible = ParentField.FieldType == FieldTypeEnum.DoubleField;
            Minimum.Visible = (ParentField.FieldType == FieldTypeEnum.DoubleField)
                || (ParentField.FieldType == FieldTypeEnum.IntegerField);
            Maximum.Visible = (ParentField.FieldType == FieldTypeEnum.DoubleField)
                || (ParentField.FieldType == FieldTypeEnum.IntegerField);
            ValueList.Visible = (ParentField.FieldControl is XComboBox)
                || (ParentField.FieldControl is XCardBox);
            ValueListImageHeight.Visible = (ParentField.FieldControl is XComboBox)
                || (ParentField.FieldControl is XCardBox);
            Visible.Visible = (ParentField.FieldControl != null);
            Enabled.Visible = (ParentField.FieldControl != null);
            // The data source group appears only for an XDBComboBox control or when the field has
            // no control at all.
            DataSourceGroup.Visible = (ParentField.FieldControl is XDBComboBox)
                || (ParentField.FieldControl == null);
            // With no DataSourceName, SQL mode, table name, referenced fields, query, test button,
            // value path and show-all are all hidden. Easy mode shows the table name and
            // referenced fields; custom mode shows the query and test button instead.
            EasySQLTableName.Visible = ((!string.IsNullOrEmpty(ParentField.DataSourceName))
                                        && ParentField.EasySQL == true);
            EasySQLReferencedFields.Visible = ((!string.IsNullOrEmpty(ParentField.DataSourceName))
                                        && ParentField.EasySQL == true);
            CustomSQLQuery.Visible = ((ParentField.EasySQL == false)
                                        && (!string.IsNullOrEmpty(ParentField.DataSourceName)));
            DBTestButton.Visible = ((ParentField.EasySQL == false)
                                        && (!string.IsNullOrEmpty(ParentField.DataSourceName)));
            SQLMode.Visible = (!string.IsNullOrEmpty(ParentField.DataSourceName));
            // In easy mode the value path and show-all options only need a data source. In custom
            // mode they also wait until the field has a DBDataTable to take columns from.
            if (ParentField.EasySQL)
            {
                DataSourceValuePath.Visible = (!string.IsNullOrEmpty(ParentField.DataSourceName));
                EasySQLShowAllColumns.Visible = (!string.IsNullOrEmpty(ParentField.DataSourceName));
            }
            else
            {
                DataSourceValuePath.Visible = (ParentField.DBDataTable != null)
                                        && (!string.IsNullOrEmpty(ParentField.DataSourceName));
                EasySQLShowAllColumns.Visible = (ParentField.DBDataTable != null)
                                        && (!string.IsNullOrEmpty(ParentField.DataSourceName));
            }
        }

        //called when the ParentField's DataSourceName property is set
        private void DataSourceNameChanged()
        {
            //prevent re-entry
            if (dbUpdateInProgress == true)
                return;

            // The flag is held while all database options reload, so PropertyChanged events raised
            // by the reload itself return at the re-entry check.
            dbUpdateInProgress = true;
            UpdateAllDatabaseFields();
            dbUpdateInProgress = false;
        }

        private void EasySQLChanged()
        {
            //prevent re-entry
            if (dbUpdateInProgress == true)
                return;

            // Switching SQL mode reloads the same options as a new data source, because each mode
            // takes its columns from a different place.
            dbUpdateInProgress = true;
            UpdateAllDatabaseFields();
            dbUpdateInProgress = false;
        }

        /// <summary>
        /// A new easy-mode table changes the generated query, the column names offered for
        /// referenced fields, and the value path columns.
        /// </summary>
        private void EasySQLTableNameChanged()
        {
            //prevent re-entry
            if (dbUpdateInProgress == true)
                return;

            // The three steps run under the flag, so their writes to SQLQuery and
            // DataSourceValuePath do not trigger the handlers again.
            dbUpdateInProgress = true;
            UpdateSQLWhenEasy();
            UpdateReferencedFieldsColumnNames();
            UpdateDBValuePathOptions();
            dbUpdateInProgress = false;
        }

        private void EasySQLReferencedFieldsChanged()
        {

        }

        private void CustomSQLQueryChanged()
        {

        }

        /// <summary>
        /// Regenerates the easy query for the new value column, but only once the field's database
        /// is ready.
        /// </summary>
        private void DataSourceValuePathChanged()
        {
            //only update the sql if our db is ready
            if (!ParentField.IsDBReady)
                return;

            //prevent re-entry
            if (dbUpdateInProgress == true)
                return;

            // UpdateSQLWhenEasy writes SQLQuery, whose PropertyChanged event comes back through
            // ParentField_PropertyChanged while the flag is set.
            dbUpdateInProgress = true;
            UpdateSQLWhenEasy();
            dbUpdateInProgress = false;
        }

        /// <summary>
        /// Regenerates the easy query when show-all is switched, under the same readiness and
        /// re-entry checks as DataSourceValuePathChanged.
        /// </summary>
        private void EasySQLShowAllColumnsChanged()
        {
            //only update the sql if our db is ready
            if (!ParentField.IsDBReady)
                return;

            //prevent re-entry
            if (dbUpdateInProgress == true)
                return;

            dbUpdateInProgress = true;
            UpdateSQLWhenEasy();
            dbUpdateInProgress = false;
        }

        /// <summary>
        /// Reloads every database-derived option. Custom mode only needs value path columns from
        /// the field's DBDataTable; easy mode builds the table list, then the columns, then the
        /// value path, and finally the query.
        /// </summary>
        private void UpdateAllDatabaseFields()
        {
            if (ParentField.EasySQL == false)
            {
                UpdateDBValuePathOptions();
            }
            else if (ParentField.EasySQL == true)
            {
                // The table name must be settled first, since the column names, the value path
                // options and the query all read ParentField.EasySQLTableName.
                RefreshEasySQLTableNames();
                UpdateReferencedFieldsColumnNames();
                UpdateDBValuePathOptions();
                //once we've updated the values in our datapath box, we can update the sql
                //adapter will use user input data path if it exists
                UpdateSQLWhenEasy();
            }
        }

        /// <summary>
        /// Rebuilds the easy-mode table list from the data source and keeps the field's table name.
        /// When that name is empty, it picks the first table found.
        /// </summary>
        private void RefreshEasySQLTableNames()
        {
            if ((ParentField == null) || (ParentField.ParentConfigurator == null))
                return;

            // Only easy mode with a chosen data source lists tables.
            if ((ParentField.EasySQL == false) || (string.IsNullOrEmpty(ParentField.DataSourceName)))
                return;

            string theEasySQLTableName;
            // Saved before the list is cleared, since the combo is two-way bound to
            // ParentField.EasySQLTableName.
            theEasySQLTableName = ParentField.EasySQLTableName;

            EasySQLTableName.ValueList.Clear();
            // Without a connection string the list stays empty and the saved name is not written
            // back.
            if (string.IsNullOrEmpty(ParentField.DBConnectionString))
                return;

            foreach (string theString in UtilityFunctions.GetDBTableNames(
                ParentField.GetDataSourceInfoObject()
                ))
                new XComboBoxItem(EasySQLTableName, theString);

            // Writes back the saved name, even if that table is no longer in the new list.
            ParentField.EasySQLTableName = theEasySQLTableName;
            // Example: with no saved name and tables "Parts" and "Colors" listed, "Parts" becomes
            // the table.
            if ((string.IsNullOrEmpty(ParentField.EasySQLTableName))
                & (EasySQLTableName.ValueList.Count > 0))
                ParentField.EasySQLTableName = (string)EasySQLTableName.ValueList[0].Item;
        }

        /// <summary>
        /// Refills the column names offered to referenced field rows from the selected easy-mode
        /// table. The list is left empty when there is no table or no data loads.
        /// </summary>
        private void UpdateReferencedFieldsColumnNames()
        {
            if ((ParentField == null) || (ParentField.ParentConfigurator == null))
                return;

            if ((ParentField.EasySQL == false) || (string.IsNullOrEmpty(ParentField.DBConnectionString)))
                return;

            // The old columns are cleared before the table check, so a missing table name leaves
            // the column list empty.
            EasySQLReferencedFieldsControl.Columns.Clear();

            if (string.IsNullOrEmpty(ParentField.EasySQLTableName))
                return;

            // Loads every column of the table; for example, table Parts gives SELECT * FROM
            // [Parts].
            string aQuery = "SELECT * FROM [" + EscapeSQLIdentifier(ParentField.EasySQLTableName) + "]";

            DataTable theDataTable = UtilityFunctions.LoadDataTable(ParentField.GetDataSourceInfoObject(), aQuery, false);
            // If no table loads, the column list stays empty.
            if (theDataTable != null)
            {
                foreach (DataColumn theColumn in theDataTable.Columns)
                {
                    EasySQLReferencedFieldsControl.Columns.Add(theColumn.ColumnName);
                }
            }
        }

        //escapes closing brackets so a name stays inside its [ ] delimiters
        private static string EscapeSQLIdentifier(string theName)
        {
            // A null name stays null; joined into a query it adds nothing, so the result reads
            // "[]".
            if (theName == null)
                return null;
            // Example: Gear]Box becomes Gear]]Box, which inside [ ] is read as the single name
            // Gear]Box.
            return theName.Replace("]", "]]");
        }

        /// <summary>
        /// Builds ParentField.SQLQuery from the easy-mode settings; outside easy mode or with no
        /// field it does nothing.
        /// </summary>
        private void UpdateSQLWhenEasy()
        {
            //can only update SQL in EasySQL mode
            if ((ParentField == null) || (ParentField.EasySQL != true))
                return;
            string theFieldSelection;

            // Example with table Parts and value path Color: with show-all off the query is SELECT
            // DISTINCT [Color] FROM [Parts]. With show-all on, or with no value path, it is SELECT
            // * FROM [Parts].
            theFieldSelection = "";
            //if we don't show all columns and we have an associated field
            if ((!ParentField.EasySQLShowAllColumns)
                && (!string.IsNullOrEmpty(ParentField.DataSourceValuePath)))
                theFieldSelection = "DISTINCT [" + EscapeSQLIdentifier(ParentField.DataSourceValuePath) + "]";
            else
                theFieldSelection = "*";

            // Writing SQLQuery raises the field's PropertyChanged, which reruns UpdateUI.
            ParentField.SQLQuery = "SELECT " + theFieldSelection
                + " FROM [" + EscapeSQLIdentifier(ParentField.EasySQLTableName) + "]";
        }

        /// <summary>
        /// Rebuilds the value path choices from the columns of the current data. Only columns of
        /// the field's DataType are offered, and the earlier path and field value are kept when
        /// possible.
        /// </summary>
        private void UpdateDBValuePathOptions()
        {
            //save our current settings
            string datapath = ParentField.DataSourceValuePath;
            // Saved in case changing DataSourceValuePath below alters the field's value; it is put
            // back at the end when a table was loaded.
            object fieldValue = ParentField.Value;

            //clear out and repopulate our path options
            DataSourceValuePath.ValueList.Clear();
            // The path is cleared while the list is empty, so it never names a column that is no
            // longer offered.
            ParentField.DataSourceValuePath = null;

            //select our datatable
            DataTable theDataTable;
            // Custom mode uses the table the field already holds; easy mode loads all columns of
            // the chosen table.
            if (ParentField.EasySQL == false)
            {
                theDataTable = ParentField.DBDataTable;
            }
            else
            {
                string aQuery = "SELECT * FROM [" + EscapeSQLIdentifier(ParentField.EasySQLTableName) + "]";

                theDataTable = UtilityFunctions.LoadDataTable(ParentField.GetDataSourceInfoObject(), aQuery, false);
            }

            // With no table, the path stays null and the saved value is not put back.
            if (theDataTable != null)
            {
                foreach (DataColumn theColumn in theDataTable.Columns)
                {
                    //check that our data will be assignable to our custom dataType (string)
                    if (theColumn.DataType.Equals(ParentField.DataType))
                        new XComboBoxItem(DataSourceValuePath, theColumn.ColumnName);
                }

                //reset our original datapath if we can
                bool datapathFound = false;
                // Keeps the earlier path if it is still offered. Otherwise the first offered
                // column is used: for example, with the earlier path "Size" gone and columns
                // "Color" and "Name" offered, "Color" becomes the path.
                foreach (XComboBoxItem theXCBItem in DataSourceValuePath.ValueList)
                    if (Object.Equals(theXCBItem.Item, datapath))
                    {
                        ParentField.DataSourceValuePath = datapath;
                        datapathFound = true;
                        break;
                    }

                if (!datapathFound && (DataSourceValuePath.ValueList.Count > 0))
                    ParentField.DataSourceValuePath = (string)DataSourceValuePath.ValueList[0].Item;

                //reset our value
                if (!Object.Equals(ParentField.Value, fieldValue))
                    ParentField.Value = fieldValue;
            }
        }

        #endregion
    }
}
