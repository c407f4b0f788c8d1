/*
 * A dialog window that acts as its own DataContext and gathers a project name, a target directory
 * and a project-folder choice. Each name is coerced as it is set. A rooted directory enables OK
 * and is saved in the per-user registry, and the saved folder is read back when the dialog is next
 * built. OK runs CreateConfigurator, which validates the input and can create a project folder
 * with a results subfolder. It then builds a starter ConfiguratorProject and writes its package.
 * DialogResult becomes true and Configurator holds the project only when all of this succeeds.
 */
using System;
using System.Windows;
using System.Windows.Controls;
using System.IO;
using System.ComponentModel;
using Microsoft.Win32;

namespace Engine
{
    /// <summary>
    /// Interaction logic for NewConfiguratorDialog.xaml
    /// </summary>
    public partial class NewConfiguratorDialog : Window, INotifyPropertyChanged
    {
        public event PropertyChangedEventHandler PropertyChanged;
        /// <summary>
        /// Does nothing while no handler is subscribed.
        /// </summary>
        public void NotifyPropertyChanged(string propertyName)
        {
            if (PropertyChanged != null)
                PropertyChanged(this, new PropertyChangedEventArgs(propertyName));
        }

        public string ConfiguratorName
        {
            get { return (string)GetValue(ConfiguratorNameProperty); }
            set { SetValue(ConfiguratorNameProperty, value); }
        }
        /// <summary>
        /// The default name comes from the resources and also passes through the coerce callback,
        /// so ConfiguratorName always holds the coerced form.
        /// </summary>
        public static readonly DependencyProperty ConfiguratorNameProperty =
            DependencyProperty.Register("ConfiguratorName", typeof(string), typeof(NewConfiguratorDialog),
            new PropertyMetadata(Properties.Resources.DefaultConfiguratorName ,new PropertyChangedCallback(ConfiguratorNamePropertyChanged), new CoerceValueCallback(NamePropertyCoerce)));

        /// <summary>
        /// Raises PropertyChanged as well, because the window binds to itself. When the coerced
        /// value differs from what was typed, the corrected text is written back into tbName.
        /// Because the binding updates on each keystroke, the box is corrected while the user
        /// types. The equality check stops this write-back from looping.
        /// </summary>
        static void ConfiguratorNamePropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {
            NewConfiguratorDialog hole = (NewConfiguratorDialog)obj;

            hole.NotifyPropertyChanged("ConfiguratorName");

            if (hole.tbName.Text != hole.ConfiguratorName)
                hole.tbName.Text = (string)e.NewValue;
        }

        /// <summary>
        /// Runs on every assignment, before the value is stored and before the changed callback
        /// sees it.
        /// </summary>
        static string NamePropertyCoerce(DependencyObject sender, object value)
        {
            return UtilityFunctions.NamifyString((string)value, "_");
        }

        /// <summary>
        /// Remains null until creation builds a project, and is reset to null when writing the
        /// package fails.
        /// </summary>
        ConfiguratorProject m_configurator = null;
        public ConfiguratorProject Configurator 
        {
            get { return m_configurator; }
            set 
            { 
                m_configurator = value; 
                NotifyPropertyChanged("Configurator"); 
            }
        }

        /// <summary>
        /// Defaults to true, so a dedicated project folder is made unless the box is unchecked.
        /// </summary>
        bool m_createProjectFolder = true;
        public bool CreateProjectFolder 
        {
            get { return m_createProjectFolder; }
            set 
            { 
                m_createProjectFolder = value; 
                NotifyPropertyChanged("CreateProjectFolder"); 
            }
        }

