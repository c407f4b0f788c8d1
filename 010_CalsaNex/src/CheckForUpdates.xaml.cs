/*
 * Turns the two button clicks into parameterless events that the host subscribes to, so the host
 * does the actual update check and closes the panel.
 */
using System.Windows;
using System.Windows.Controls;

namespace CalsaNex
{
    public partial class CheckForUpdates : UserControl
    {
        public delegate void CheckNowClickedEventHandler();
        public event CheckNowClickedEventHandler CheckNowClicked;

        public delegate void CloseClickedEventHandler();
        public event CloseClickedEventHandler CloseClicked;

        public CheckForUpdates()
        {
            this.InitializeComponent();
        }

        public void btnCheckNow_Click(object sender, RoutedEventArgs e)
        {
            // If nothing is subscribed, the click does nothing.
            if (this.CheckNowClicked != null)
            {
                this.CheckNowClicked();
            }
        }

        public void btnClose_Click(object sender, RoutedEventArgs e)
        {
            if (this.CloseClicked != null)
            {
                this.CloseClicked();
            }
        }
    }
}
