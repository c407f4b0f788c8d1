/*
 * Builds the advanced code page for a configurator: a property page listing referenced assembly
 * paths and imports, plus a rule builder in raw-code mode. The constructor builds the fields in
 * code and binds both lists two-way to this control's Configurator property, then moves the
 * prepared grid into the tab. Add-row requests from the two list controls append empty entries
 * straight to the configurator's collections. The browse button of a path row fills that row from
 * a file dialog. When Configurator changes, the rule builder is pointed at the new configurator.
 */
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Threading;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Data;

namespace Engine
{
    /// <summary>
    ///    Interaction logic for XAdvancedCodeProperties
    /// </summary>
    public class XAdvancedCodeProperties : XProperties
    {
        private ConfiguratorPage PagePropertiesPage;
        private XPage PagePropertiesPageControl;
        private ConfiguratorGroup ReferencesGroup;
        private ObjectField ReferencedAssemblies;
        private XPathBox ReferencedAssembliesControl;

        private ObjectField Imports;
        private XStringsBox ImportsControl;

        public XAdvancedCodeProperties()
        {
            this.Resources.MergedDictionaries.Add(SharedResourceDictionaryManager._me.SharedDictionary);

            // DataContext is the control itself, so bindings in its XAML resolve against its own
            // properties such as Configurator.
            this.DataContext = this;
            InitializeComponent();
            // Keeps ruleBuilder.ParentObject in step with Configurator each time that property is
            // reported as changed.
            this.PropertyChanged += new PropertyChangedEventHandler(XConfiguratorProperties_PropertyChanged);

            InitializePropertyFields();

            //put the properties into the scrollviewer for display
            gridOutsideTab.Children.Remove(gridWithStuff);
            // The grid must leave its old panel first, because a WPF element can have only one
            // parent and Add would throw otherwise.
            gridInsideTab.Children.Add(gridWithStuff);

            this.tabControlProperties.Visibility = Visibility.Visible;
        }

        private void XConfiguratorProperties_PropertyChanged(object sender, PropertyChangedEventArgs e)
        {
            if (e.PropertyName == "Configurator")
            {
                ruleBuilder.ParentObject = Configurator;
            }
        }

        private void InitializePropertyFields()
        {
            // The page has no parent configurator; it only hosts the two fields shown in this
            // control.
            PagePropertiesPage = new ConfiguratorPage(null);
            PagePropertiesPageControl = new XPage(PagePropertiesPage);

            ReferencesGroup = new ConfiguratorGroup(PagePropertiesPage);

            ReferencedAssemblies = new ObjectField(ReferencesGroup);
            ReferencedAssembliesControl = new XPathBox(ReferencedAssemblies);

            Imports = new ObjectField(ReferencesGroup);
            ImportsControl = new XStringsBox(Imports);

            ReferencedAssembliesControl.ButtonClicked += new XPathBox.ButtonClickedEventHandler(ReferencedAssembliesControl_ButtonClicked);
            ReferencedAssembliesControl.AddRowRequested += new XPathBox.AddRowRequestedEventHandler(ReferencedAssembliesControl_AddRowRequested);
            ImportsControl.AddRowRequested += new XStringsBox.AddRowRequestedEventHandler(ImportsControl_AddRowRequested);

            // Descriptions are tagged with the current UI culture's three-letter language code in
            // lower case, for example eng under English.
            string isoLang = Thread.CurrentThread.CurrentUICulture.ThreeLetterISOLanguageName.ToLower();

            PagePropertiesPage.Name = Engine.Properties.Resources.AdvancedCodePropertiesName;
            LanguageTag langTag = new LanguageTag(Engine.Properties.Resources.AdvancedCodePropertiesDesc, isoLang);
            PagePropertiesPage.LocalizedDescriptions.Add(langTag);

            ReferencesGroup.Name = Engine.Properties.Resources.References;

            ReferencedAssemblies.Name = Engine.Properties.Resources.ReferencedAssembliesName;
            langTag = new LanguageTag(Engine.Properties.Resources.ReferencedAssembliesDesc, isoLang);
            ReferencedAssemblies.LocalizedDescriptions.Add(langTag);

            // The path starts at this control, so when Configurator is replaced and reported as
            // changed, the binding follows the new configurator's list. The PropertyChanged
            // trigger pushes each edit back at once.
            Binding bind = new Binding("Configurator.ReferencedAssemblyPaths");
            bind.Mode = BindingMode.TwoWay;
            bind.Source = this;
            bind.UpdateSourceTrigger = UpdateSourceTrigger.PropertyChanged;
            BindingOperations.SetBinding(ReferencedAssemblies, GenericField<object>.ValueProperty, bind);

            Imports.Name = Engine.Properties.Resources.ImportsName;
            langTag = new LanguageTag(Engine.Properties.Resources.ImportsDesc, isoLang);
            Imports.LocalizedDescriptions.Add(langTag);

            bind = new Binding("Configurator.Imports");
            bind.Mode = BindingMode.TwoWay;
            bind.Source = this;
            bind.UpdateSourceTrigger = UpdateSourceTrigger.PropertyChanged;
            BindingOperations.SetBinding(Imports, GenericField<object>.ValueProperty, bind);

            ruleBuilder.Mode = XRuleBuilder.RuleBuilderModeEnum.RawCode;
            ruleBuilder.BindToPropertyName = "RawCode";

            // The page's ControlFrame is what gets shown in gridProperties.
            gridProperties.Children.Add(PagePropertiesPage.ControlFrame);
        }

        private void ImportsControl_AddRowRequested()
        {
            // Adds an empty entry to the configurator's list; Configurator must not be null here.
            Configurator.Imports.Add(new StringClass());
        }

        private void ReferencedAssembliesControl_AddRowRequested()
        {
            Configurator.ReferencedAssemblyPaths.Add(new StringClass());
        }

        private void MyBase_PropertyChanged(object sender, PropertyChangedEventArgs e)
        {
            if (e.PropertyName == "Configurator")
            {
                ruleBuilder.ParentObject = Configurator;
            }
        }

        private void ReferencedAssembliesControl_ButtonClicked(StringClass stringClass)
        {
            Microsoft.Win32.OpenFileDialog ofd = new Microsoft.Win32.OpenFileDialog();
            ofd.Filter = "Component files (*.exe;*.dll;)|*.exe;*.dll";

            // ShowDialog returns false on cancel, which leaves the row's value unchanged.
            bool? ret = ofd.ShowDialog();
            if (ret.Value)
            {
                stringClass.Value = ofd.FileName;
            }
        }
    }
}
