/*
 * Builds and hosts the property panel for one CAD drawing output. The constructor creates a page
 * with General, Output Fields and CAD groups, each holding field objects paired with their
 * controls. It binds every field to a path under the Drawing dependency property, so replacing
 * Drawing retargets all bindings at once. Assigning Drawing also moves the PropertyChanged
 * subscription from the old drawing to the new one, picks the file-dialog filter from the kind of
 * parent output, and hands the drawing to the rule builder. Clicking a rule button on an output
 * field opens a modal rule editor, and its text is written back only when the dialog is confirmed.
 */
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Data;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Data;
using System.Windows.Media;
using System.Windows.Media.Animation;
using System.Threading;
using SolidWorks;


namespace Engine
{
    public partial class XCADDrawingProperties: XProperties
    {
        /// <summary>
        /// Each model field (TextField, BooleanField, ObjectField) is paired with a control built
        /// from it, and every group and field takes its container in its constructor.
        /// </summary>
        private ConfiguratorPage PagePropertiesPage;
        private XPage PagePropertiesPageControl;
        private ConfiguratorGroup GeneralGroup;
        private ConfiguratorGroup OutputFieldsGroup;
        private ConfiguratorGroup CADGroup;
        private TextField DrawingName;
        private XTextBox DrawingNameControl;
        private TextField FilePath;
        private XTextBoxButton FilePathControl;
        private BooleanField Enabled;
        private XCheckBox EnabledControl;
        private ObjectField OutputFields;
        private XOutputFieldBox OutputFieldsControl;
        private ObjectField SaveAsExtensions;
        private XSaveAsExtensionsBox SaveAsExtensionsControl;

        /// <summary>
        /// The metadata gives no default, so Drawing starts as null and the first
        /// DrawingPropertyChanged call sees a null old value.
        /// </summary>
        public static readonly System.Windows.DependencyProperty DrawingProperty =
            System.Windows.DependencyProperty.Register("Drawing", typeof(CADDrawing), typeof(XCADDrawingProperties), new System.Windows.PropertyMetadata(new System.Windows.PropertyChangedCallback(DrawingPropertyChanged)));

        public Engine.CADDrawing Drawing
        {
            get
            {
                return (Engine.CADDrawing)this.GetValue(XCADDrawingProperties.DrawingProperty);
            }
            set
            {
                this.SetValue(XCADDrawingProperties.DrawingProperty, value);
            }
        }

        private static void DrawingPropertyChanged(System.Windows.DependencyObject obj,
                                    System.Windows.DependencyPropertyChangedEventArgs e)
        {    
            XCADDrawingProperties c = (XCADDrawingProperties)obj;

            Engine.CADDrawing oldValue = (Engine.CADDrawing)e.OldValue;
            // Unhooking the previous drawing stops its later edits from reaching this panel once
            // it has been replaced.
            if (oldValue != null) 
            {
                oldValue.PropertyChanged -= new PropertyChangedEventHandler(c.Drawing_PropertyChanged);
            }
            c.NotifyPropertyChanged("Drawing");

            
            Engine.CADDrawing newDrawing = (Engine.CADDrawing)e.NewValue;
            if (newDrawing != null)
            {
                newDrawing.PropertyChanged+=new PropertyChangedEventHandler(c.Drawing_PropertyChanged);
            }

            // Inventor parents get the .idw filter and SolidWorks parents the .slddrw filter. Any
            // other parent, or none, leaves the previous filter in place, which starts as the
            // SolidWorks one set in InitializePropertyFields.
            if (newDrawing != null && newDrawing.ParentOutput != null)
            {
                if (newDrawing.ParentOutput as OutputInventor != null)
                {
                    c.FilePathControl.Filter = "Inventor Drawing (*.idw)|*.idw";
                }
                else if (newDrawing.ParentOutput as OutputSW != null)
                {
                    c.FilePathControl.Filter = "Solidworks Drawing (*.slddrw)|*.slddrw";
                }
            }

            // This runs even when the new value is null, so clearing Drawing also clears the rule
            // builder's parent.
            c.ruleBuilder.ParentObject = (IHierarchicalObject)e.NewValue;
        }

