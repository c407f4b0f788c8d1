/*
 * Edits one OutputAction's name on a small page built in code, with the name field two-way bound
 * to Action.Name, and hands the action to ruleBuilder. Setting Action detaches the name handler,
 * raises PropertyChanged, then reattaches and runs the handler.
 */
using System;
using System.ComponentModel;
using System.Threading;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Data;
using System.Windows.Media.Animation;

namespace Engine
{
    public class XActionProperties : XProperties, INotifyPropertyChanged
    {
        public static readonly DependencyProperty ActionProperty =
            DependencyProperty.Register("Action", typeof(OutputAction), typeof(XActionProperties),
            new FrameworkPropertyMetadata(new PropertyChangedCallback(ActionPropertyChanged)));
        public OutputAction Action
        {
            get { return (OutputAction)GetValue(ActionProperty); }
            set { SetValue(ActionProperty, value); }
        }
        /// <summary>
        /// The name handler is held off during the notification, then run once so the field shows
        /// the new action's Name. The new value, cast to IHierarchicalObject, becomes ruleBuilder's
        /// parent, null included.
        /// </summary>
        private static void ActionPropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {
            XActionProperties Ctrl = (XActionProperties)obj;

            Ctrl.RemoveFieldHandlers();
            Ctrl.NotifyPropertyChanged("Action");
            Ctrl.AddFieldHandlers();
            Ctrl.CallAllFieldHandlers();

            Ctrl.ruleBuilder.ParentObject = (IHierarchicalObject)e.NewValue;
        }

        /// <summary>
        /// Star sizing of 0.33 and 0.66 splits the space these two rows share about one to two; for
        /// example, 300 pixels gives roughly 100 to the properties and 200 to the animated row.
        /// ruleBuilder's configurator menu is collapsed.
        /// </summary>
        public XActionProperties()
        {
            Resources.MergedDictionaries.Add(SharedResourceDictionaryManager._me.SharedDictionary);
            DataContext = this;
            InitializeComponent();
            InitializePropertyFields();

            rowProperties.Height = new GridLength(0.33, GridUnitType.Star);
            rowAnimated.Height = new GridLength(0.66, GridUnitType.Star);
            ruleBuilder.AddConfiguratorMenuVisibility = System.Windows.Visibility.Collapsed;
        }
        
        private ConfiguratorPage PagePropertiesPage;
        private XPage PagePropertiesPageControl;

        private ConfiguratorGroup GeneralGroup;

        private TextField OutputName;
        private XTextBox OutputNameControl;
        /// <summary>
        /// One General group with a single name field. Handlers are attached after the binding
        /// exists and before the frame goes into gridProperties.
        /// </summary>
        private void InitializePropertyFields()
        {
            PagePropertiesPage = new ConfiguratorPage(null);
            PagePropertiesPageControl = new XPage(PagePropertiesPage);

            GeneralGroup = new ConfiguratorGroup(PagePropertiesPage);

            OutputName = new TextField(GeneralGroup);
            OutputNameControl = new XTextBox(OutputName);

            String UICulture = System.Threading.Thread.CurrentThread.CurrentUICulture.ThreeLetterISOLanguageName.ToLower();
            PagePropertiesPage.Name = Properties.Resources.OutputActionProperties;
            LanguageTag LTag = new LanguageTag(Properties.Resources.OutputActionPropertiesDesc, UICulture);
            PagePropertiesPage.LocalizedDescriptions.Add(LTag);

            GeneralGroup.Name = Properties.Resources.General;

            OutputName.Name = Properties.Resources.Name;
            LTag = new LanguageTag(Properties.Resources.ConfiguratorNameDesc, UICulture);
            OutputName.LocalizedDescriptions.Add(LTag);
            System.Windows.Data.Binding b = new System.Windows.Data.Binding("Action.Name");
            b.Mode = System.Windows.Data.BindingMode.TwoWay;
            b.Source = this;
            b.UpdateSourceTrigger = UpdateSourceTrigger.PropertyChanged;
            BindingOperations.SetBinding(OutputName, TextField.ValueProperty, b);

            AddFieldHandlers();

            gridProperties.Children.Add(PagePropertiesPage.ControlFrame);
        }

        private void AddFieldHandlers()
        {
            OutputName.ValueChanged += new ValueChangedEventHandler(OutputName_ValueChanged);
        }
        private void RemoveFieldHandlers()
        {
            // A newly built delegate still unsubscribes the one AddFieldHandlers attached, because
            // delegate removal matches on target and method.
            OutputName.ValueChanged -= new ValueChangedEventHandler(OutputName_ValueChanged);
        }
        private void CallAllFieldHandlers()
        {
            OutputName_ValueChanged(OutputName.Value, OutputName.Value);
        }
        /// <summary>
        /// Copies Action.Name back into the field after each change; with no action the field is
        /// left as is.
        /// </summary>
        private void OutputName_ValueChanged(object OldValue, object NewValue)
        {
            if (Action != null)
                OutputName.Value = Action.Name;
        }
    }
}
