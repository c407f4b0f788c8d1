/*
 * Gives one output a property page and keeps the page in step with that output. Changing the
 * Output dependency property moves the PropertyChanged subscription from the old output to the new
 * one. It also points the rule builder at the new output and picks the file filter from the
 * output's exact type. The constructor builds a general group (name, file path, enabled) and a
 * fields group. Each field is bound two-way through this control's Output property, so edits go
 * straight to whichever output is set. Rule buttons in the field list open a separate rule builder
 * dialog, and delete requests detach user-defined fields from their output.
 */
using System;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Linq;
using System.Runtime.CompilerServices;
using System.Security.AccessControl;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Data;
using System.Windows.Media.Animation;

namespace Engine
{
	/// <summary>
	/// Control to manage the properties of an Output.
	/// </summary>
	public class XOutputProperties : XProperties
	{		
		#region PROPERTIES

		/// <summary>
		/// Registered with a change callback, so every replacement of the edited output runs
		/// OutputPropertyChanged, which rewires the events and the file filter.
		/// </summary>
		public static readonly DependencyProperty OutputProperty = DependencyProperty.Register("Output", typeof(IOutput), typeof(XOutputProperties), new FrameworkPropertyMetadata(new PropertyChangedCallback(OutputPropertyChanged)));
		public IOutput Output {
			get { return (IOutput)GetValue(OutputProperty); }
			set { SetValue(OutputProperty, value); }
		}
		
		/// <summary>
		/// The handler is removed from the old output before it is added to the new one, so a
		/// control reused for many outputs listens to only one at a time. Setting the same instance
		/// again does not raise this callback.
		/// </summary>
		private static void OutputPropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e) {
			XOutputProperties d = (XOutputProperties)obj;
			IOutput oldVal = ((IOutput)e.OldValue);
			if (oldVal != null)
				oldVal.PropertyChanged -= d.Output_PropertyChanged;

			d.NotifyPropertyChanged("Output"); // Just in case somebody is bound to it.

			IOutput newVal = ((IOutput)e.NewValue);
			if (newVal != null)
				newVal.PropertyChanged += d.Output_PropertyChanged;
			// The rule builder receives the new value even when it is null, so clearing Output
			// also clears the builder's parent object.
			d.ruleBuilder.ParentObject = ((IHierarchicalObject)(e.NewValue));

			//Sets the filter for the file path browse menu depending on the file type
			if (newVal != null) 
			{
				// The match is on the exact type, so a subclass of OutputExcel or OutputWord falls
				// through to the empty filter. The filter strings use the file dialog form
				// description|pattern.
				if (newVal.GetType().Equals(typeof(OutputExcel)))
				{
					d.FilePathControl.Filter = "Excel Workbook (*.xlsx)|*.xlsx";}
				else if (newVal.GetType().Equals(typeof(OutputWord)))
            {
            	d.FilePathControl.Filter = "Word Document (*.docx)|*.docx";}
            else
            {
            	d.FilePathControl.Filter = "";}
            }	
		}

		#endregion

		#region FIELDS/CONTROLS

		private ConfiguratorPage PagePropertiesPage;
		private XPage PagePropertiesPageControl;
		private ConfiguratorGroup GeneralGroup;
		private ConfiguratorGroup OutputFieldsGroup;
		private TextField OutputName;
		private XTextBox OutputNameControl;
		private TextField FilePath;
		private XTextBoxButton FilePathControl;
		private BooleanField Enabled;
		private XCheckBox EnabledControl;
		private ObjectField OutputFields;
		private XOutputFieldBox OutputFieldsControl;
		
		#endregion

		#region CONSTRUCTION

		/// <summary>
		/// DataContext is the control itself, so bindings resolve against its Output property. The
		/// rule builder's add-configurator, add-component and nested-component menus are hidden
		/// once the fields are built.
		/// </summary>
		public XOutputProperties()
		{
			// Merge in the resource dictionary for shared resources.
			Resources.MergedDictionaries.Add(SharedResourceDictionaryManager._me.SharedDictionary);
			
			DataContext = this;
			InitializeComponent();
			InitializePropertyFields();
			this.ruleBuilder.AddConfiguratorMenuVisibility = System.Windows.Visibility.Collapsed;
			this.ruleBuilder.AddComponentMenuVisibility = System.Windows.Visibility.Collapsed;
			this.ruleBuilder.AddNestedConfiguratorComponentMenuVisibility = System.Windows.Visibility.Collapsed;
		}
		