        string m_configuratorDirectory = "";
        public string ConfiguratorDirectory 
        {
            get { return m_configuratorDirectory; }
            set 
            { 
                m_configuratorDirectory = value; 
                NotifyPropertyChanged("ConfiguratorDirectory"); 

                // Only a rooted path enables OK. For example, "C:\Work" enables it and "Work"
                // disables it. The setter uses btnOK, so it must not run before
                // InitializeComponent. Each rooted value is saved to the registry straight away,
                // even if the dialog is later cancelled.
                btnOK.IsEnabled = Path.IsPathRooted(value);

                if (Path.IsPathRooted(value))
                {
                    RegistryKey key = Registry.CurrentUser.CreateSubKey("Software\\Aldevel\\KBMAX");
                    if (key != null)
                    {
                        key.SetValue("DefaultConfiguratorFolder", value);
                    }
                }
            
            }
        }

        public NewConfiguratorDialog()
        {
            // The shared dictionary is merged before InitializeComponent so that the XAML can
            // resolve its resources. The saved folder is loaded after InitializeComponent because
            // the ConfiguratorDirectory setter needs btnOK.
            this.Resources.MergedDictionaries.Add(SharedResourceDictionaryManager._me.SharedDictionary);
            DataContext = this;
            Owner = UtilityFunctions.GetActiveWindow();
            InitializeComponent();
            RegistryKey key = Registry.CurrentUser.OpenSubKey("Software\\Aldevel\\KBMAX");
            // When the key is missing, the directory stays empty and OK keeps its default state.
            // The empty-directory check in CreateConfigurator covers that case.
            if (key != null)
            {
                string value = (string)key.GetValue("DefaultConfiguratorFolder");
                ConfiguratorDirectory = value;
            }
        }

        private void btnOK_Click(object sender, RoutedEventArgs e)
        {
            // On failure the dialog stays open so the user can correct the input and try again.
            if (CreateConfigurator() == true)
            {
                DialogResult = true;
                Close();
            }
        }


