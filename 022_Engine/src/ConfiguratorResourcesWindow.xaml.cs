/*
 * A dialog lists the resource files in a configurator package, previews the selected one and lets
 * the user add files, delete them or set one as the configurator icon. ConfiguratorResources is
 * read from the package again on every access. After each change to the package, PropertyChanged
 * is raised for it so the list box queries it again. Selection changes drive the preview through
 * UpdateImage. OK and Cancel set DialogResult, while Close only closes the window.
 */
using System;
using System.Windows;
using System.Windows.Controls;
using System.Collections.Generic;
using System.Linq;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.IO;

namespace Engine
{
    /// <summary>
    /// A window that allows user to perform file related operations on the 
    /// resources on a configurator.
    /// </summary>
    public partial class ConfiguratorResourcesWindow : Window, System.ComponentModel.INotifyPropertyChanged
    {
        #region Interface Definitions               
        public event System.ComponentModel.PropertyChangedEventHandler PropertyChanged;
        public void NotifyPropertyChanged(string propertyName) { if (this.PropertyChanged != null) this.PropertyChanged(this, new System.ComponentModel.PropertyChangedEventArgs(propertyName)); }
        #endregion

        #region Dependency Properties
        /// <summary>
        /// The callback raises both Configurator and ConfiguratorResources, because the resource
        /// list is derived from the configurator.
        /// </summary>
        public static readonly DependencyProperty ConfiguratorProperty =
            DependencyProperty.Register("Configurator", typeof(ConfiguratorProject), typeof(ConfiguratorResourcesWindow),
                new FrameworkPropertyMetadata(new PropertyChangedCallback(ConfiguratorResourcesWindow.ConfiguratorPropertyChanged)));

        public ConfiguratorProject Configurator
        {
            get
            {
                return (ConfiguratorProject)this.GetValue(ConfiguratorProperty);
            }
            set
            {
                this.SetValue(ConfiguratorProperty, value);
            }
        }

        private static void ConfiguratorPropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {
            ConfiguratorResourcesWindow o = (ConfiguratorResourcesWindow)obj;
            o.NotifyPropertyChanged("Configurator");
            o.NotifyPropertyChanged("ConfiguratorResources");
        }
        #endregion
         
        #region Public Properties
        public ConfigureSettingsClass ConfigureSettings
        {
            get { return ConfigureSettingsClass._me; }
        }
        /// <summary>
        /// Nothing is cached. Each read asks the package and returns a new collection.
        /// </summary>
        public ObservableCollection<string> ConfiguratorResources
        {
            get { return UtilityFunctions.GetConfiguratorResourcesFromPackage(this.Configurator); }
        }
        private string m_ResourceName = "";
        public string ResourceName
        {
            get { return this.m_ResourceName; }
            set { this.m_ResourceName = value; NotifyPropertyChanged("ResourceName"); }
        }
        private bool m_returnsValue = true;
        public bool ReturnsValue
        {
            get { return this.m_returnsValue; }
            set { this.m_returnsValue = value; NotifyPropertyChanged("ReturnsValue"); }
        }
        #endregion
        #region Constructors
        /// <summary>
        /// Configurator and the DataContext are set before InitializeComponent, so the first read
        /// of the list binding already sees the package. UpdateImage runs afterwards because viewer
        /// exists only once the XAML is loaded; with no selection it passes a null file name.
        /// </summary>
        public ConfiguratorResourcesWindow(ConfiguratorProject configurator, bool returnsValue)
        {
            this.Resources.MergedDictionaries.Add(SharedResourceDictionaryManager._me.SharedDictionary);
            this.DataContext = this;
            this.Configurator = configurator;
            this.Owner = UtilityFunctions.GetActiveWindow();
            InitializeComponent();
            this.ReturnsValue = returnsValue;
            UpdateImage();            
        }
        #endregion
        #region Private Event Handlers
        private void listboxResources_SelectionChanged(object sender, SelectionChangedEventArgs e)
        {
            UpdateImage();
        }
        /// <summary>
        /// Sets the resource to the currently selected item, if any.
        /// </summary>
        private void UpdateImage()
        {
            // viewer is null until InitializeComponent has connected it, so earlier calls do
            // nothing.
            if (viewer != null)
            {
                // With several items selected, SelectedItem is the first one selected, so only
                // that item is previewed. With no selection, null is passed.
                viewer.OpenViewerFile((string)listboxResources.SelectedItem, Configurator);

            }
        }

