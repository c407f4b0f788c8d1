/*
 * Edits an AddConfiguratorNode's path, name and visibility through bindings and returns the node's
 * rule text. The window is its own DataContext, so the XAML binds directly to Node properties. The
 * path button opens a file picker limited to .kbc files. The replacement ShowDialog centres the
 * window and returns Node.RuleText on OK, or an empty string otherwise.
 */
using System.Windows;
using System.Windows.Controls;
using Microsoft.Win32;

namespace Engine
{
    /// <summary>
    /// Interaction logic for AddConfiguratorWnd.xaml
    /// </summary>
    public partial class AddConfiguratorWnd : Window
    {
        public static readonly DependencyProperty NodeProperty = DependencyProperty.Register("Node", typeof(AddConfiguratorNode), typeof(AddConfiguratorWnd), new PropertyMetadata(NodePropertyChanged));

        public AddConfiguratorNode Node
        {
            get { return (AddConfiguratorNode)GetValue(NodeProperty); }
            set { SetValue(NodeProperty, value); }
        }
        private static void NodePropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {
        }

        public AddConfiguratorWnd()
        {
            // Without an argument, the dialog starts from a fresh node.
            Node = new AddConfiguratorNode();
            Initialize();
        }

        public AddConfiguratorWnd(AddConfiguratorNode node)
        {
            Node = node;
            Initialize();
        }

        void Initialize()
        {
            // The shared dictionary and the DataContext are set before InitializeComponent so the
            // XAML's bindings to Node resolve on load.
            Resources.MergedDictionaries.Add(SharedResourceDictionaryManager._me.SharedDictionary);
            this.DataContext = this;
           
            InitializeComponent();

            // SetRuleText runs once on the node before the dialog is shown.
            if (Node != null)
            {
                Node.SetRuleText();
            }
        }

        private void tbPath_ButtonClicked()
        {
            OpenFileDialog ofd = new OpenFileDialog();
            ofd.Filter = "ELTALIA Configurator file (*.kbc)|*.kbc";
            // Cancelling the file picker leaves the path unchanged.
            if (ofd.ShowDialog() == true)
            {
                Node.Path = ofd.FileName;
            }
        }

        private void btnOK_Click(object sender, RoutedEventArgs e)
        {
            DialogResult = true;
            Close();
        }

        private void btnCancel_Click(object sender, RoutedEventArgs e)
        {
            DialogResult = false;
            Close();
        }

        /// <summary>
        /// Hides Window.ShowDialog with a string result. A call made through a Window-typed
        /// reference reaches the base bool? version instead.
        /// </summary>
        public new string ShowDialog()
        {
            if (Owner != null)
            {
                this.WindowStartupLocation = WindowStartupLocation.CenterOwner;
            }
            else
            {
                this.WindowStartupLocation = WindowStartupLocation.CenterScreen;
            }

            if (base.ShowDialog() == true)
            {
                return Node.RuleText;
            }
            else
            {
                // An empty string stands for Cancel, or for a close without OK.
                return "";
            }
        }
    }
}
