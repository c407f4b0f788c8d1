/*
 * Lets the user choose measured dimensions and turn them into input fields. Parameters holds one
 * row per dimension, with a name, a measured double and a bool flag. OK creates a
 * CADDimensionField on Output for every flagged row and copies the row's value into it. The
 * configurator and output are passed in and stored before the UI is built.
 */
using System;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Interop;
using System.Diagnostics;
using System.ComponentModel;
using System.Collections.ObjectModel;

namespace Engine
{
    /// <summary>
    /// Interaction logic for ACADFieldSelectWindow.xaml
    /// </summary>
    public partial class ACADFieldSelectWindow : Window, INotifyPropertyChanged
    {
        #region INotifyPropertyChanged

        public event PropertyChangedEventHandler PropertyChanged;

        public void NotifyPropertyChanged(string propertyName)
        {
            if (this.PropertyChanged != null)
            {
                this.PropertyChanged(this, new PropertyChangedEventArgs(propertyName));
            }
        }

        #endregion
        #region Properties

        private ConfiguratorProject m_configurator;
        public ConfiguratorProject Configurator
        {
            get { return this.m_configurator; }
            set
            {
                this.m_configurator = value;
                NotifyPropertyChanged("Configurator");
            }
        }

        private IOutput m_output;
        public IOutput Output
        {
            get { return this.m_output; }
            set
            {
                this.m_output = value;
                NotifyPropertyChanged("Output");
            }
        }

        private ObservableCollection<NameValueValue<double, bool>> m_parameters = new ObservableCollection<NameValueValue<double, bool>>();
        /// <summary>
        /// Read-only, so the same collection lives for the whole window and bound views follow it
        /// through collection change events.
        /// </summary>
        public ObservableCollection<NameValueValue<double, bool>> Parameters
        {
            get { return this.m_parameters; }

        }
        #endregion
        #region UpdateParameters

        private void UpdateParameters()
        {

        }
        #endregion

        public ACADFieldSelectWindow(ConfiguratorProject myConfigurator, IOutput myOutput)
        {
            this.Resources.MergedDictionaries.Add(SharedResourceDictionaryManager._me.SharedDictionary);
            // DataContext is this window, set before InitializeComponent so the XAML bindings
            // resolve against its properties.
            this.DataContext = this;
            Debug.Assert(myOutput != null);
            Debug.Assert(myConfigurator != null);

            this.Configurator = myConfigurator;
            this.Output = myOutput;

            this.InitializeComponent();

        }
        private void btnClose_Click(object sender, RoutedEventArgs e)
        {
            // WPF accepts DialogResult only on a window opened with ShowDialog, so this window
            // must be shown that way.
            this.DialogResult = true;
            this.Close();
        }

        private void Window_Closed(object sender, EventArgs e)
        {
            UtilityFunctions.ShowAlreadyRunningWindow("Create.vshost");
        }

        private void btnOK_Click(object sender, RoutedEventArgs e)
        {
            foreach (NameValueValue<double, bool> current in this.Parameters)
            {
                // Rows whose flag is false are skipped; for example, if only one of three rows is
                // flagged, one field is made.
                if (current.Value2)
                {
                    CADDimensionField newField = new CADDimensionField(this.Output, current.Name);
                    newField.Value = current.Value;
                }
            }
        }


    }
}
