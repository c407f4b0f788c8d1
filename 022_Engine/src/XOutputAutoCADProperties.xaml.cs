/*
 * Editor panel for one output object. It builds a page with three groups of fields (general,
 * output fields, CAD), binds each field's value to a property of the object in Output, and places
 * the page's frame in the XAML grid. Every binding uses this control as its source with a path
 * starting at Output, so assigning a new Output rebinds all fields at once. The change callback
 * also moves the PropertyChanged subscription from the old object to the new one and hands the new
 * object to the rule builder. Delete and rule requests raised by the output field box are handled
 * here.
 */
using System;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Data;
using System.ComponentModel;
using System.Collections.ObjectModel;
using Microsoft.Win32;
using System.Threading;
using System.CodeDom.Compiler;



namespace Engine
{
    public class XOutputAutoCADProperties : XProperties
    {

        private ConfiguratorPage PagePropertiesPage;
        private XPage PagePropertiesPageControl;

        private ConfiguratorGroup GeneralGroup;
        private ConfiguratorGroup OutputFieldsGroup;
        private ConfiguratorGroup CADGroup;


        private TextField OutputName;
        private XTextBox OutputNameControl;

        private TextField FilePath;
        private XTextBoxButton FilePathControl;

        private BooleanField Enabled;
        private XCheckBox EnabledControl;

        private ObjectField OutputFields;
        private XOutputFieldBox OutputFieldsControl;

        private ObjectField SaveAsExtensions;
        private XSaveAsExtensionsBox SaveAsExtensionsControl;

        /// <summary>
        /// Every change runs OutputPropertyChanged, which keeps exactly one PropertyChanged
        /// subscription on the current object; assigning null removes the old handler and
        /// subscribes nothing.
        /// </summary>
        public static readonly DependencyProperty OutputProperty = DependencyProperty.Register(
                        "Output", typeof(IOutput), typeof(XOutputAutoCADProperties),
                        new FrameworkPropertyMetadata(new PropertyChangedCallback(OutputPropertyChanged)));

        public IOutput Output
        {
            get
            { 
                return (IOutput)GetValue(OutputProperty);
           }
            set
            {
                SetValue(OutputProperty, value);
            }
        }

        private static void OutputPropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {
            XOutputAutoCADProperties control = (XOutputAutoCADProperties)obj;

            // Unsubscribing the old object first stops its later name changes from reaching this
            // panel.
            if (e.OldValue != null)
            {
                ((IOutput)e.OldValue).PropertyChanged -= control.Output_PropertyChanged;
            }
            
            control.NotifyPropertyChanged("Output");

            if (e.NewValue != null)
            {
                ((IOutput)e.NewValue).PropertyChanged += control.Output_PropertyChanged;
            }

            // The rule builder always follows the current output; when Output is null it gets a
            // null parent.
            control.ruleBuilder.ParentObject = (IHierarchicalObject)e.NewValue;
        }

        public XOutputAutoCADProperties() : base()
        {
            // Added before InitializeComponent so the shared entries are already available when
            // the markup loads.
            this.Resources.MergedDictionaries.Add(SharedResourceDictionaryManager._me.SharedDictionary);
            this.DataContext = this;

            InitializeComponent();
            // Must come after InitializeComponent, because it adds the page to gridProperties,
            // which InitializeComponent creates.
            InitializePropertyFields();

            // Hides three of the rule builder's add menus on this panel.
            ruleBuilder.AddConfiguratorMenuVisibility = System.Windows.Visibility.Collapsed;
            ruleBuilder.AddComponentMenuVisibility = System.Windows.Visibility.Collapsed;
            ruleBuilder.AddNestedConfiguratorComponentMenuVisibility = System.Windows.Visibility.Collapsed;
        }

