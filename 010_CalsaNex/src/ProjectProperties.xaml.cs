/*
 * A project properties panel bound to the active project (its name box follows the project's
 * name); the OK button raises OKClicked so the host can react, for example by closing the panel.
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
            if (OKClicked != null)
            {
                OKClicked();
            }
        }
    }
}
