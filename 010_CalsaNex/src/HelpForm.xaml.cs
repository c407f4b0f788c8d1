/*
 * A help panel whose Close button raises CloseClicked, with this form as the sender and empty
 * event args. The subscriber is left to hide or remove the panel; with no subscriber, the click
 * does nothing.
 */
using System;
using System.Windows;
using System.Windows.Controls;

namespace CalsaNex
{
    /// <summary>
    /// Interaction logic for HelpForm.xaml
    /// </summary>
    public partial class HelpForm : UserControl
    {
        public event EventHandler CloseClicked;

        public HelpForm()
        {
            InitializeComponent();
        }

        public void btnClose_Click(object sender, RoutedEventArgs e)
        {
            if (CloseClicked != null)
            {
                CloseClicked(this, new EventArgs());
            }
        }
    }
}
