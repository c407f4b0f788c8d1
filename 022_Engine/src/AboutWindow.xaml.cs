/*
 * An about window that binds its TextBlocks to its own FullName, Version and SerialNumber
 * properties, with the window itself as DataContext. The name and version come from the entry
 * assembly. The serial number comes from the held SecureLicense, or a fixed mask when none is
 * held. DisableLicense finds the machine-wide license file by the running Application's type, then
 * releases the license through SecureLicenseManager and shuts the application down on success.
 */
using System;
using System.ComponentModel;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Data;
using System.Windows.Input;
using System.Reflection;
using DeployLX.Licensing.v3;
using System.Diagnostics;

namespace Engine
{
    /// <summary>
    /// Interaction logic for AboutWindow.xaml
    /// </summary>
    public partial class AboutWindow : Window, INotifyPropertyChanged
    {
        #region Binding Members
        #region INotifyPropertyChanged implementation
        public event PropertyChangedEventHandler PropertyChanged;

        /// <summary>
        /// Raising this with a bound property's name makes its TextBlock read the value again. With
        /// no subscribers it does nothing.
        /// </summary>
        public void NotifyPropertyChanged(string propertyName)
        {
            if (PropertyChanged != null)
                PropertyChanged(this, new PropertyChangedEventArgs(propertyName));
        }
        #endregion
        public string FullName
        {
            get 
            {

                // Reads the first AssemblyProductAttribute of the entry assembly. If that assembly
                // has none, indexing the empty array throws IndexOutOfRangeException.
                return ((AssemblyProductAttribute)Assembly.GetEntryAssembly().GetCustomAttributes(typeof(AssemblyProductAttribute), false)[0]).Product;
            }
        }

        public string Version
        {
            get
            {
                return Assembly.GetEntryAssembly().GetName().Version.ToString();
            }
        }

        public string SerialNumber
        {
            get
            {
                // The mask is shown whenever no license object is held.
                if(m_license != null)
                    return m_license.SerialNumber;
                else
                    return "XX-XXXX-XXXX-XXXX-XXXX";
            }

        }

        #endregion 

        private void AboutWindow_MouseDown(object sender, MouseButtonEventArgs e)
        {
        }

        

        SecureLicense m_license = null;
        /// <summary>
        /// Constructor
        /// </summary>
        public AboutWindow()
        {
            //register shared resource dictionary
            this.Resources.MergedDictionaries.Add(SharedResourceDictionaryManager._me.SharedDictionary);
            // This is set before InitializeComponent so that the XAML bindings resolve against
            // this window's properties.
            this.DataContext = this;

            // CenterOwner only centers on an owner that is set, so Owner is assigned first.
            Owner = UtilityFunctions.GetActiveWindow();
            InitializeComponent();

            //set the window to always appear within the center of its owner
            WindowStartupLocation = WindowStartupLocation.CenterOwner;
        }
        private void Button_Click(object sender, RoutedEventArgs e)
        {
            Close();
        }

        private void btnDeactivateLicense_Click(object sender, RoutedEventArgs e)
        {
        }
        private void DisableLicense()
        {
            // The caller must hold a license before calling this method.
            Debug.Assert(!(m_license == null));
            LicenseValidationRequestInfo info = new LicenseValidationRequestInfo();
            LicenseFile file = new LicenseFile();

            // CommonApplicationData is the machine-wide folder, so every user of the machine reads
            // the same license file.
            string licPath = Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData);
            licPath = System.IO.Path.Combine(licPath, "ELTALIA");

            
            // The license file name depends on the full type name of the running Application. Any
            // other host trips the assert and keeps the bare folder path, which File.Exists
            // reports as missing.
            var type = Application.Current.GetType();
            if(type.FullName == "Create.Application")
            {
                licPath = System.IO.Path.Combine(licPath, "studiolic.lic");
            }
            else if(type.FullName == "Configure.Application")
            {
                licPath = System.IO.Path.Combine(licPath, "wizardlic.lic");
            }
            else
            {
                Debug.Assert(false);
            }

            // A missing file shows an error and ends the application instead of attempting to
            // deactivate.
            if (!System.IO.File.Exists(licPath))
            {
                MessageBox.Show("No license file found : " + licPath, "ELTALIA", MessageBoxButton.OK, MessageBoxImage.Error);
                Debug.Assert(false, "License not found. Copy the license file ( wizardlic.lic or studiolic.lic ) in: " + licPath);
                Application.Current.Shutdown();
                return;
            }

            file.Load(licPath);
            info.LicenseFile = file;

            // Only a true result shows the message and shuts down. A false result leaves the
            // window open without any message.
            bool result = SecureLicenseManager.Deactivate(m_license, Application.Current, null, null);
            if(result)
            {
                MessageBox.Show("The software has been deactivated. You may install it on another machine.");
                Application.Current.Shutdown();
            }
        }
    }
}
