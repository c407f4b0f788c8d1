/*
 * Lets the user pick an Office template from a shared folder, name the output and confirm a
 * folder. It then copies the template there and builds an OutputExcel or OutputWord for the
 * configurator. The constructor sets Configurator, FileType, Ext and Location before
 * InitializeComponent, because the XAML bindings read OfficeTemplates, which filters files by Ext,
 * and the name coercion needs Configurator. OutputName is a dependency property whose coercion
 * makes the name unique within the configurator; its change callback pushes the coerced value back
 * into tbName. btnOK_Click checks the name and folder, asks before overwriting, then loads the
 * template's field definitions and attaches them to the new output.
 */
using System;
using System.Windows;
using System.Windows.Controls;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Diagnostics;
using System.IO;
using System.Windows.Input;

namespace Engine
{
    /// <summary>
    /// Interaction logic for NewOfficeFileDialog.xaml
    /// </summary>
    public partial class NewOfficeFileDialog : Window, INotifyPropertyChanged
    {
        #region INotifyPropertyChanged implementation

        public event PropertyChangedEventHandler PropertyChanged;
        public void NotifyPropertyChanged(string propertyName)
        {
            if(PropertyChanged != null)
                PropertyChanged(this, new PropertyChangedEventArgs(propertyName));
        }
        #endregion //INotifyPropertyChanged implementation

        #region Configurator DependencyProperty
        public static readonly DependencyProperty ConfiguratorProperty = DependencyProperty.Register("Configurator", typeof(ConfiguratorProject), typeof(NewOfficeFileDialog),
                        new System.Windows.PropertyMetadata(ConfiguratorPropertyChanged));
        
        public ConfiguratorProject Configurator
        {
            get
            {
                return (ConfiguratorProject)GetValue(ConfiguratorProperty);
            }
            set
            {
                SetValue(ConfiguratorProperty, value);
            }
        }

        /// <summary>
        /// Repeats each change of the dependency property as a PropertyChanged event, so listeners
        /// of that event see it as well as bindings.
        /// </summary>
        private static void ConfiguratorPropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {
            NewOfficeFileDialog dlg = (NewOfficeFileDialog)obj;
            dlg.NotifyPropertyChanged("Configurator");
        }
        #endregion

        #region OutputName DependencyProperty

        /// <summary>
        /// The default comes from the resources. Coercion runs on every set, and the constructor's
        /// CoerceValue call also runs it on the default once Configurator is known.
        /// </summary>
        public static readonly DependencyProperty OutputNameProperty =
            DependencyProperty.Register("OutputName", typeof(string), typeof(NewOfficeFileDialog),
                    new PropertyMetadata(Properties.Resources.DefaultOutputName, OutputNamePropertyChanged, OutputNamePropertyCoerce));

        public string OutputName
        {
            get
            {
                return (string)GetValue(OutputNameProperty);
            }
            set
            {
                SetValue(OutputNameProperty, value);
            }
        }
        private static void OutputNamePropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {
            NewOfficeFileDialog dlg = (NewOfficeFileDialog)obj;
            dlg.NotifyPropertyChanged("OutputName");

            // When coercion changed the name that was typed, this writes the coerced name into
            // tbName so the box shows the name that will be used. The comparison skips rewriting
            // identical text.
            if(dlg.tbName.Text != dlg.OutputName)
                dlg.tbName.Text = (string)e.NewValue;
        }
        /// <summary>
        /// Returns the value unchanged while no Configurator is set; otherwise the configurator's
        /// GetUniqueName decides the name. That is why the constructor coerces again after
        /// Configurator is assigned.
        /// </summary>
        private static string OutputNamePropertyCoerce(DependencyObject sender, object value)
        {
            NewOfficeFileDialog dlg = (NewOfficeFileDialog)sender;
            if (dlg.Configurator == null)
                return (string)value;

            return dlg.Configurator.GetUniqueName((string)value, null);
        }

        #endregion

