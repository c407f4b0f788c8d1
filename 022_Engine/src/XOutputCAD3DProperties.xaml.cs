/*
 * Property panel for a 3D CAD output, built on XProperties. On construction it builds a
 * ConfiguratorPage holding General, Output Fields and CAD groups, and pairs each field model with
 * the control created over it. Each field is named and described from localized resources, and its
 * Value is bound to a path under this control's Output property; the page's ControlFrame then goes
 * into gridProperties. Assigning Output moves the PropertyChanged subscription to the new output,
 * picks the model-file filter for Inventor or SolidWorks, and hands the output to the rule
 * builder. Output fields can have their rule code edited in a modal dialog, and user-defined
 * fields are detached on a delete request.
 */
using System;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Threading;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Data;

namespace Engine
{
    public class XOutputCAD3DProperties : XProperties
    {

        #region Data Members
        /// <summary>
        /// Changes go through OutputPropertyChanged, which keeps the event subscription on the
        /// current output only.
        /// </summary>
        public static readonly DependencyProperty OutputProperty = DependencyProperty.Register("Output", typeof(OutputCAD3D), typeof(XOutputCAD3DProperties), new FrameworkPropertyMetadata(OutputPropertyChanged));

        /// <summary>
        /// The page is created with a null parent. Its ControlFrame is what
        /// InitializePropertyFields finally adds to gridProperties.
        /// </summary>
        ConfiguratorPage PagePropertiesPage;
        XPage PagePropertiesPageControl;

        ConfiguratorGroup GeneralGroup;
        ConfiguratorGroup OutputFieldsGroup;
        ConfiguratorGroup CADGroup;

        /// <summary>
        /// Each line pairs a field model with the control built over it. InitializePropertyFields
        /// binds every field's Value to the matching Output property.
        /// </summary>
        TextField OutputName; XTextBox OutputNameControl;
        TextField FilePath; XTextBoxButton FilePathControl;
        BooleanField Enabled; XCheckBox EnabledControl;



        /// <summary>
        /// Object-valued fields edited in dedicated boxes; OutputFields is bound one-way and
        /// SaveAsExtensions two-way.
        /// </summary>
        ObjectField OutputFields; XOutputFieldBox OutputFieldsControl;
        ObjectField SaveAsExtensions; XSaveAsExtensionsBox SaveAsExtensionsControl;

        TextField FeatLibPath; XTextBoxButton FeatLibPathControl;
        TextField DynCompPath; XTextBoxButton DynCompPathControl;
        BooleanField ModifyDimensionInAllConfig; XCheckBox ModifyDimensionInAllConfigControl;
        BooleanField IncrementalCodify; XCheckBox IncrementalCodifyControl;
        BooleanField HideCADApplication; XCheckBox HideCADApplicationControl;
        BooleanField CloseAllDocs; XCheckBox CloseAllDocsControl;
        BooleanField CopyAllComponents; XCheckBox CopyAllComponentsControl;
        BooleanField DBWorksIntegration; XCheckBox DBWorksIntegrationControl;

        #endregion

        #region Methods

        /// <summary>
        /// Typed wrapper over OutputProperty; the binding paths in InitializePropertyFields start
        /// with this property's name.
        /// </summary>
        public OutputCAD3D Output
        {
            get { return (OutputCAD3D)this.GetValue(OutputProperty); }
            set { this.SetValue(OutputProperty, value); }
        }

        private static void OutputPropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {
            XOutputCAD3DProperties control = (XOutputCAD3DProperties)obj;

            // Unhooking the previous output stops it from pushing Name changes into this panel
            // after it has been replaced.
            OutputCAD3D oldOutput = (OutputCAD3D)e.OldValue;
            if (oldOutput != null)
            {
                oldOutput.PropertyChanged -= control.Output_PropertyChanged;
            }

            control.NotifyPropertyChanged("Output");

            IOutput output = (IOutput)e.NewValue;
            if (output != null)
            {
                output.PropertyChanged += control.Output_PropertyChanged;
                // Inventor outputs get Inventor part and assembly filters, and SolidWorks outputs
                // get SolidWorks ones. Any other output type keeps the last filter set, which
                // starts as the SolidWorks filter given in InitializePropertyFields.
                if (output as OutputInventor != null)
                {
                    control.FilePathControl.Filter = "Inventor Part (*.ipt)|*.ipt|Inventor Assembly (*.iam)|*.iam";
                }
                else if (output as OutputSW != null)
                {
                    control.FilePathControl.Filter = "Solidworks Part (*.sldprt)|*.sldprt|Solidworks Assembly (*.sldasm)|*.sldasm";
                }
            }

            // Runs even when the new value is null, so clearing Output also clears the rule
            // builder's parent object.
            control.ruleBuilder.ParentObject = (IHierarchicalObject)e.NewValue;

        }


