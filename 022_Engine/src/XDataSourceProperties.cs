/*
 * Edits one DataSourceInfo through a property page built in code. Its name, connection string and
 * ODBC flag are two-way bound to ParentDataSource, and a test field's enabled state follows the
 * connection string. The connection-string button asks a helper for a new string and stores it on
 * the source. The test button loads a DataSet from the source and shows it when it has tables.
 * Unlike the group and action panels, this control derives from UserControl directly, raises its
 * own PropertyChanged, and keeps its single name handler attached for its whole life.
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
    /// <summary>
    /// Interaction logic for XDataSourceProperties.xaml
    /// </summary>
    public partial class XDataSourceProperties : System.Windows.Controls.UserControl, INotifyPropertyChanged
    {
        public event PropertyChangedEventHandler PropertyChanged;
        /// <summary>
        /// Raised by both property-changed callbacks with the property's name; it does nothing when
        /// no one has subscribed.
        /// </summary>
        public void NotifyPropertyChanged(String propertyName)
        {
            if (PropertyChanged != null)
                PropertyChanged(this, new PropertyChangedEventArgs(propertyName));
        }

        public static readonly DependencyProperty ConfiguratorProperty =
            DependencyProperty.Register("Configurator", typeof(ConfiguratorProject), typeof(XDataSourceProperties),
            new FrameworkPropertyMetadata(new PropertyChangedCallback(ConfiguratorPropertyChanged)));
        public virtual ConfiguratorProject Configurator
        {
            get { return (ConfiguratorProject)GetValue(ConfiguratorProperty); }
            set { SetValue(ConfiguratorProperty, value); }
        }
        /// <summary>
        /// Changing Configurator only raises PropertyChanged; no field in this panel is bound to
        /// it.
        /// </summary>
        private static void ConfiguratorPropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {
            XDataSourceProperties Ctrl = (XDataSourceProperties)obj;
            Ctrl.NotifyPropertyChanged("Configurator");
        }

        /// <summary>
        /// Defaults to null. A change only raises PropertyChanged; unlike the group panel, no
        /// handlers are detached or re-run.
        /// </summary>
        public static readonly DependencyProperty ParentDataSourceProperty =
            DependencyProperty.Register("ParentDataSource", typeof(DataSourceInfo), typeof(XDataSourceProperties),
            new PropertyMetadata(null, new PropertyChangedCallback(ParentDataSourcePropertyChanged)));
        public DataSourceInfo ParentDataSource
        {
            get { return (DataSourceInfo)GetValue(ParentDataSourceProperty); }
            set { SetValue(ParentDataSourceProperty, value); }
        }
        private static void ParentDataSourcePropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {
            XDataSourceProperties Ctrl = (XDataSourceProperties)obj;
            Ctrl.NotifyPropertyChanged("ParentDataSource");
        }

        /// <summary>
        /// Shared resources are merged before InitializeComponent. Fields are built last because
        /// they are added to gridProperties, the Grid declared in the markup.
        /// </summary>
        public XDataSourceProperties()
        {
            Resources.MergedDictionaries.Add(SharedResourceDictionaryManager._me.SharedDictionary);
            DataContext = this;
            InitializeComponent();
            InitializePropertyFields();
        }
        
        private ConfiguratorPage DataSourcePropertiesPage;
        private XPage DataSourcePropertiesPageControl;
        private ConfiguratorGroup GeneralGroup;

        private TextField DataSourceName;
        private XTextBox DataSourceNameControl;
        private TextField ConnectionString;
        private XTextBoxButton ConnectionStringControl;
        private BooleanField UseODBC;
        private XCheckBox UseODBCControl;
        private ObjectField TestDataSource;
        private XFieldButton TestDataSourceControl;

        /// <summary>
        /// Builds a page with no parent and one General group of four fields. Button and name
        /// handlers are wired before any binding is set.
        /// </summary>
        private void InitializePropertyFields()
        {
            DataSourcePropertiesPage = new ConfiguratorPage(null, Properties.Resources.DataSourcePropertiesName);
            DataSourcePropertiesPageControl = new XPage(DataSourcePropertiesPage);

            GeneralGroup = new ConfiguratorGroup(DataSourcePropertiesPage, Properties.Resources.General);

            DataSourceName = new TextField(GeneralGroup, Properties.Resources.Name);
            DataSourceNameControl = new XTextBox(DataSourceName);
            ConnectionString = new TextField(GeneralGroup, Properties.Resources.DataSourcePropertiesConnectionStringName);
            ConnectionStringControl = new XTextBoxButton(ConnectionString);
            UseODBC = new BooleanField(GeneralGroup, Properties.Resources.DataSourcePropertiesUseODBCName);
            UseODBCControl = new XCheckBox(UseODBC);
            TestDataSource = new ObjectField(GeneralGroup, Properties.Resources.TestDataSource);
            TestDataSourceControl = new XFieldButton(TestDataSource);

            ConnectionStringControl.ButtonClicked += new XTextBoxButton.ButtonClickedEventHandler(ConnectionStringControl_ButtonClicked);
            TestDataSourceControl.ButtonClicked += new XFieldButton.ButtonClickedEventHandler(TestDataSourceControl_ButtonClicked);
            DataSourceName.ValueChanged += new ValueChangedEventHandler(DataSourceName_ValueChanged);

            // Every description below is tagged with this lowercased three-letter language name,
            // for example "eng" for en-US.
            String UICulture = System.Threading.Thread.CurrentThread.CurrentUICulture.ThreeLetterISOLanguageName.ToLower();
            DataSourcePropertiesPage.Name = Properties.Resources.DataSourcePropertiesName;
            LanguageTag LTag = new LanguageTag(Properties.Resources.DataSourcePropertiesDesc, UICulture);
            DataSourcePropertiesPage.LocalizedDescriptions.Add(LTag);


            GeneralGroup.Name = Properties.Resources.General;
            DataSourceName.Name = Properties.Resources.Name;
            LTag = new LanguageTag(Properties.Resources.DataSourcePropertiesNameDesc, UICulture);
            DataSourceName.LocalizedDescriptions.Add(LTag);
            // These three bindings write edits to ParentDataSource on every field change and carry
            // changes made on the source back into the fields.
            System.Windows.Data.Binding b = new System.Windows.Data.Binding("ParentDataSource.Name");
            b.Mode = System.Windows.Data.BindingMode.TwoWay;
            b.Source = this;
            b.UpdateSourceTrigger = UpdateSourceTrigger.PropertyChanged;
            BindingOperations.SetBinding(DataSourceName, TextField.ValueProperty, b);

            ConnectionString.Name = Properties.Resources.DataSourcePropertiesConnectionStringName;
            LTag = new LanguageTag(Properties.Resources.DataSourcePropertiesConnectionStringDesc, UICulture);
            ConnectionString.LocalizedDescriptions.Add(LTag);
            b = new System.Windows.Data.Binding("ParentDataSource.ConnectionString");
            b.Mode = System.Windows.Data.BindingMode.TwoWay;
            b.Source = this;
            b.UpdateSourceTrigger = UpdateSourceTrigger.PropertyChanged;
            BindingOperations.SetBinding(ConnectionString, TextField.ValueProperty, b);

            UseODBC.Name = Properties.Resources.DataSourcePropertiesUseODBCName;
            LTag = new LanguageTag(Properties.Resources.DataSourcePropertiesUseODBCDesc, UICulture);
            UseODBC.LocalizedDescriptions.Add(LTag);
            b = new System.Windows.Data.Binding("ParentDataSource.UseODBC");
            b.Mode = System.Windows.Data.BindingMode.TwoWay;
            b.Source = this;
            b.UpdateSourceTrigger = UpdateSourceTrigger.PropertyChanged;
            BindingOperations.SetBinding(UseODBC, GenericField<bool>.ValueProperty, b);

            // A second, one-way binding on ParentDataSource.ConnectionString drives the test
            // field's Enabled property through StringIsNotNullOrEmptyConverter, so the test
            // button's state updates whenever the connection string changes.
            b = new System.Windows.Data.Binding("ParentDataSource.ConnectionString");
            b.Mode = System.Windows.Data.BindingMode.OneWay;
            b.Source = this;
            b.Converter = new StringIsNotNullOrEmptyConverter();
            b.UpdateSourceTrigger = UpdateSourceTrigger.PropertyChanged;
            BindingOperations.SetBinding(TestDataSource, GenericInputField<Object>.EnabledProperty, b);

            // The page frame becomes the only child of gridProperties, the sole element in the
            // markup.
            gridProperties.Children.Add(DataSourcePropertiesPage.ControlFrame);
        }

        /// <summary>
        /// val starts empty and is filled through the ref parameter. ConnectionString is set only
        /// when GetNewDBConnectionString returns true, and the two-way binding then shows the new
        /// string in the field.
        /// </summary>
        void ConnectionStringControl_ButtonClicked()
        {
            String val = "";
            if (UtilityFunctions.GetNewDBConnectionString(ref val))
                ParentDataSource.ConnectionString = val;
        }
        /// <summary>
        /// The modal dialog opens only when LoadDataset returns a DataSet with at least one table;
        /// a null result or a set with no tables shows nothing.
        /// </summary>
        void TestDataSourceControl_ButtonClicked()
        {
            System.Data.DataSet ds = UtilityFunctions.LoadDataset(ParentDataSource);
            if ((ds != null) && (ds.Tables.Count > 0))
            {
                DataSetDialog dlg = new DataSetDialog(ds);
                dlg.ShowDialog();
            }
        }
        /// <summary>
        /// Resets the field to ParentDataSource.Name after each change, so it shows the name the
        /// source holds; with no source the field is left alone.
        /// </summary>
        private void DataSourceName_ValueChanged(object OldValue, object NewValue)
        {
            if (ParentDataSource != null)
                DataSourceName.Value = ParentDataSource.Name;
        }
    }
}
