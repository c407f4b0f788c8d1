/*
 * Lets the user edit an AddComponentNode, which holds the assembly and component reference planes
 * and produces the rule text. The window either creates a new node from a parent output and a
 * mode, or wraps an existing node. In both cases Initialize sets the window as its own
 * DataContext, so the XAML bindings such as Node.AsmPlaneX resolve against the node. The plane
 * buttons read the plane currently selected in a running SolidWorks session and store its name on
 * the node. ShowDialog returns the node's rule text on OK and an empty string otherwise.
 */
using System;
using System.Windows;

namespace Engine
{
    /// <summary>
    /// Interaction logic for AddComponentWnd.xaml
    /// </summary>
    public partial class AddComponentWnd : Window
    {
        /// <summary>
        /// Node is a dependency property so the "Node.*" bindings follow a replaced node; its
        /// change callback does nothing.
        /// </summary>
        public static readonly DependencyProperty NodeProperty =
    DependencyProperty.Register("Node", typeof(AddComponentNode), typeof(AddComponentWnd),
    new PropertyMetadata(new PropertyChangedCallback(NodePropertyChanged)));
        public AddComponentNode Node
        {
            get { return (AddComponentNode)GetValue(NodeProperty); }
            set { SetValue(NodeProperty, value); }
        }
        private static void NodePropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {
        }
        /// <summary>
        /// The mode is set before Initialize, so SetRuleText already sees it.
        /// </summary>
        public AddComponentWnd(IOutput parentOutput, AddComponentMode mode)
        {
            Node = new AddComponentNode(parentOutput);
            Node.Mode = mode;
            Initialize();
        }
        public AddComponentWnd(AddComponentNode node)
        {
            Node = node;
            Initialize();
        }
        /// <summary>
        /// Shared resources are merged before InitializeComponent so XAML resource lookups can find
        /// them while the controls are built.
        /// </summary>
        private void Initialize()
        {
            this.Resources.MergedDictionaries.Add(SharedResourceDictionaryManager._me.SharedDictionary);
            this.DataContext = this;
            InitializeComponent();
            // Set up additional initialization if we are updating existing node
            if (Node != null)
            {
                // Runs only after the controls exist and only when a node is set.
                Node.SetRuleText();
            }
        }

        /// <summary>
        /// ComponentPath changes only when the user confirms a file; cancelling the picker leaves
        /// it untouched.
        /// </summary>
        private void tbCompPath_ButtonClicked()
        {
            Microsoft.Win32.OpenFileDialog dlg = new Microsoft.Win32.OpenFileDialog();
            dlg.Filter = "Solidworks Assembly (*.sldasm)|*.sldasm|Solidworks Part (*.sldprt)|*.sldprt";
            if (dlg.ShowDialog() == true)
                Node.ComponentPath = dlg.FileName;
        }
        private void btnOK_Click(object sender, RoutedEventArgs e)
        {
            this.DialogResult = true;
            this.Close();
        }
        private void btnCancel_Click(object sender, RoutedEventArgs e)
        {
            this.DialogResult = false;
            this.Close();
        }
        /// <summary>
        /// Hides Window.ShowDialog to return a string. The window centres on its owner when one is
        /// set, otherwise on the screen. Only a true DialogResult (OK) yields Node.RuleText; Cancel
        /// or closing the window yields "".
        /// </summary>
        public string ShowDialog()
        {
            string result;
            if (this.Owner != null)
                this.WindowStartupLocation = WindowStartupLocation.CenterOwner;
            else
                this.WindowStartupLocation = WindowStartupLocation.CenterScreen;

            if (base.ShowDialog() == true)
            {
                result = Node.RuleText;
            }
            else
            {
                result = "";
            }
            return result;
        }

        /// <summary>
        /// Gets a SolidWorks instance through its COM ProgID, makes it visible and reads the
        /// selected plane or axis name. The name goes into the single node property that matches
        /// the clicked button, and the bound text box shows it.
        /// </summary>
        private void planeButtonClick(object sender, RoutedEventArgs e)
        {
            SolidWorks.Interop.sldworks.SldWorks swApp = null;

            try
            {
                swApp = (SolidWorks.Interop.sldworks.SldWorks)Microsoft.VisualBasic.Interaction.CreateObject("SldWorks.Application", "");
                swApp.Visible = true;
                SWUtilities swUtils = new SWUtilities();
                bool isFullNameRCP = false;
                string referencePath = "";
                string fullName = swUtils.GetCurrentSelectedPlaneOrAxis(swApp, false, ref isFullNameRCP, ref referencePath);
                // The sender is compared with all six buttons; each button maps to exactly one
                // plane property.
                if (object.Equals(sender, m_btnSWasmPlnX))
                    Node.AsmPlaneX = fullName;
                if (object.Equals(sender, m_btnSWasmPlnY))
                    Node.AsmPlaneY = fullName;
                if (object.Equals(sender, m_btnSWasmPlnZ))
                    Node.AsmPlaneZ = fullName;

                if (object.Equals(sender, m_btnSWCompPlnX))
                    Node.CompPlaneX = fullName;
                if (object.Equals(sender, m_btnSWCompPlnY))
                    Node.CompPlaneY = fullName;
                if (object.Equals(sender, m_btnSWCompPlnZ))
                    Node.CompPlaneZ = fullName;
            }
            catch (System.Exception ex)
            {
                // Any COM or selection failure is reported in a critical message box with the
                // exception attached, and the node keeps its previous values.
                CustomMessageBox box = new CustomMessageBox(Engine.Properties.Resources.ErrorGettingSWField,
                                                       Engine.Properties.Resources.AppName, CustomMessageBox.CustomMessageBoxIconEnum.Critical, new string[] { Engine.Properties.Resources.OK },
                                                       ex);
                box.ShowDialog();
            }
            finally
            {
                // The release has its own try because swApp is still null when CreateObject threw,
                // and ReleaseComObject rejects null.
                try
                {
                    System.Runtime.InteropServices.Marshal.ReleaseComObject(swApp);
                }
                catch { }
                finally
                {
                    swApp = null;
                }

                // A forced collection and finalizer wait clear the remaining runtime callable
                // wrappers, so the SolidWorks references are dropped at once.
                System.GC.Collect();
                System.GC.WaitForPendingFinalizers();
            }

        }
    }
}
