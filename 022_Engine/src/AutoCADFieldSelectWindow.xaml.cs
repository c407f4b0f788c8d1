/*
 * A dialog that lists parameters from ACADUtilities.GetACADParameters in a grid bound to
 * ACADParameters. OK and Cancel close it and set DialogResult for the caller to read. The selected
 * configurator and output are held as notifying properties.
 */
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Diagnostics;
using System.Windows;
using System.Windows.Controls;
using Autodesk.AutoCAD.Interop;

namespace Engine
{
    /// <summary>
    /// Interaction logic for AutoCADFieldSelectWindow.xaml
    /// </summary>
    public partial class AutoCADFieldSelectWindow : Window, INotifyPropertyChanged
    {
        public AutoCADFieldSelectWindow(ConfiguratorProject myConfigurator, IOutput myOutput)
        {
            // Shared resources must be merged before InitializeComponent for the markup to find
            // them.
            Resources.MergedDictionaries.Add(SharedResourceDictionaryManager._me.SharedDictionary);
            // The window is its own DataContext, which lets the grid's {Binding ACADParameters}
            // resolve against this instance.
            DataContext = this;
            
            Debug.Assert(myOutput != null);
            Debug.Assert(myConfigurator != null);
            Configurator = myConfigurator;
            Output = myOutput;

            // An empty collection lets the grid bind to something non-null while
            // InitializeComponent runs; the real list replaces it afterwards.
            ACADParameters = new ObservableCollection<ACADParameter>();
            InitializeComponent();

            // Output has to be assigned before this call, since the call receives it.
            ACADParameters = ACADUtilities.GetACADParameters(null, Output);
        }

        #region Events
        public event PropertyChangedEventHandler PropertyChanged;


        /// <summary>
        /// Being a dependency property, a new collection assigned to ACADParameters reaches the
        /// grid binding without PropertyChanged.
        /// </summary>
        public static readonly DependencyProperty ACADParametersProperty = DependencyProperty.Register("ACADParameters", typeof(ObservableCollection<ACADParameter>), typeof(AutoCADFieldSelectWindow), new PropertyMetadata(null, ACADParametersPropertyChanged));

        private static void ACADParametersPropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {

        }
        #endregion

        public void NotifyPropertyChanged(string propertyName)
        {
            if (null != PropertyChanged)
            {
                PropertyChanged(this, new PropertyChangedEventArgs(propertyName));
            }
        }

        ConfiguratorProject m_configurator;
        public ConfiguratorProject Configurator
        {
            get
            { return m_configurator; }
            set
            {
                m_configurator = value;
                NotifyPropertyChanged("Configurator");
            }
        }

        IOutput m_output;
        public IOutput Output
        {
            get
            { return m_output; }
            set
            {
                m_output = value;
                NotifyPropertyChanged("Output");
            }
        }

        public ObservableCollection<ACADParameter> ACADParameters
        {
            get { return (ObservableCollection<ACADParameter>)GetValue(ACADParametersProperty); }
            set { SetValue(ACADParametersProperty, value); }
        }


        private void btnCacnel_Click(object sender, RoutedEventArgs e)
        {
            // Setting DialogResult requires the window to have been shown with ShowDialog, and the
            // value becomes that call's return.
            DialogResult = false;
            Close();
        }

        private void btnOK_Click(object sender, RoutedEventArgs e)
        {
            DialogResult = true;
            Close();
        }
    }
}