        public XCADDrawingProperties()
        {
            // The shared resources and DataContext are set before InitializeComponent so the XAML
            // resolves against them. InitializeComponent must run before InitializePropertyFields
            // and the ruleBuilder settings because it assigns the named elements gridProperties
            // and ruleBuilder.
            this.Resources.MergedDictionaries.Add(SharedResourceDictionaryManager._me.SharedDictionary);
            this.DataContext = this;

            this.InitializeComponent();
            this.InitializePropertyFields();

            this.ruleBuilder.AddConfiguratorMenuVisibility = System.Windows.Visibility.Collapsed;
            this.ruleBuilder.AddComponentMenuVisibility = System.Windows.Visibility.Collapsed;
            this.ruleBuilder.AddNestedConfiguratorComponentMenuVisibility = System.Windows.Visibility.Collapsed;
            
        }

        private void InitializePropertyFields()
        {
            // The page has no parent. Because groups and fields receive their container through
            // the constructor, creation order must be page, then groups, then fields.
            this.PagePropertiesPage = new ConfiguratorPage(null);
            this.PagePropertiesPageControl = new XPage(this.PagePropertiesPage);
            this.GeneralGroup = new ConfiguratorGroup(this.PagePropertiesPage);
            this.OutputFieldsGroup = new ConfiguratorGroup(this.PagePropertiesPage);
            this.CADGroup = new ConfiguratorGroup(this.PagePropertiesPage);

            this.DrawingName = new TextField(this.GeneralGroup);
            this.DrawingNameControl = new XTextBox(this.DrawingName);

            this.FilePath = new TextField(this.GeneralGroup);
            // The SolidWorks filter is only the starting value; DrawingPropertyChanged replaces it
            // when a drawing with an Inventor parent is assigned.
            this.FilePathControl = new XTextBoxButton(this.FilePath, XTextBoxButton.ButtonBehaviorEnum.SelectFile, "Solidworks Drawing (*.slddrw)|*.slddrw");

            this.Enabled = new BooleanField(this.GeneralGroup);
            this.EnabledControl = new XCheckBox(this.Enabled);

            this.OutputFields = new ObjectField(this.OutputFieldsGroup);
            this.OutputFieldsControl = new XOutputFieldBox(this.OutputFields);

            this.SaveAsExtensions = new ObjectField(this.CADGroup);
            this.SaveAsExtensionsControl = new XSaveAsExtensionsBox(this.SaveAsExtensions);

            // This is the lowercase three-letter code of the UI culture, for example "eng" for
            // English, and every description tag below is registered under this one language.
            string langCode = Thread.CurrentThread.CurrentUICulture.ThreeLetterISOLanguageName.ToLower();

            LanguageTag tag = null;

            this.PagePropertiesPage.Name = Engine.Properties.Resources.CADDrawingPropertiesName;
            tag = new LanguageTag(Engine.Properties.Resources.CADDrawingPropertiesDesc,langCode);
            this.PagePropertiesPage.LocalizedDescriptions.Add(tag);

            this.GeneralGroup.Name = Engine.Properties.Resources.General;

            this.CADGroup.Name = Engine.Properties.Resources.CAD;
            this.OutputFieldsGroup.Name = Engine.Properties.Resources.OutputFieldsName;

            this.DrawingName.Name = Engine.Properties.Resources.Name;
            tag = new LanguageTag(Engine.Properties.Resources.ConfiguratorNameDesc, langCode);
            this.DrawingName.LocalizedDescriptions.Add(tag);

            //Bind DrawingName
            Binding binding = new Binding(Engine.XCADDrawingProperties.DrawingProperty.Name + "." + CADDrawing.NameProperty.Name);
            // The path Drawing.Name, with this panel as source, resolves through whichever drawing
            // is current. TwoWay with the PropertyChanged trigger writes each edit to the drawing
            // immediately rather than on focus loss.
            binding.Mode = BindingMode.TwoWay;
            binding.Source = this;
            binding.UpdateSourceTrigger = UpdateSourceTrigger.PropertyChanged;
            BindingOperations.SetBinding(this.DrawingName, TextField.ValueProperty, binding);

            this.FilePath.Name = Engine.Properties.Resources.FilepathName;
            tag = new LanguageTag(Engine.Properties.Resources.FilePathDesc, langCode);
            this.FilePath.LocalizedDescriptions.Add(tag);

            //Bind FilePath
            binding = new Binding(Engine.XCADDrawingProperties.DrawingProperty.Name + ".FilePath");
            binding.Mode = BindingMode.TwoWay;
            binding.Source = this;
            binding.UpdateSourceTrigger = UpdateSourceTrigger.PropertyChanged;
            BindingOperations.SetBinding(this.FilePath, TextField.ValueProperty, binding);

            this.Enabled.Name = Engine.Properties.Resources.EnabledName;
            tag = new LanguageTag(Engine.Properties.Resources.OutputEnabledDesc, langCode);
            this.Enabled.LocalizedDescriptions.Add(tag);

            //Bind Enabled
            binding = new Binding(Engine.XCADDrawingProperties.DrawingProperty.Name + ".Enabled");
            binding.Mode = BindingMode.TwoWay;
            binding.Source = this;
            binding.UpdateSourceTrigger = UpdateSourceTrigger.PropertyChanged;
            BindingOperations.SetBinding(this.Enabled, BooleanField.ValueProperty, binding);

            this.OutputFields.Name = Engine.Properties.Resources.OutputFieldsName;
            tag = new LanguageTag(Engine.Properties.Resources.OutputFieldsDesc, langCode);
            this.OutputFields.LocalizedDescriptions.Add(tag);

            //Bind OutputFields
            binding = new Binding(Engine.XCADDrawingProperties.DrawingProperty.Name + ".OutputFields");
            // OneWay means the field receives the drawing's output-field collection but never
            // assigns a value back to Drawing.OutputFields.
            binding.Mode = BindingMode.OneWay;
            binding.Source = this;
            binding.UpdateSourceTrigger = UpdateSourceTrigger.PropertyChanged;
            BindingOperations.SetBinding(this.OutputFields, ObjectField.ValueProperty, binding);
            this.OutputFieldsControl.RuleButtonClicked += new XOutputFieldBox.RuleButtonClickedEventHandler(OutputFieldsControl_RuleButtonClicked);

            this.SaveAsExtensions.Name = Engine.Properties.Resources.SaveAsExtensionsName;
            tag = new LanguageTag(Engine.Properties.Resources.SaveAsExtensionsDesc, langCode);
            this.SaveAsExtensions.LocalizedDescriptions.Add(tag);

            //Bind SaveAsExtensions
            binding = new Binding(Engine.XCADDrawingProperties.DrawingProperty.Name + "." + "SaveAsExtensions");
            // Unlike OutputFields, this binding is TwoWay, so a value set from the extensions
            // control is written back to Drawing.SaveAsExtensions.
            binding.Mode = BindingMode.TwoWay;
            binding.Source = this;
            binding.UpdateSourceTrigger = UpdateSourceTrigger.PropertyChanged;
            BindingOperations.SetBinding(this.SaveAsExtensions, ObjectField.ValueProperty, binding);

            // Only the page's ControlFrame is added to the XAML grid; the groups and field
            // controls built above are hosted inside it.
            this.gridProperties.Children.Add(this.PagePropertiesPage.ControlFrame);
        }

