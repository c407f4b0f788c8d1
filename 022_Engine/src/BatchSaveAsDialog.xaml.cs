/*
 * Dialog that takes a source folder and a target folder, then re-saves each top-level .kbc
 * configurator file from the source as a package under the same file name in the target. The two
 * folder paths are dependency properties, and the window makes itself its own DataContext so the
 * XAML text boxes can bind to them. The Run handler checks both folders, then loads and writes one
 * project at a time, and finally reports completion and closes.
 */
using System;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Shapes;
using System.ComponentModel;
using System.IO;
using Engine.Properties;

namespace Engine
{
    /// <summary>
    /// Interaction logic for BatchSaveAsDialog.xaml
    /// </summary>
    public partial class BatchSaveAsDialog : Window, INotifyPropertyChanged
    {        
        #region PublicFields Declarations

        /// <summary>
        /// Defaults to an empty string, so the property is never null before the user picks a
        /// folder.
        /// </summary>
        public static readonly DependencyProperty KBCDirectoryProperty = DependencyProperty.Register(
                "KBCDirectory",
                typeof(string),
                typeof(BatchSaveAsDialog),
                new PropertyMetadata("",
                                        new PropertyChangedCallback(KBCDirectoryPropertyChanged)
                                    )
            );


        public string KBCDirectory
        {
            get { return (string)GetValue(KBCDirectoryProperty); }
            set { SetValue(KBCDirectoryProperty, value); }
        }


        /// <summary>
        /// Empty callback; changing the folder triggers nothing until Run is clicked.
        /// </summary>
        private static void KBCDirectoryPropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {
        }

        /// <summary>
        /// Target folder for the written packages; it has the same empty-string default as
        /// KBCDirectory.
        /// </summary>
        public static readonly DependencyProperty DLLDirectoryProperty = DependencyProperty.Register(
                "DLLDirectory",
                typeof(string),
                typeof(BatchSaveAsDialog),
                new PropertyMetadata("",
                                        new PropertyChangedCallback(DLLDirectoryPropertyChanged)
                                    )
            );


        public string DLLDirectory
        {
            get { return (string)GetValue(DLLDirectoryProperty); }
            set { SetValue(DLLDirectoryProperty, value); }
        }


        private static void DLLDirectoryPropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {
        }

        #endregion


        #region PublicFields


        public event PropertyChangedEventHandler PropertyChanged;    


        #endregion


        #region Constructors

        public BatchSaveAsDialog()
        {
            this.Resources.MergedDictionaries.Add(SharedResourceDictionaryManager._me.SharedDictionary);            

            // Set before InitializeComponent so that bindings declared in the XAML resolve against
            // this window's own properties from the start.
            this.DataContext = this;

            // this causes the window to appear on top of all the other possible windows you interact with (ribbon or configurator)
            this.Owner = UtilityFunctions.GetActiveWindow();

            // Runs after the shared dictionary is merged and the owner is set, so the XAML can use
            // shared resources.
            InitializeComponent();
        }
        #endregion        

        #region INotifyPropertyChanged Members

        public void NotifyPropertyChanged(String propertyName)
        {
            if (PropertyChanged != null)
            {
                PropertyChanged(this, new PropertyChangedEventArgs(propertyName));
            }
        }

        #endregion

        #region Events

        private void btnCancel_Click(object sender, RoutedEventArgs e)
        {
            this.Close();
        }

        private void btnRun_Click(object sender, RoutedEventArgs e)
        {
            // Both folders must exist before any file is touched; otherwise an error is shown and
            // the dialog stays open.
            if (!Directory.Exists(KBCDirectory) || !Directory.Exists(DLLDirectory))
            {
                KBMessage.ShowError(Properties.Resources.DirectoryDoesNotExist, null);
                return;
            }

            DirectoryInfo DI = new DirectoryInfo(KBCDirectory);
            ConfiguratorIO io = new ConfiguratorIO();
            

            // Only the top folder is searched. With a three-character extension pattern,
            // Directory.GetFiles also matches extensions that merely begin with .kbc.
            foreach (FileInfo fi in DI.GetFiles("*.kbc", SearchOption.TopDirectoryOnly))
            {
                // Each file is loaded separately, so only one project is held in memory at a time.
                ConfiguratorProject prj = io.GetConfiguratorFromPath(null, fi.FullName, FileExtensions.KBAppEnum.Create, "", false, true);
                if (prj == null)
                {
                    return;
                }

                // The output keeps the source's base name and the .kbc extension. For example,
                // "C:\in\Pump.kbc" is written to DLLDirectory as "Pump.kbc".
                string strFullPath = System.IO.Path.Combine(DLLDirectory, System.IO.Path.GetFileNameWithoutExtension(fi.FullName) + ".kbc");
                ConfiguratorIO.WriteConfiguratorPackage(prj, strFullPath);

                // Drops the reference to the finished project before the next file is loaded.
                prj = null;
            }

            // Reached only after every matching file has been written; the dialog then closes
            // itself.
            KBMessage.Show(Properties.Resources.OperationComplete);
            this.Close();
        }

        #endregion

    }
}