        #region OfficeTemplates
        ObservableCollection<PreviewItem> m_officeTemplates = null;
        /// <summary>
        /// The list is built once, on first read, from the top level of the templates folder and
        /// filtered by Ext. Ext must therefore be set before the first read, and later changes to
        /// Ext do not reload the list.
        /// </summary>
        public ObservableCollection<PreviewItem> OfficeTemplates
        {
            get
            {
                if (m_officeTemplates == null)
                {
                    m_officeTemplates = new ObservableCollection<PreviewItem>();

                    string theOfficeWorkbookDir = Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData); // C:\ProgramData
                    // Templates are read from fixed subfolders under the common application data
                    // folder.
                    theOfficeWorkbookDir = Path.Combine(theOfficeWorkbookDir, "ELTALIA");
                    theOfficeWorkbookDir = Path.Combine(theOfficeWorkbookDir, "OfficeTemplates");
                    string [] files = Directory.GetFiles(theOfficeWorkbookDir, "*." + Ext, SearchOption.TopDirectoryOnly);

                    foreach (string filename in files)
                    {
                        PreviewItem p = new PreviewItem();
                        p.Item = Path.GetFileNameWithoutExtension(filename);
                        p.FullPath = filename;
                        // The preview image path is the template path with the Ext text replaced
                        // by png, so each template is expected to have a picture beside it with
                        // the same base name.
                        p.ImageSource = UtilityFunctions.GetBitmapImageFromFile(filename.Replace(Ext, "png"), 0);
                        m_officeTemplates.Add(p);
                    }
                }
                return m_officeTemplates;
            }
        }
        #endregion

        #region SelectedTemplate
        PreviewItem m_selectedTemplate = null;
        public PreviewItem SelectedTemplate
        {
            get
            {
                return m_selectedTemplate;
            }
            set
            {
                // PropertyChanged is raised only when the new value differs by object.Equals, so
                // selecting the same item again raises nothing.
                bool changed = !object.Equals(m_selectedTemplate, value);
                m_selectedTemplate = value;
                if(changed)
                    NotifyPropertyChanged("SelectedTemplate");
            }
        }
        #endregion

        #region ImageHeight DependencyProperty

        /// <summary>
        /// The preview Image in the list's item template binds its height to this property, and its
        /// width to ImageWidth; both change callbacks do nothing.
        /// </summary>
        public static readonly DependencyProperty ImageHeightProperty =
            DependencyProperty.Register("ImageHeight", typeof(Double), typeof(NewOfficeFileDialog),
                    new PropertyMetadata(97.5, ImageHeightPropertyChanged));

        public Double ImageHeight
        {
            get
            {
                return (Double)GetValue(ImageHeightProperty);
            }
            set
            {
                SetValue(ImageHeightProperty, value);
            }
        }
        private static void ImageHeightPropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {
        }

        #endregion
        #region ImageWidth DependencyProperty

        public static readonly DependencyProperty ImageWidthProperty =
            DependencyProperty.Register("ImageWidth", typeof(Double), typeof(NewOfficeFileDialog),
                    new PropertyMetadata(75.0, ImageWidthPropertyChanged));

        public Double ImageWidth
        {
            get
            {
                return (Double)GetValue(ImageWidthProperty);
            }
            set
            {
                SetValue(ImageWidthProperty, value);
            }
        }
        private static void ImageWidthPropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {
        }

        #endregion

        #region FileType
        /// <summary>
        /// Excel workbook is the type until the constructor assigns the caller's choice.
        /// </summary>
        FileExtensions.FileExtensionEnum m_fileType = FileExtensions.FileExtensionEnum.ExcelWorkbook;
        public FileExtensions.FileExtensionEnum FileType
        {
            get
            {
                return m_fileType;
            }
            set
            {
                m_fileType = value;
                NotifyPropertyChanged("FileType");
            }
        }
        #endregion

        #region Ext
        string m_ext = null;
        public string Ext
        {
            get
            {
                return m_ext;
            }
            set
            {
                m_ext = value;
                NotifyPropertyChanged("Ext");
            }
        }
        #endregion

        #region Location
        string m_location = null;
        public string Location
        {
            get
            {
                return m_location;
            }
            set
            {
                m_location = value;
                NotifyPropertyChanged("Location");
            }
        }
        #endregion


        public NewOfficeFileDialog(ConfiguratorProject configurator, FileExtensions.FileExtensionEnum fileType)
        {
            // fake out a datacontext so we can use the DynamicResource binding for the SharedResource
            this.Resources.MergedDictionaries.Add(SharedResourceDictionaryManager._me.SharedDictionary);
            this.DataContext = this;
            // The assert is active only in debug builds, so the null check below still guards the
            // Location assignment in other builds.
            Debug.Assert(configurator != null);

            Configurator = configurator;
            FileType = fileType;
            // Ext must be set here, before InitializeComponent, because binding the ListBox reads
            // OfficeTemplates, which filters files by it.
            Ext = FileExtensions.GetExtension(fileType);

            if(Configurator != null)
                Location = Configurator.ConfiguratorDirectory;

            Owner = UtilityFunctions.GetActiveWindow();

            InitializeComponent();


            // This runs after InitializeComponent because the change callback writes to tbName,
            // which is created there. It passes the default or current name through GetUniqueName
            // now that Configurator is set.
            CoerceValue(OutputNameProperty);

        }