        /// <summary>
        /// Opens a modal rule editor in Function mode for one output field, scoped to the drawing's
        /// configurator. It assumes Drawing is set, because ParentConfigurator is read without a
        /// null check.
        /// </summary>
        private void OutputFieldsControl_RuleButtonClicked(IGenericOutputField outputField)
        {
            XRuleBuilderDialog ruleDialog = new XRuleBuilderDialog();
            ruleDialog.RuleBuilder.Configurator = this.Drawing.ParentConfigurator;
            ruleDialog.RuleBuilder.ParentObject = outputField;
            ruleDialog.RuleBuilder.Mode = XRuleBuilder.RuleBuilderModeEnum.Function;
            bool? result = ruleDialog.ShowDialog();
            // ShowDialog returns null, false or true, and GetValueOrDefault turns null into false.
            // Only a confirmed dialog overwrites ValueRuleCode; cancelling keeps the old rule.
            if (result.GetValueOrDefault() == true)
            {
                outputField.ValueRuleCode = ruleDialog.RuleBuilder.Text;
            }
        }

        /// <summary>
        /// Only Name changes are acted on; every other property name falls to default and is
        /// ignored.
        /// </summary>
        private void Drawing_PropertyChanged(object sender, PropertyChangedEventArgs e)
        {
            string propertyName = e.PropertyName;
            switch (propertyName)
            {
                case "Name":
                    this.NameChanged();
                    break;
                default:
                    break;
            }
        }

        /// <summary>
        /// Copies the drawing's current name into the Name field, and does nothing while no drawing
        /// is assigned.
        /// </summary>
        private void NameChanged()
        {
            if (this.Drawing != null)
            {

                this.DrawingName.Value = this.Drawing.Name;
               
            }
        }

    }
}
