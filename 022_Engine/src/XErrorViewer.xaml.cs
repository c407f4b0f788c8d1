/*
 * A grid of compiler messages that the host fills by setting XCompilerMessages and listens to
 * through GridDoubleClicked. The control is its own DataContext, so the grid's ItemsSource binds
 * straight to that property, and replacing the collection also raises PropertyChanged.
 * ShowAllColumns switches between an Owner-plus-Line layout and a single RelativeLine layout. A
 * double-click passes the grid's selected message, if any, to the subscribed handler.
 */
using System;
using System.Windows;
using System.Windows.Controls;
using System.Collections.ObjectModel;
using System.Collections.Generic;
using System.Runtime.CompilerServices;
using System.ComponentModel;
using System.Windows.Data;
using System.Windows.Markup;
using System.Windows.Input;


namespace Engine
{
    /// <summary>
    /// Interaction logic for XErrorViewer.xaml
    /// </summary>
    public partial class XErrorViewer : UserControl, INotifyPropertyChanged
    {
        #region Declarations
        /// <summary>
        /// The default value is null, so the grid is empty until a collection is assigned; the
        /// callback fires on each replacement.
        /// </summary>
        public static readonly DependencyProperty XCompilerMessagesProperty = DependencyProperty.Register("XCompilerMessages", typeof(ObservableCollection<XCompilerMessage>), typeof(XErrorViewer), new FrameworkPropertyMetadata(
                new PropertyChangedCallback(XCompilerMessagesPropertyChanged)));

        /// <summary>
        /// Handlers receive the message of the selected row; it is never null when the event is
        /// raised.
        /// </summary>
        public delegate void GridDoubleClickedEventHandler(XCompilerMessage xCompilerMessageClicked);

        private bool m_showAllColumns = true;
        #endregion

        #region Constructor
        public XErrorViewer()
        {
            //Load Shared Resource Dictionary
            this.Resources.MergedDictionaries.Add(SharedResourceDictionaryManager._me.SharedDictionary);

            this.DataContext = this;        //*( needed for data-binding to > work

            InitializeComponent();
            // Must follow InitializeComponent, since the setter touches the named columns; the
            // field is already true, but only the setter applies the column visibility.
            ShowAllColumns = true;
        }
        #endregion

        #region Methods
        public event PropertyChangedEventHandler PropertyChanged;
        public void NotifyPropertyChanged(String propertyName)
        {
            if (null != PropertyChanged)
            {
                PropertyChanged(this, new System.ComponentModel.PropertyChangedEventArgs(propertyName));
            }
        }

        #region Properties
        public event GridDoubleClickedEventHandler GridDoubleClicked;

        /// <summary>
        /// A DependencyProperty representing the Collection of errors the compiler has found.
        /// </summary>
        public ObservableCollection<XCompilerMessage> XCompilerMessages
        {
            get { return (ObservableCollection<XCompilerMessage>)GetValue(XCompilerMessagesProperty); }
            set { SetValue(XCompilerMessagesProperty, value); }
        }
        /// <summary>
        /// Provides for the Binding "Changes" made to the "XCompilerMessages".
        /// </summary>
        private static void XCompilerMessagesPropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {
            XErrorViewer theControl = (XErrorViewer)obj;
            theControl.NotifyPropertyChanged("XCompilerMessages"); //update bindings
        }

        /// <summary>
        /// Gets or sets the m_showAllColumns.
        /// </summary>
        public bool ShowAllColumns
        {
            get
            {
                return m_showAllColumns;
            }
            set
            {
                // show is always true, so the second branch is simply the true case: exactly one
                // of the two Line columns is visible at any time.
                bool show = true;
                m_showAllColumns = value;
                if (!value)
                {
                    // False hides Owner and the absolute Line column and shows RelativeLine in
                    // their place.
                    columnOwner.Visibility = System.Windows.Visibility.Collapsed;
                    columnLine.Visibility = System.Windows.Visibility.Collapsed;
                    columnRelativeLine.Visibility = System.Windows.Visibility.Visible;
                }
                else if (value == show)
                {
                    columnOwner.Visibility = System.Windows.Visibility.Visible;
                    columnLine.Visibility = System.Windows.Visibility.Visible;
                    columnRelativeLine.Visibility = System.Windows.Visibility.Collapsed;
                }
                // Raised even when the value did not change.
                NotifyPropertyChanged("ShowAllColumns");
            }
        }

        /// <summary>
        /// Gets the grid showing the messages.
        /// </summary>
        public System.Windows.Controls.DataGrid DataGrid
        {
            // Returns the grid created from the markup under the name grid.
            get { return grid; }
        }

        #endregion

        private void grid_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            // Uses the current selection rather than the cell under the pointer; with nothing
            // selected the cast yields null and no event is raised.
            XCompilerMessage xCompilerMessageClicked = grid.SelectedItem as XCompilerMessage;
            if (xCompilerMessageClicked != null)
            {
                // GridDoubleClicked == null indicates no event attached
                if (GridDoubleClicked != null)
                {
                    GridDoubleClicked(xCompilerMessageClicked);
                }
            }
        }
        #endregion
    }
}