        /// <summary>
        /// Each check that fails or is declined returns and leaves the dialog open. Only the full
        /// path through sets DialogResult to true and closes the window.
        /// </summary>
        private void btnOK_Click(object sender, RoutedEventArgs e)
        {
            // A null or empty name is refused before any folder or file work starts.
            if(string.IsNullOrEmpty(OutputName))
            {
                MessageBox.Show(Properties.Resources.OutputNameCannotBeEmpty, Properties.Resources.AppName, MessageBoxButton.OK, MessageBoxImage.Hand);
                return;
            }

            // Directory.Exists returns false for a null or invalid Location, so that case also
            // reaches the create prompt. The exception from CreateDirectory is then shown to the
            // user.
            if (!Directory.Exists(Location))
            {
                CustomMessageBox msg = new CustomMessageBox(Properties.Resources.TheFolder + " " + Location + "\r\n" + Properties.Resources.DirectoryDoesNotExistCreate,
                                Properties.Resources.AppName, CustomMessageBox.CustomMessageBoxIconEnum.Exclamation, new string[]
                                           { Properties.Resources.OK, Properties.Resources.Cancel }, null);
                // ShowDialog is compared against the button captions passed in, so it yields the
                // caption of the chosen button; any result other than OK abandons the click.
                if (msg.ShowDialog() == Properties.Resources.OK)
                {
                    try
                    {
                        Directory.CreateDirectory(Location);
                    }
                    catch (Exception exception)
                    {
                        CustomMessageBox msg1 = new CustomMessageBox(exception.Message, Properties.Resources.AppName, CustomMessageBox.CustomMessageBoxIconEnum.Exclamation, new string[]
                                       { Properties.Resources.OK }, exception);
                        msg1.ShowDialog();
                        return;
                    }
                }
                else
                {
                    return;
                }
            }

            // For example, Location C:\Out, OutputName Quote and an Ext of docx give
            // C:\Out\Quote.docx.
            var tmpPath = Path.Combine(Location, OutputName + "." + Ext);
            if (File.Exists(tmpPath))
            {
                CustomMessageBox msg = new CustomMessageBox(Properties.Resources.TheFile + " " + tmpPath+ "\r\n" + Properties.Resources.FileAlreadyExistsOverwrite,
                                Properties.Resources.AppName, CustomMessageBox.CustomMessageBoxIconEnum.Exclamation, new string[]
                                           { Properties.Resources.OK, Properties.Resources.Cancel }, null);
                // Only the Cancel caption stops here; any other result goes on to overwrite the
                // file.
                if (msg.ShowDialog() == Properties.Resources.Cancel)
                    return;
            }

            var fieldInfoDoc = new OfficeTemplate();
            // The field definitions sit beside the template in an XML file, whose path is the
            // template path with the Ext text replaced by xml. They are read before the copy is
            // made.
            Serializer<OfficeTemplate>.DeSerializeXMLFromFile(ref fieldInfoDoc, SelectedTemplate.FullPath.Replace(Ext, "xml"));

            // Passing true overwrites an existing file, which the prompt above has already
            // allowed.
            File.Copy(SelectedTemplate.FullPath, tmpPath, true);
            IOutput output = null;

            // FileType picks the output class; both classes take the configurator and the chosen
            // name.
            if(FileType == FileExtensions.FileExtensionEnum.ExcelWorkbook)
            {
                output = new OutputExcel(Configurator, OutputName);
            }
            else if (FileType == FileExtensions.FileExtensionEnum.WordDocument)
            {
                output = new OutputWord(Configurator, OutputName);
            }
            else
            {
                Debug.Assert(false, "unknown office template type?");
                return;
            }


            output.FilePath = tmpPath;

            // Every field read from the template's XML is pointed at the new output through
            // ParentOutput.
            foreach (var field in fieldInfoDoc.AllFields)
            {
                field.ParentOutput = output;
            }
            
            DialogResult = true;
            this.Close();
        }

        /// <summary>
        /// Setting DialogResult to false lets the caller see that the dialog was cancelled.
        /// </summary>
        private void btnCancel_Click(object sender, RoutedEventArgs e)
        {
            DialogResult = false;
            this.Close();
        }

        /// <summary>
        /// Return commits the typed text at once instead of waiting for the box to lose focus.
        /// UpdateSource runs OutputName's coercion, and UpdateTarget then reloads the box with the
        /// coerced result.
        /// </summary>
        private void tbName_PreviewKeyDown(object sender, KeyEventArgs e)
        {
            if (e.Key == Key.Return)
            {
                tbName.GetBindingExpression(TextBox.TextProperty).UpdateSource();
                tbName.GetBindingExpression(TextBox.TextProperty).UpdateTarget();
            }
        }
    }
}
