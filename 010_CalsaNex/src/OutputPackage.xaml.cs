/*
 * The output dialog: a tick box for each output (report, Excel bill of materials, SolidWorks,
 * AutoCAD) bound to the OutputTo... flags of App.Shared, and Build and Cancel buttons that raise
 * OKClicked and CancelClicked; the host hides the dialog and does the work. In package mode the
 * user chooses the outputs; otherwise the boxes only show the one output the ribbon command set.
 */
using System.Windows;
using System.Windows.Controls;

namespace CalsaNex
{
    /// <summary>
    /// Interaction logic for OutputPackage.xaml
    /// </summary>
    public partial class OutputPackage : UserControl
    {
        public delegate void ClickEventHandler();
        public event ClickEventHandler OKClicked;
        public event ClickEventHandler CancelClicked;

        public static readonly DependencyProperty IsPackageModeProperty =
            DependencyProperty.Register("IsPackageMode", typeof(bool), typeof(OutputPackage), new PropertyMetadata(true));

        public bool IsPackageMode
        {
            get { return (bool)GetValue(IsPackageModeProperty); }
            set { SetValue(IsPackageModeProperty, value); }
        }

        public OutputPackage()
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

        public void btnCancel_Click(object sender, RoutedEventArgs e)
        {
            if (CancelClicked != null)
            {
                CancelClicked();
            }
        }
    }
}
