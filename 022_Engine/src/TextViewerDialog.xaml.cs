/*
 * Shows a string read-only in a scrollable TextBox, inside a window whose title the caller
 * supplies.
 */
using System.Windows;
using System.Windows.Controls;
using Engine;


namespace Engine
{
    /// <summary>
    /// Interaction logic for TextViewerDialog.xaml
    /// </summary>
    public partial class TextViewerDialog : Window
    {
        /// <summary>
        /// Allow subordinates to access some stuff easily
        /// </summary>
        public ConfigureSettingsClass ConfigureSettings
        {
            get
            {
                return ConfigureSettingsClass._me;
            }
        }


        public TextViewerDialog(string theTextToView, string title)
        {
            // fake out a datacontext so we can use the DynamicResource binding for the SharedResource
            this.Resources.MergedDictionaries.Add(SharedResourceDictionaryManager._me.SharedDictionary);
            // The window is its own DataContext so that bindings in the XAML can reach
            // ConfigureSettings.
            this.DataContext = this;
            // Owner is set so that the XAML's CenterOwner placement centres the dialog on the
            // currently active window.
            Owner = UtilityFunctions.GetActiveWindow();

            InitializeComponent();

            TB.Text = theTextToView;

            this.Title = title;
        }

    }
}