		private void InitializePropertyFields()
		{
			PagePropertiesPage = new ConfiguratorPage(null);
			PagePropertiesPageControl = new XPage(PagePropertiesPage);
			GeneralGroup = new ConfiguratorGroup(PagePropertiesPage);
			OutputFieldsGroup = new ConfiguratorGroup(PagePropertiesPage);
			OutputName = new TextField(GeneralGroup);
			OutputNameControl = new XTextBox(OutputName);
			FilePath = new TextField(GeneralGroup);
			FilePathControl = new XTextBoxButton(FilePath, XTextBoxButton.ButtonBehaviorEnum.SelectFile);
			Enabled = new BooleanField(GeneralGroup);
			EnabledControl = new XCheckBox(Enabled);
			OutputFields = new ObjectField(OutputFieldsGroup);
			OutputFieldsControl = new XOutputFieldBox(OutputFields);


			OutputFieldsControl.OnRequestDeleteRows += OutputFieldsControl_OnRequestDeleteRows;
			// This is the three-letter ISO name in lower case, for example "eng" for an English
			// UI. It tags every localized description added below.
			string currentCIso = System.Threading.Thread.CurrentThread.CurrentUICulture.ThreeLetterISOLanguageName.ToLower();

			//StartXSchemaPropertiesPage
			PagePropertiesPage.Name = Properties.Resources.OutputPropertiesName;
			LanguageTag t = new LanguageTag(Properties.Resources.OutputPropertiesDesc, currentCIso);
			PagePropertiesPage.LocalizedDescriptions.Add(t);
			
			GeneralGroup.Name = Properties.Resources.General;
			OutputFieldsGroup.Name = Properties.Resources.OutputFieldsName;
			
			OutputName.Name = Properties.Resources.Name;
			t = new LanguageTag(Properties.Resources.ConfiguratorNameDesc, currentCIso);
			OutputName.LocalizedDescriptions.Add(t);
			// Each field binds to a path under Output on this control, two-way and updated on
			// every change, so typing writes to the output at once. While Output is null, the path
			// resolves to nothing.
			Binding myBinding = new Binding("Output.Name");
			myBinding.Mode = BindingMode.TwoWay;
			myBinding.Source = this;
			myBinding.UpdateSourceTrigger = UpdateSourceTrigger.PropertyChanged;
			BindingOperations.SetBinding(OutputName, TextField.ValueProperty, myBinding);

			FilePath.Name = Properties.Resources.FilepathName;
			t = new LanguageTag(Properties.Resources.FilePathDesc, currentCIso);
			FilePath.LocalizedDescriptions.Add(t);
			myBinding = new Binding("Output.FilePath");
			myBinding.Mode = BindingMode.TwoWay;
			myBinding.Source = this;
			myBinding.UpdateSourceTrigger = UpdateSourceTrigger.PropertyChanged;
			BindingOperations.SetBinding(FilePath, TextField.ValueProperty, myBinding);

			Enabled.Name = Properties.Resources.EnabledName;
			t = new LanguageTag(Properties.Resources.OutputEnabledDesc, currentCIso);
			Enabled.LocalizedDescriptions.Add(t);
			// OutputProperty.Name is "Output", so this path is "Output.Enabled", the same form as
			// the other paths.
			myBinding = new Binding(OutputProperty.Name + ".Enabled");
			myBinding.Mode = BindingMode.TwoWay;
			myBinding.Source = this;
			myBinding.UpdateSourceTrigger = UpdateSourceTrigger.PropertyChanged;
			BindingOperations.SetBinding(Enabled, BooleanField.ValueProperty, myBinding);
			
			OutputFields.Name = Properties.Resources.OutputFieldsName;
			t = new LanguageTag(Properties.Resources.OutputFieldsDesc, currentCIso);
			OutputFields.LocalizedDescriptions.Add(t);
			myBinding = new Binding("Output.OutputFields");
			myBinding.Mode = BindingMode.TwoWay;
			myBinding.Source = this;
			myBinding.UpdateSourceTrigger = UpdateSourceTrigger.PropertyChanged;
			BindingOperations.SetBinding(OutputFields, ObjectField.ValueProperty, myBinding);
			
			OutputFieldsControl.RuleButtonClicked += OutputFieldsControl_RuleButtonClicked;

			// By adding the properties controls base frame we wire up all the events and sections added to the xschema properties
			// so that they are properly hooked up with the underlying ddescriptor schema.
			this.gridProperties.Children.Add(PagePropertiesPage.ControlFrame);
		}

		
		/// <summary>
		/// Walks the requested rows from last to first. Only user-defined IGenericOutputField items
		/// are detached, by clearing ParentOutput. Built-in fields and items of other types are
		/// left in place.
		/// </summary>
		private void OutputFieldsControl_OnRequestDeleteRows(ObservableCollection<Object> itemsToDelete)
		{
			for(int i = itemsToDelete.Count - 1; i >=0; i--){
				IGenericOutputField outputField = itemsToDelete[i] as IGenericOutputField;
				if (outputField != null) {
					if (outputField.UserDefined)
					{
						outputField.ParentOutput = null;
						// Deleting the element will remove this from the parent hence
						// Output classes will remove event handlers.
						outputField = null;
					}
				}
			}
		}


		/// <summary>
		/// Opens a modal rule builder in Function mode, scoped to the output's configurator and the
		/// clicked field. The rule text goes to ValueRuleCode only when the dialog returns true, so
		/// cancelling or closing it keeps the old rule.
		/// </summary>
		private void OutputFieldsControl_RuleButtonClicked(IGenericOutputField outputField)
		{
			//Edits the rule in an external rulebuilder instead of the small one in the bottom of the properties page
			//which is slightly more cumbersome to access.
			XRuleBuilderDialog rb = new XRuleBuilderDialog();
			rb.RuleBuilder.Configurator = this.Output.ParentConfigurator;
			rb.RuleBuilder.ParentObject = outputField;
			rb.RuleBuilder.Mode = XRuleBuilder.RuleBuilderModeEnum.Function;
			if (rb.ShowDialog() == true)
				outputField.ValueRuleCode = rb.RuleBuilder.Text;
		}

		#endregion

		#region SERIALIZATION
		/// <summary>
		/// Only Name is handled here; every other property change on the output is ignored.
		/// </summary>
		private void Output_PropertyChanged(object sender, PropertyChangedEventArgs e) {
			switch (e.PropertyName) {
				case "Name":
					NameChanged();
					break;
			}
		}
		/// <summary>
		/// Called when the name is changed on the parent Output object
		/// </summary>
		private void NameChanged() {
			// Copies the output's current name into the name field, and does nothing while no
			// output is set.
			if (Output != null)
				OutputName.Value = Output.Name;
		}
		#endregion

	}
}
