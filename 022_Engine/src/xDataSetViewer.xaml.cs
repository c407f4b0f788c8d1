/*
 * Shows a DataSet inside a tab control and exposes it as the bindable DS property. Setting DS,
 * from code or through a binding, runs DSPropertyChanged. That callback raises PropertyChanged for
 * DS and moves the tab selection back to the first tab. The control is its own DataContext, so its
 * XAML binds straight to DS and ConfigureSettings.
 */
using System.Windows;
using System.Windows.Controls;
using System.Data;

namespace Engine
{
    /// <summary>
    /// Interaction logic for XDataSetViewer.xaml
    /// </summary>
    public partial class XDataSetViewer : UserControl, System.ComponentModel.INotifyPropertyChanged
    {
        public event System.ComponentModel.PropertyChangedEventHandler PropertyChanged;
        public void NotifyPropertyChanged(string propertyName)
        {
            if (PropertyChanged != null)
                PropertyChanged(this, new System.ComponentModel.PropertyChangedEventArgs(propertyName));
        }

        #region bindable DS

        /// <summary>
        /// Registered with a change callback, so every new DataSet, including null, goes through
        /// DSPropertyChanged.
        /// </summary>
        public static readonly DependencyProperty DSProperty =
            DependencyProperty.Register("DS", typeof(DataSet), typeof(XDataSetViewer),
                                        new FrameworkPropertyMetadata(DSPropertyChanged));

        public ConfigureSettingsClass ConfigureSettings
        {
            get { return ConfigureSettingsClass._me; }
        }

        public DataSet DS
        {
            get
            {
                return (DataSet)GetValue(DSProperty);
            }
            set
            {
                SetValue(DSProperty, value);
            }
        }

        private static void DSPropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {
            XDataSetViewer vw = (XDataSetViewer)obj;
            vw.NotifyPropertyChanged("DS");

            // Skipped when the tab control has no items, because indexing Items[0] would throw.
            if (vw.dsTabControl.Items.Count > 0)
                vw.dsTabControl.SelectedItem = vw.dsTabControl.Items[0];
        }

        #endregion

        public XDataSetViewer()
        {
            // Shared resources are merged before InitializeComponent so that lookups made while
            // the XAML loads can find them.
            Resources.MergedDictionaries.Add(SharedResourceDictionaryManager._me.SharedDictionary);
            InitializeComponent();
            this.DataContext = this;
        }
    }
}