        /// <summary>
        /// InitializePropertyFields must follow InitializeComponent, because it adds the page to
        /// gridProperties, which exists only once the XAML is loaded. OutputPropertyChanged uses
        /// FilePathControl, which is created there as well.
        /// </summary>
        public XOutputCAD3DProperties()
        {
            this.Resources.MergedDictionaries.Add(SharedResourceDictionaryManager._me.SharedDictionary);
            this.DataContext = this;

            InitializeComponent();
            InitializePropertyFields();


            // Collapses the rule builder's add-configurator menu for this panel.
            this.ruleBuilder.AddConfiguratorMenuVisibility = System.Windows.Visibility.Collapsed;

        }

        private void InitializePropertyFields()
        {
            
            PagePropertiesPage = new ConfiguratorPage(null);
            PagePropertiesPageControl = new XPage(PagePropertiesPage);
            
            // ****-------------------------------- General Group -------------------------------****

            GeneralGroup = new ConfiguratorGroup(PagePropertiesPage);
            OutputFieldsGroup = new ConfiguratorGroup(PagePropertiesPage);
            CADGroup = new ConfiguratorGroup(PagePropertiesPage);

            // **** Name ****
            OutputName = new TextField(GeneralGroup);
            OutputNameControl = new XTextBox(OutputName);

            // **** File path ****
            FilePath = new TextField(GeneralGroup);
            // Starts with the SolidWorks filter; OutputPropertyChanged replaces it once an output
            // is assigned.
            FilePathControl = new XTextBoxButton(FilePath, XTextBoxButton.ButtonBehaviorEnum.SelectFile, "Solidworks Part (*.sldprt)|*.sldprt|Solidworks Assembly (*.sldasm)|*.sldasm");

            // **** Enabled ****
            Enabled = new BooleanField(GeneralGroup);
            EnabledControl = new XCheckBox(Enabled);


            // ****-------------------------------- Output Fields Group -------------------------------****

            OutputFields = new ObjectField(OutputFieldsGroup);
            OutputFieldsControl = new XOutputFieldBox(OutputFields);

            // ****-------------------------------- CAD Group -------------------------------****
            
            SaveAsExtensions = new ObjectField(CADGroup);
            SaveAsExtensionsControl = new XSaveAsExtensionsBox(SaveAsExtensions);

            FeatLibPath = new TextField(CADGroup);
            // This path and DynCompPath use folder selection, unlike FilePath, which selects a
            // file through a filter.
            FeatLibPathControl = new XTextBoxButton(FeatLibPath, XTextBoxButton.ButtonBehaviorEnum.SelectFolder);

            DynCompPath = new TextField(CADGroup);
            DynCompPathControl = new XTextBoxButton(DynCompPath, XTextBoxButton.ButtonBehaviorEnum.SelectFolder);

            ModifyDimensionInAllConfig = new BooleanField(CADGroup);
            ModifyDimensionInAllConfigControl = new XCheckBox(ModifyDimensionInAllConfig);

            IncrementalCodify = new BooleanField(CADGroup);
            IncrementalCodifyControl = new XCheckBox(IncrementalCodify);


            HideCADApplication = new BooleanField(CADGroup);
            HideCADApplicationControl = new XCheckBox(HideCADApplication);

            CloseAllDocs = new BooleanField(CADGroup);
            CloseAllDocsControl = new XCheckBox(CloseAllDocs);

            CopyAllComponents = new BooleanField(CADGroup);
            CopyAllComponentsControl = new XCheckBox(CopyAllComponents);

            DBWorksIntegration = new BooleanField(CADGroup);
            DBWorksIntegrationControl = new XCheckBox(DBWorksIntegration);

            // For which rows are actually detached, see OutputFieldsControl_OnRequestDeleteRows.
            this.OutputFieldsControl.OnRequestDeleteRows += new XOutputFieldBox.OnRequestDeleteRowsEventHandler(OutputFieldsControl_OnRequestDeleteRows);

            // The lower-cased three-letter ISO code of the UI culture, such as "eng" for an
            // English UI, tags every description added below. Descriptions are therefore recorded
            // only under the current UI language.
            String lang = Thread.CurrentThread.CurrentUICulture.ThreeLetterISOLanguageName.ToLower();
            LanguageTag descTag = null;

            PagePropertiesPage.Name = Engine.Properties.Resources.OutputCAD3DPropertiesName;
            descTag = new LanguageTag(Engine.Properties.Resources.OutputCAD3DPropertiesDesc, lang);
            PagePropertiesPage.LocalizedDescriptions.Add(descTag);

            GeneralGroup.Name = Engine.Properties.Resources.General;
            CADGroup.Name = Engine.Properties.Resources.CAD;
            OutputFieldsGroup.Name = Engine.Properties.Resources.OutputFieldsName;

            OutputName.Name = Engine.Properties.Resources.Name;
            descTag = new LanguageTag(Engine.Properties.Resources.ConfiguratorNameDesc, lang);
            OutputName.LocalizedDescriptions.Add(descTag);
            // The path is built from the registered property names rather than a literal; the
            // other bindings use literal Output.* paths. Source is this control, so each binding
            // follows whatever output Output currently holds and resolves to nothing while it is
            // null.
            Binding outputNameBinding = new Binding(OutputProperty.Name + "." + GenericOutput.NameProperty.Name);
            outputNameBinding.Mode = BindingMode.TwoWay;
            outputNameBinding.Source = this;
            outputNameBinding.UpdateSourceTrigger = UpdateSourceTrigger.PropertyChanged;
            // TwoWay with the PropertyChanged trigger writes every edit straight to the output
            // instead of waiting for focus to leave the control.
            BindingOperations.SetBinding(OutputName, TextField.ValueProperty, outputNameBinding);

            FilePath.Name = Engine.Properties.Resources.FilepathName;
            descTag = new LanguageTag(Engine.Properties.Resources.FilePathDesc, lang);
            FilePath.LocalizedDescriptions.Add(descTag);
            Binding filePathBinding = new Binding("Output.FilePath");
            filePathBinding.Mode = BindingMode.TwoWay;
            filePathBinding.Source = this;
            filePathBinding.UpdateSourceTrigger = UpdateSourceTrigger.PropertyChanged;
            BindingOperations.SetBinding(FilePath, TextField.ValueProperty, filePathBinding);

            Enabled.Name = Engine.Properties.Resources.EnabledName;
            descTag = new LanguageTag(Engine.Properties.Resources.OutputEnabledDesc, lang);
            Enabled.LocalizedDescriptions.Add(descTag);
            Binding enabledBinding = new Binding("Output.Enabled");
            enabledBinding.Mode = BindingMode.TwoWay;
            enabledBinding.Source = this;
            enabledBinding.UpdateSourceTrigger = UpdateSourceTrigger.PropertyChanged;
            BindingOperations.SetBinding(Enabled, BooleanField.ValueProperty, enabledBinding);


            OutputFields.Name = Engine.Properties.Resources.OutputFieldsName;
            descTag = new LanguageTag(Engine.Properties.Resources.OutputFieldsDesc, lang);
            OutputFields.LocalizedDescriptions.Add(descTag);
            Binding outputFieldsBinding = new Binding("Output.OutputFields");
            // OneWay: the field receives the output's collection but never assigns one back, so
            // the UpdateSourceTrigger below has no effect.
            outputFieldsBinding.Mode = BindingMode.OneWay;
            outputFieldsBinding.Source = this;
            outputFieldsBinding.UpdateSourceTrigger = UpdateSourceTrigger.PropertyChanged;
            BindingOperations.SetBinding(OutputFields, ObjectField.ValueProperty, outputFieldsBinding);
            
            // A rule button click on a row opens the rule dialog for that row's output field.
            OutputFieldsControl.RuleButtonClicked += new XOutputFieldBox.RuleButtonClickedEventHandler(OutputFieldsControl_RuleButtonClicked);

            SaveAsExtensions.Name = Engine.Properties.Resources.SaveAsExtensionsName;
            descTag = new LanguageTag(Engine.Properties.Resources.SaveAsExtensionsDesc, lang);
            SaveAsExtensions.LocalizedDescriptions.Add(descTag);
            Binding saveAsExtensionsBinding = new Binding("Output.SaveAsExtensions");
            saveAsExtensionsBinding.Mode = BindingMode.TwoWay;
            saveAsExtensionsBinding.Source = this;
            saveAsExtensionsBinding.UpdateSourceTrigger = UpdateSourceTrigger.PropertyChanged;
            BindingOperations.SetBinding(SaveAsExtensions, ObjectField.ValueProperty, saveAsExtensionsBinding);

            FeatLibPath.Name = Engine.Properties.Resources.FeatLibPathName;
            descTag = new LanguageTag(Engine.Properties.Resources.FeatLibPathDesc, lang);
            FeatLibPath.LocalizedDescriptions.Add(descTag);
            Binding featLibPathBinding = new Binding("Output.FeatLibPath");
            featLibPathBinding.Mode = BindingMode.TwoWay;
            featLibPathBinding.Source = this;
            featLibPathBinding.UpdateSourceTrigger = UpdateSourceTrigger.PropertyChanged;
            BindingOperations.SetBinding(FeatLibPath, TextField.ValueProperty, featLibPathBinding);

            DynCompPath.Name = Engine.Properties.Resources.DynCompPathName;
            descTag = new LanguageTag(Engine.Properties.Resources.DynCompPathDesc, lang);
            DynCompPath.LocalizedDescriptions.Add(descTag);
            Binding dynCompPathBinding = new Binding("Output.DynCompPath");
            dynCompPathBinding.Mode = BindingMode.TwoWay;
            dynCompPathBinding.Source = this;
            dynCompPathBinding.UpdateSourceTrigger = UpdateSourceTrigger.PropertyChanged;
            BindingOperations.SetBinding(DynCompPath, TextField.ValueProperty, dynCompPathBinding);

            ModifyDimensionInAllConfig.Name = Engine.Properties.Resources.ModifyDimensionInAllConfigName;
            descTag = new LanguageTag(Engine.Properties.Resources.ModifyDimensionInAllConfigDesc, lang);
            ModifyDimensionInAllConfig.LocalizedDescriptions.Add(descTag);
            Binding modifyDimensionInAllConfigBinding = new Binding("Output.ModifyDimensionInAllConfig");
            modifyDimensionInAllConfigBinding.Mode = BindingMode.TwoWay;
            modifyDimensionInAllConfigBinding.Source = this;
            modifyDimensionInAllConfigBinding.UpdateSourceTrigger = UpdateSourceTrigger.PropertyChanged;
            BindingOperations.SetBinding(ModifyDimensionInAllConfig, BooleanField.ValueProperty, modifyDimensionInAllConfigBinding);

            IncrementalCodify.Name = Engine.Properties.Resources.IncrementalCodifyName;
            descTag = new LanguageTag(Engine.Properties.Resources.IncrementalCodifyDesc, lang);
            IncrementalCodify.LocalizedDescriptions.Add(descTag);
            Binding incrementalCodifyBinding = new Binding("Output.IncrementalCodify");
            incrementalCodifyBinding.Mode = BindingMode.TwoWay;
            incrementalCodifyBinding.Source = this;
            incrementalCodifyBinding.UpdateSourceTrigger = UpdateSourceTrigger.PropertyChanged;
            BindingOperations.SetBinding(IncrementalCodify, BooleanField.ValueProperty, incrementalCodifyBinding);
            
            HideCADApplication.Name = Engine.Properties.Resources.HideCADApplicationName;
            descTag = new LanguageTag(Engine.Properties.Resources.HideCADApplicationDesc, lang);
            HideCADApplication.LocalizedDescriptions.Add(descTag);
            Binding hideCADApplicationBinding = new Binding("Output.HideCADApplication");
            hideCADApplicationBinding.Mode = BindingMode.TwoWay;
            hideCADApplicationBinding.Source = this;
            hideCADApplicationBinding.UpdateSourceTrigger = UpdateSourceTrigger.PropertyChanged;
            BindingOperations.SetBinding(HideCADApplication, BooleanField.ValueProperty, hideCADApplicationBinding);

            CloseAllDocs.Name = Engine.Properties.Resources.CloseAllDocsName;
            descTag = new LanguageTag(Engine.Properties.Resources.CloseAllDocsDesc, lang);
            CloseAllDocs.LocalizedDescriptions.Add(descTag);
            Binding closeAllDocsBinding = new Binding("Output.CloseAllDocs");
            closeAllDocsBinding.Mode = BindingMode.TwoWay;
            closeAllDocsBinding.Source = this;
            closeAllDocsBinding.UpdateSourceTrigger = UpdateSourceTrigger.PropertyChanged;
            BindingOperations.SetBinding(CloseAllDocs, BooleanField.ValueProperty, closeAllDocsBinding);

            CopyAllComponents.Name = Engine.Properties.Resources.CopyAllComponentsName;
            descTag = new LanguageTag(Engine.Properties.Resources.CopyAllComponentsDesc, lang);
            CopyAllComponents.LocalizedDescriptions.Add(descTag);
            Binding copyAllComponentsBinding = new Binding("Output.CopyAllComponents");
            copyAllComponentsBinding.Mode = BindingMode.TwoWay;
            copyAllComponentsBinding.Source = this;
            copyAllComponentsBinding.UpdateSourceTrigger = UpdateSourceTrigger.PropertyChanged;
            BindingOperations.SetBinding(CopyAllComponents, BooleanField.ValueProperty, copyAllComponentsBinding);

            DBWorksIntegration.Name = Engine.Properties.Resources.DBWorksIntegrationName;
            descTag = new LanguageTag(Engine.Properties.Resources.DBWorksIntegrationDesc, lang);
            DBWorksIntegration.LocalizedDescriptions.Add(descTag);
            Binding dbWorksIntegrationBinding = new Binding("Output.DBWorksIntegration");
            dbWorksIntegrationBinding.Mode = BindingMode.TwoWay;
            dbWorksIntegrationBinding.Source = this;
            dbWorksIntegrationBinding.UpdateSourceTrigger = UpdateSourceTrigger.PropertyChanged;
            BindingOperations.SetBinding(DBWorksIntegration, BooleanField.ValueProperty, dbWorksIntegrationBinding);
            
            // Places the assembled page, with all fields named and bound, into the properties row
            // of the XAML grid.
            this.gridProperties.Children.Add(PagePropertiesPage.ControlFrame);
        }