        /// <summary>
        /// Each field is created with its group as parent, and each group with the page. Every
        /// field then gets a name, a description tagged with the current UI language, and a binding
        /// from its Value to a path under Output.
        /// </summary>
        private void InitializePropertyFields()
        {
            PagePropertiesPage = new ConfiguratorPage(null);
            PagePropertiesPageControl = new XPage(PagePropertiesPage);

            GeneralGroup = new ConfiguratorGroup(PagePropertiesPage);
            OutputFieldsGroup = new ConfiguratorGroup(PagePropertiesPage);
            CADGroup = new ConfiguratorGroup(PagePropertiesPage);

            OutputName = new TextField(GeneralGroup);
            OutputNameControl = new XTextBox(OutputName);
            FilePath = new TextField(GeneralGroup);
            // The file selector is filtered to SolidWorks part and assembly files.
            FilePathControl = new XTextBoxButton(FilePath, XTextBoxButton.ButtonBehaviorEnum.SelectFile, "Solidworks Part (*.sldprt)|*.sldprt|Solidworks Assembly (*.sldasm)|*.sldasm");
            Enabled = new BooleanField(GeneralGroup);
            EnabledControl = new XCheckBox(Enabled);

            OutputFields = new ObjectField(OutputFieldsGroup);
            OutputFieldsControl = new XOutputFieldBox(OutputFields);

            SaveAsExtensions = new ObjectField(CADGroup);
            SaveAsExtensionsControl = new XSaveAsExtensionsBox(SaveAsExtensions);

            this.OutputFieldsControl.OnRequestDeleteRows += new XOutputFieldBox.OnRequestDeleteRowsEventHandler(OutputFieldsControl_OnRequestDeleteRows);

            //Language Name
            string language = Thread.CurrentThread.CurrentUICulture.ThreeLetterISOLanguageName.ToLower();

            //Page
            PagePropertiesPage.Name = Properties.Resources.OutputAutoCADPropertiesName;
            // Descriptions are tagged only with the current UI culture's lowercase three-letter
            // ISO language name.
            LanguageTag tag = new LanguageTag(Properties.Resources.OutputAutoCADPropertiesDesc, language);
            PagePropertiesPage.LocalizedDescriptions.Add(tag);

            //Groups
            GeneralGroup.Name = Properties.Resources.General;
            CADGroup.Name = Properties.Resources.CAD;
            OutputFieldsGroup.Name = Properties.Resources.OutputFieldsName;

            //Name
            OutputName.Name = Properties.Resources.Name;
            tag = new LanguageTag(Properties.Resources.ConfiguratorNameDesc, language);
            OutputName.LocalizedDescriptions.Add(tag);

            //Binding for Name
            Binding newBinding = new Binding("Output.Name");
            // TwoWay binding with a PropertyChanged trigger writes each edit straight back to the
            // output object, not only when focus leaves the field.
            newBinding.Mode = BindingMode.TwoWay;
            newBinding.Source = this;
            newBinding.UpdateSourceTrigger = UpdateSourceTrigger.PropertyChanged;
            BindingOperations.SetBinding(OutputName, GenericField<string>.ValueProperty, newBinding);

            //FilePath
            FilePath.Name = Properties.Resources.FilepathName;
            tag = new LanguageTag(Properties.Resources.FilePathDesc, language);
            FilePath.LocalizedDescriptions.Add(tag);

            //binding for FilePath
            newBinding = new Binding("Output.FilePath");
            newBinding.Mode = BindingMode.TwoWay;
            newBinding.Source = this;
            newBinding.UpdateSourceTrigger = UpdateSourceTrigger.PropertyChanged;
            BindingOperations.SetBinding(FilePath, GenericField<string>.ValueProperty, newBinding);

            //Enabled
            Enabled.Name = Properties.Resources.EnabledName;
            tag = new LanguageTag(Properties.Resources.OutputEnabledDesc, language);
            Enabled.LocalizedDescriptions.Add(tag);

            //binding for Enabled
            newBinding = new Binding(OutputProperty.Name + ".Enabled");
            // The path built above from OutputProperty.Name reads Output.Enabled, the same form as
            // the literal paths.
            newBinding.Mode = BindingMode.TwoWay;
            newBinding.Source = this;
            newBinding.UpdateSourceTrigger = UpdateSourceTrigger.PropertyChanged;
            BindingOperations.SetBinding(Enabled, GenericField<bool>.ValueProperty, newBinding);

            //Output Fields
            OutputFields.Name = Properties.Resources.OutputFieldsName;
            tag = new LanguageTag(Properties.Resources.OutputFieldsDesc, language);
            OutputFields.LocalizedDescriptions.Add(tag);

            //binding for OutputFields
            newBinding = new Binding("Output.OutputFields");
            // OneWay: the field shows the output's collection but never assigns a new one back to
            // the output.
            newBinding.Mode = BindingMode.OneWay;
            newBinding.Source = this;
            newBinding.UpdateSourceTrigger = UpdateSourceTrigger.PropertyChanged;
            BindingOperations.SetBinding(OutputFields, GenericField<System.Object>.ValueProperty, newBinding);

            OutputFieldsControl.RuleButtonClicked += new XOutputFieldBox.RuleButtonClickedEventHandler(OutputFieldsControl_RuleButtonClicked);

            // Save As Extensions

            SaveAsExtensions.Name = Properties.Resources.SaveAsExtensionsName;
            tag = new LanguageTag(Properties.Resources.SaveAsExtensionsDesc, language);
            SaveAsExtensions.LocalizedDescriptions.Add(tag);

            //binding for SaveAsExtensions
            newBinding = new Binding("Output.SaveAsExtensions");
            newBinding.Mode = BindingMode.TwoWay;
            newBinding.Source = this;
            newBinding.UpdateSourceTrigger = UpdateSourceTrigger.PropertyChanged;
            BindingOperations.SetBinding(SaveAsExtensions, GenericField<System.Object>.ValueProperty, newBinding);

            gridProperties.Children.Add(PagePropertiesPage.ControlFrame);
        }

