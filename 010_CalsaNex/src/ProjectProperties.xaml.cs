/*
 * A project properties panel whose OK button writes the active project's name into the name box
 * and then raises OKClicked so the host can react, for example by closing the panel.
 */
using System.Windows;
using System.Windows.Controls;

namespace CalsaNex
{
    /// <summary>
    /// Interaction logic for ProjectProperties.xaml
    /// </summary>
    public partial class ProjectProperties : UserControl
    {
        public event OKClickedEventHandler OKClicked = null;

        public ProjectProperties()
        {
            InitializeComponent();
        }

        public void btnOK_Click(object sender, RoutedEventArgs e)
        {
            // The box is filled from App.Shared.ActiveProject.Name, which has to be set before OK
            // is clicked; no text typed in the boxes is read here.
            tbProjectName.Text = App.Shared.ActiveProject.Name;

            if (OKClicked != null)
            {
                OKClicked();
            }
        }
    }
}