        /// <summary>
        /// Walks the requested items from last to first. Only items that are IGenericOutputField
        /// with UserDefined true are detached, by setting their ParentOutput to null; every other
        /// item is left as it is. Example: with three rows requested and only the middle one user
        /// defined, only that one is detached.
        /// </summary>
        void OutputFieldsControl_OnRequestDeleteRows(ObservableCollection<object> itemsToDelete)
        {
            for (int i = itemsToDelete.Count-1; i >= 0; --i)
            {
                IGenericOutputField outputField = itemsToDelete[i] as IGenericOutputField;
                if (outputField != null)
                {
                    if (outputField.UserDefined == true)
                    {
                        outputField.ParentOutput = null;
                        outputField = null;
                    }
                }
            }
        }

        /// <summary>
        /// Opens a modal rule builder in function mode for the clicked field, using the output's
        /// parent configurator as context. Output must be set, since ParentConfigurator is read
        /// from it.
        /// </summary>
        private void OutputFieldsControl_RuleButtonClicked(IGenericOutputField outputField)
        {
            XRuleBuilderDialog dlg = new XRuleBuilderDialog();
            dlg.RuleBuilder.Configurator = this.Output.ParentConfigurator;
            dlg.RuleBuilder.ParentObject = outputField;
            dlg.RuleBuilder.Mode = XRuleBuilder.RuleBuilderModeEnum.Function;
            bool? result = dlg.ShowDialog();
            // Only a true result writes the text to ValueRuleCode; cancelling or closing the
            // dialog leaves the existing rule unchanged.
            if (result == true)
            {
                outputField.ValueRuleCode = dlg.RuleBuilder.Text;
            }
        }

        private void Output_PropertyChanged(Object sender, PropertyChangedEventArgs e)
        {
            // Only Name is handled; every other property name falls through the switch with no
            // effect.
            switch (e.PropertyName)
            {
                case "Name":
                    {
                        NameChanged();
                        break;
                    }
            }
        }

        /// <summary>
        /// Copies Output.Name directly into the OutputName field so the field shows renames made on
        /// the output; does nothing while Output is null.
        /// </summary>
        private void NameChanged()
        {
            if (Output != null)
            {
                this.OutputName.Value = Output.Name;
            }
        }



        #endregion



    }
}
