/*
 * Hosts a DataSet in a window. The viewer binds to ParentDataSet with the window itself as data
 * context, and every change to that dependency property is also raised through
 * INotifyPropertyChanged so bindings refresh.
 */
using System;
using System.Windows;
using System.Windows.Controls;
using System.Data;
using System.ComponentModel;

namespace Engine
{
    /// <summary>
    /// Interaction logic for DataSetDialog.xaml
    /// </summary>
    public partial class DataSetDialog : Window, INotifyPropertyChanged
    {
        #region "ParentDataSet"

        #region "PropertyChanged"
        public event PropertyChangedEventHandler PropertyChanged;

        public void NotifyPropertyChanged(String propertyName)
        {
            if (null != PropertyChanged)
            {
                PropertyChanged(this, new PropertyChangedEventArgs(propertyName));
            }
        }
        #endregion //PropertyChanged

        public static readonly DependencyProperty ParentDataSetProperty =
        DependencyProperty.Register("ParentDataSet", typeof(DataSet), typeof(DataSetDialog),
        new PropertyMetadata(null, new PropertyChangedCallback(ParentDataSetPropertyChanged)));

        public DataSet ParentDataSet
        {
            get
            {
                return (DataSet)GetValue(ParentDataSetProperty);
            }
            set
            {
                SetValue(ParentDataSetProperty, value);
            }
        }

        /// <summary>
        /// Runs on every value change of ParentDataSet, including the assignment in the
        /// constructor, and forwards it as a PropertyChanged event.
        /// </summary>
        private static void ParentDataSetPropertyChanged(DependencyObject obj,
            DependencyPropertyChangedEventArgs e)
        {
            DataSetDialog view = (DataSetDialog)obj;
            view.NotifyPropertyChanged("ParentDataSet");
        }

        #endregion //"ParentDataSet"

        /// <summary>
        /// Shared resources are merged and the data context is set before InitializeComponent, so
        /// the markup can resolve them. The owner is the active window, and the data set is
        /// assigned last, once the bindings exist.
        /// </summary>
        public DataSetDialog(DataSet dataSet)
        {
            this.Resources.MergedDictionaries.Add(SharedResourceDictionaryManager._me.SharedDictionary);
            this.DataContext = this;
            Owner = UtilityFunctions.GetActiveWindow();
            InitializeComponent();

            ParentDataSet = dataSet;
        }

        private void btnClose_Click(object sender, RoutedEventArgs e)
        {
            this.Close();
        }
    }
}