        private void btnAdd_Click(object sender, RoutedEventArgs e)
        {
            System.Windows.Forms.OpenFileDialog openFileDlg = new System.Windows.Forms.OpenFileDialog();
            openFileDlg.Multiselect = true;
            // The dialog allows several files at once, limited to gif, jpg, png, bmp and xaml
            // files.
            openFileDlg.Filter = "Resource Files(*.gif;*.jpg;*.png;*.bmp;*.xaml)|*.gif;*.jpg;*.png;*.bmp;*.xaml";
            System.Windows.Forms.DialogResult result = openFileDlg.ShowDialog();
            if (result == System.Windows.Forms.DialogResult.OK)
            {
                // The list is refreshed only when the add reports success.
                if (UtilityFunctions.AddResourcesToConfiguratorPackage(this.Configurator, openFileDlg.FileNames))
                {
                    NotifyPropertyChanged("ConfiguratorResources");
                    if (openFileDlg.FileNames.Count() > 0)
                    {
                        // The first added file is selected by its bare file name. This selects
                        // something only if the refreshed list holds an equal string.
                        this.listboxResources.SelectedItem = System.IO.Path.GetFileName(openFileDlg.FileNames[0]);                        
                    }
                }
            }
        }

        private void btnDelete_Click(object sender, RoutedEventArgs e)
        {
            Delete();
        }
        private void Delete()
        {
            try
            {
                if (this.listboxResources.SelectedValue != null)
                {
                    // The names are copied first, because clearing the selection below empties
                    // SelectedItems.
                    List<string> selectedValues = new List<string>();
                    foreach (object item in this.listboxResources.SelectedItems)
                    {
                        selectedValues.Add(item.ToString());
                    }
                    // Clearing the selection runs UpdateImage with no item, so the viewer is moved
                    // off the files about to be deleted. DoEvents then processes pending window
                    // messages before the deletion runs.
                    this.listboxResources.SelectedItem = null;
                    System.Windows.Forms.Application.DoEvents();
                    UtilityFunctions.DeleteResourcesFromConfiguratorPackage(this.Configurator, selectedValues.ToArray());
                }
            }
            catch (Exception ex)
            {
                // Errors are shown as a warning, and the deletion stops there.
                MessageBox.Show(ex.Message, Properties.Resources.AppName, MessageBoxButton.OKCancel, MessageBoxImage.Warning);
            }
            // The list is refreshed whether or not the deletion succeeded.
            NotifyPropertyChanged("ConfiguratorResources");
        }

        private void btnOK_Click(object sender, RoutedEventArgs e)
        {
            // Setting DialogResult works only when the window was opened with ShowDialog; on a
            // non-modal window it throws InvalidOperationException.
            this.DialogResult = true;
            this.Close();
        }

        private void btnCancel_Click(object sender, RoutedEventArgs e)
        {
            this.DialogResult = false;
            this.Close();
        }

        private void btnClose_Click(object sender, RoutedEventArgs e)
        {
            // Closes without setting DialogResult, so a modal caller receives false.
            this.Close();
        }
        #endregion
        private void menuSetAsConfiguratorIcon_Click(object sender, RoutedEventArgs e)
        {
            if (this.Configurator != null)
            {
                // SelectedValue here is the first selected name. It is null when nothing is
                // selected, which clears the icon.
                this.Configurator.IconFilename = (string)this.listboxResources.SelectedValue;
            }
            e.Handled = true;
        }
        private void menuDelete_Click(object sender, RoutedEventArgs e)
        {
            // Deletes the whole selection, which may be more than the item that was right-clicked.
            Delete();
            e.Handled = true;
        }
    }
}