        /// <summary>
        /// Returns true only after the package has been written. Each validation or IO failure
        /// shows its own message and returns false. The outer catch turns any other exception into
        /// an error box that carries the exception.
        /// </summary>
        bool CreateConfigurator()
        {
            try
            {
                if (string.IsNullOrEmpty(ConfiguratorName) == true)
                {
                    MessageBox.Show(Properties.Resources.ConfiguratorNameCannotBeEmpty, Properties.Resources.AppName, MessageBoxButton.OK, MessageBoxImage.Error);
                    return false;
                }
                if (string.IsNullOrEmpty(ConfiguratorDirectory) == true)
                {
                    MessageBox.Show(Properties.Resources.ConfiguratorDirectoryCannotBeEmpty, Properties.Resources.AppName, MessageBoxButton.OK, MessageBoxImage.Error);
                    return false;
                }

                string results_path = "";
                string config_dir = "";
                string config_path = "";

                if (CreateProjectFolder == true)
                {
                    // With a project folder, the file is placed at directory\name\name.kbc. For
                    // example, "C:\Work" and "Pump" give "C:\Work\Pump\Pump.kbc".
                    config_dir = Path.Combine(ConfiguratorDirectory, ConfiguratorName);
                    config_path = Path.Combine(config_dir, ConfiguratorName + ".kbc");
                    if (File.Exists(config_path) == true)
                    {
                        CustomMessageBox message_box = new CustomMessageBox(Properties.Resources.ConfiguratorAlreadyExists + config_path + System.Environment.NewLine  + System.Environment.NewLine + Properties.Resources.WantToOverwrite,
                            Properties.Resources.AppName, CustomMessageBox.CustomMessageBoxIconEnum.Error, new string[] { Properties.Resources.OK, Properties.Resources.Cancel });
                        // Choosing OK continues, and the later package write goes to the same
                        // existing path; Cancel or closing the box stops.
                        if (message_box.ShowDialog() != Properties.Resources.OK)
                            return false;
                    }

                    // Creation stops if the project folder cannot be made, because the package
                    // file has to go inside it.
                    if (Directory.Exists(config_dir) == false)
                    {

                        try
                        {
                            DirectoryInfo info = Directory.CreateDirectory(config_dir);
                            if (info == null)
                            {
                                CustomMessageBox message_box = new CustomMessageBox(Properties.Resources.CouldNotCreatePath, Properties.Resources.AppName, CustomMessageBox.CustomMessageBoxIconEnum.Error, new string[] { Properties.Resources.OK });
                                message_box.ShowDialog();

                                return false;
                            }
                        }
                        catch (Exception ex)
                        {
                            MessageBox.Show(ex.Message, Properties.Resources.AppName, MessageBoxButton.OK, MessageBoxImage.Error);
                            return false;
                        }
                    }
                    // A failure to create the results subfolder only shows a warning. Creation
                    // goes on, and results_path is still stored in the project even if the folder
                    // does not exist.
                    results_path = Path.Combine(config_dir, Properties.Resources.ResultsFolderName);
                    if (Directory.Exists(results_path) == false)
                    {
                        try
                        {
                            DirectoryInfo info = Directory.CreateDirectory(results_path);
                            if (info == null)
                            {
                                CustomMessageBox message_box = new CustomMessageBox(Properties.Resources.CouldNotCreatePath, Properties.Resources.AppName, CustomMessageBox.CustomMessageBoxIconEnum.Warning, new string[] {Properties.Resources.OK});
                                message_box.ShowDialog();
                            }
                        }
                        catch (Exception ex)
                        {
                            string txt = ex.Message;
                            CustomMessageBox message_box = new CustomMessageBox(txt, Properties.Resources.AppName, CustomMessageBox.CustomMessageBoxIconEnum.Warning, new string[] { Properties.Resources.OK });
                            message_box.ShowDialog();
                        }
                    }
                }
                else
                {
                    // Without a project folder, the file goes directly into the chosen directory
                    // and no results subfolder is made. results_path stays empty, and that empty
                    // value is what gets stored.
                    config_path = Path.Combine(ConfiguratorDirectory, ConfiguratorName + ".kbc");
                    config_dir = ConfiguratorDirectory;
                    // An existing package is overwritten only after the same confirmation as in
                    // the project-folder branch.
                    if (File.Exists(config_path) == true)
                    {
                        CustomMessageBox message_box = new CustomMessageBox(Properties.Resources.ConfiguratorAlreadyExists + config_path + System.Environment.NewLine  + System.Environment.NewLine + Properties.Resources.WantToOverwrite,
                            Properties.Resources.AppName, CustomMessageBox.CustomMessageBoxIconEnum.Error, new string[] { Properties.Resources.OK, Properties.Resources.Cancel });
                        if (message_box.ShowDialog() != Properties.Resources.OK)
                            return false;
                    }
                }

                // The project is given one page with one group holding one text field before it is
                // written, so the starter package is never empty.
                Configurator = new ConfiguratorProject(null, config_path, FileExtensions.KBAppEnum.Create, ConfiguratorName);
                Configurator.Initializing = false;
                Configurator.AddPage().AddGroup().AddTextField();
                Configurator.PathToResults.Value = results_path;
                if (ConfiguratorIO.WriteConfiguratorPackage(Configurator, config_path) == false)
                {
                    // The reference is cleared so that a caller reading Configurator after a
                    // failed write gets null.
                    Configurator = null;
                    GC.Collect();
                    return false;
                }

                // Runs only after the package exists. The company logo is added only when a logo
                // path is set in the settings.
                if (string.IsNullOrEmpty(ConfigureSettingsClass._me.CompanyLogoPath) == false)
                    UtilityFunctions.AddResourcesToConfiguratorPackage(Configurator, new string[] { ConfigureSettingsClass._me.CompanyLogoPath });

                return true;
            }
            catch (Exception ex)
            {
                CustomMessageBox message_box = new CustomMessageBox(Properties.Resources.ErrorCreatingConfigurator + "\r\n" + ex.Message, Properties.Resources.AppName, CustomMessageBox.CustomMessageBoxIconEnum.Error, new string[] { Properties.Resources.OK }, ex);
                message_box.ShowDialog();
                return false;
            }
        }

        private void btnCancel_Click(object sender, RoutedEventArgs e)
        {
            // Closes without creating anything, and DialogResult false tells the caller to ignore
            // Configurator.
            DialogResult = false;
            Close();
        }
    }
}
