/*
 * Lists, adds and deletes the database data sources of a ConfiguratorProject and shows the
 * selected one in a properties panel. The window is its own DataContext, so the XAML binds to
 * Configurator.DataSources and ReturnsValue through the notifications raised here. Selecting an
 * entry hands its DataSourceInfo to the panel and records its name in DataSourceName. When
 * ReturnsValue is true, OK and Cancel are shown and set DialogResult, while Close only closes.
 */
using System;
using System.Collections.Generic;
using System.Windows;
using System.Windows.Controls;
using System.ComponentModel;

namespace Engine
{
    /// <summary>
    /// Interaction logic for ConfiguratorDataSourcesWindow.xaml
    /// </summary>
    public partial class ConfiguratorDataSourcesWindow : Window, INotifyPropertyChanged
    {
        #region PropertyChanged Events

        public event PropertyChangedEventHandler PropertyChanged;
        public void NotifyPropertyChanged(string propertyName)
        {
            if (PropertyChanged != null)
            {
                PropertyChanged(this, new PropertyChangedEventArgs(propertyName));
            }
        }

        #endregion

        /// <summary>
        /// The change callback also raises PropertyChanged for Configurator, so
        /// INotifyPropertyChanged listeners see the new project.
        /// </summary>
        public static readonly DependencyProperty ConfiguratorProperty = DependencyProperty.Register("Configurator", typeof(ConfiguratorProject), typeof(ConfiguratorDataSourcesWindow), new FrameworkPropertyMetadata(ConfiguratorPropertyChanged));
        public ConfiguratorProject Configurator
        {
            get { return (ConfiguratorProject)GetValue(ConfiguratorProperty); }
            set { SetValue(ConfiguratorProperty, value); }
        }
        private static void ConfiguratorPropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {
            ConfiguratorDataSourcesWindow window = (ConfiguratorDataSourcesWindow)obj;
            window.NotifyPropertyChanged("Configurator");
        }

        bool m_returnsValue = true;
        public bool ReturnsValue
        {
            get { return m_returnsValue; }
            set 
            { 
                m_returnsValue = value;
                NotifyPropertyChanged("ReturnsValue");
            }
        }

        string m_dataSourceName = "";
        /// <summary>
        /// Setting this selects the list entry whose Name equals the value, because the list uses
        /// Name as its SelectedValuePath. It needs listboxDataSources to exist, so it cannot be set
        /// before InitializeComponent.
        /// </summary>
        public string DataSourceName
        {
            get { return m_dataSourceName; }
            set 
            { 
                m_dataSourceName = value;
                listboxDataSources.SelectedValue = value;
            }
        }

        public ConfiguratorDataSourcesWindow(ConfiguratorProject MyConfigurator, bool ReturnValue)
        {
            // The shared dictionary and the DataContext are in place before InitializeComponent,
            // so resources and bindings are available while the XAML loads.
            Resources.MergedDictionaries.Add(SharedResourceDictionaryManager._me.SharedDictionary);
            this.DataContext = this;
            System.Diagnostics.Debug.Assert(!(MyConfigurator == null));
            // Configurator and ReturnsValue touch no controls, so they are safe to set before the
            // list box is created.
            Configurator = MyConfigurator;
            ReturnsValue = ReturnValue;
            this.Owner = UtilityFunctions.GetActiveWindow();
            InitializeComponent();
        }

        private void listboxResources_SelectionChanged(object sender, SelectionChangedEventArgs e)
        {
            // A cleared selection, for example after the last source is deleted, gives null. The
            // panel is then hidden and the name reset to an empty string.
            DataSourceInfo info = (DataSourceInfo)listboxDataSources.SelectedItem;
            dsProperties.ParentDataSource = info;
            if (info != null)
            {
                DataSourceName = info.Name;
                dsProperties.Visibility = System.Windows.Visibility.Visible;
            }
            else
            {
                DataSourceName = "";
                dsProperties.Visibility = System.Windows.Visibility.Hidden;
            }
        }

        private void btnAdd_Click(object sender, RoutedEventArgs e)
        {
            // The new source gets a name made unique within the project from the resource base
            // name, plus an empty connection string. It is added and selected before the
            // connection prompt, so it stays in the list even if that prompt is cancelled.
            DataSourceInfo newInfo = new DataSourceInfo(Configurator, Configurator.GetUniqueDataSourceName(Properties.Resources.DataSource, null), "");
            Configurator.DataSources.Add(newInfo);
            listboxDataSources.SelectedItem = newInfo;

            string connectionString = "";
            if (UtilityFunctions.GetNewDBConnectionString(ref connectionString))
            {
                newInfo.ConnectionString = connectionString;
            }
        }

        private void btnDelete_Click(object sender, RoutedEventArgs e)
        {
            try
            {
                // SelectedValue is the selected source's Name, so the source is looked up by that
                // name and removed. The first remaining source, if any, is then selected so the
                // panel keeps showing one.
                if (listboxDataSources.SelectedValue != null)
                {
                    DataSourceInfo info = Configurator.GetDataSourceByName((string)listboxDataSources.SelectedValue);
                    if (info != null)
                        Configurator.DataSources.Remove(info);
                    info = null;

                    if (Configurator.DataSources.Count > 0)
                        listboxDataSources.SelectedItem = Configurator.DataSources[0];
                }
            }
            catch (Exception ex)
            {
                MessageBox.Show(ex.Message, Properties.Resources.AppName, MessageBoxButton.OKCancel, MessageBoxImage.Exclamation);
            }
        }

        private void btnOK_Click(object sender, RoutedEventArgs e)
        {
            // Setting DialogResult is only valid when the window was opened with ShowDialog, and
            // it throws otherwise.
            DialogResult = true;
            Close();
        }

        private void btnCancel_Click(object sender, RoutedEventArgs e)
        {
            DialogResult = false;
            Close();
        }

        private void btnClose_Click(object sender, RoutedEventArgs e)
        {
            // Closing without setting DialogResult makes a modal ShowDialog return false.
            Close();
        }
    }
}