        /// <summary>
        /// Walks the requested rows from last to first and detaches only user-defined output fields
        /// by clearing their ParentOutput. Other rows, and items that are not IGenericOutputField,
        /// are left unchanged. The rows themselves are not removed from itemsToDelete here.
        /// </summary>
        void OutputFieldsControl_OnRequestDeleteRows(ObservableCollection<object> itemsToDelete)
        {
            for (int i = itemsToDelete.Count - 1; i >= 0; i += -1)
            {
                IGenericOutputField goField = itemsToDelete[i] as IGenericOutputField;
                if (goField != null)
                {
                    if (goField.UserDefined)
                    {
                        goField.ParentOutput = null;
                        goField = null;
                    }
                }
            }
        }


        /// <summary>
        /// Opens a modal rule builder in Function mode on the clicked field, using the output's
        /// parent configurator. The edited text is written to ValueRuleCode only when the dialog
        /// returns true, so cancelling keeps the old rule.
        /// </summary>
        private void OutputFieldsControl_RuleButtonClicked(IGenericOutputField outputField)
        {
            XRuleBuilderDialog ruleDialog = new XRuleBuilderDialog();
            ruleDialog.RuleBuilder.Configurator = this.Output.ParentConfigurator;
            ruleDialog.RuleBuilder.ParentObject = outputField;
            ruleDialog.RuleBuilder.Mode = XRuleBuilder.RuleBuilderModeEnum.Function;
            if (ruleDialog.ShowDialog() == true)
            {
                outputField.ValueRuleCode = ruleDialog.RuleBuilder.Text;
            }
        }

        /// <summary>
        /// Only Name changes are handled; all other property names are ignored.
        /// </summary>
        void Output_PropertyChanged(object sender, PropertyChangedEventArgs e)
        {
            switch (e.PropertyName)
            {
                case "Name":
                    NameChanged();
                    break;
            }

        }

        /// <summary>
        /// Copies the output's current name into the name field so it matches changes made outside
        /// this panel; does nothing when no output is set.
        /// </summary>
        private void NameChanged()
        {
            if (Output != null)
            {
                this.OutputName.Value = this.Output.Name;
            }
        }
    }


}
