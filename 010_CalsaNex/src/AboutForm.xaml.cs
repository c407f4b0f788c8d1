/*
 * An about panel that binds to itself to show the entry assembly's version. Its two link handlers
 * both open the same web address, and only when the app is not running as an XBAP. When the border
 * is pressed with the left mouse button it raises Clicked, and the host decides what happens next,
 * such as hiding the panel. With no subscriber, a press on the border does nothing.
 */
using System;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;
using System.Reflection;

namespace CalsaNex
{
    /// <summary>
    /// Interaction logic for AboutForm.xaml
    /// </summary>
    public partial class AboutForm : UserControl
    {
        public delegate void FormClickedEventHandler();
        public event FormClickedEventHandler Clicked = null;

        public AboutForm()
        {
            // DataContext is set before InitializeComponent so the markup's Version binding
            // resolves against this control.
            this.DataContext = this;
            InitializeComponent();
        }

        public string Version
        {
            get { return Assembly.GetEntryAssembly().GetName().Version.ToString(); }
        }

        public void linkAldevel_Click(object sender, RoutedEventArgs e)
        {
            // Under XBAP the click is ignored, so the link does nothing there.
            if (!UtilityFunctions.IsXBAP())
            {
                UtilityFunctions.OpenWebsite("http://www.configvendor.example");
            }
        }

        public void Border_MouseLeftButtonDown(object sender, MouseButtonEventArgs e)
        {
            if (Clicked != null)
            {
                Clicked();
            }
        }

        /// <summary>
        /// This behaves exactly like linkAldevel_Click: same check, same address.
        /// </summary>
        public void linkELTALIA_Click(object sender, RoutedEventArgs e)
        {

            if (!UtilityFunctions.IsXBAP())
            {
                UtilityFunctions.OpenWebsite("http://www.configvendor.example");
            }
        }
    }
}
