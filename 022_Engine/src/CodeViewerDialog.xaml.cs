/*
 * Shows a rule script in a SyntaxEditor set up for VB, compiles it on a background worker and
 * feeds the resulting compiler messages into the error grid below the editor. Compiling starts
 * once at construction, again from the Recompile button, and after any text change whose caret
 * line differs from the one recorded at the previous change. Each run snapshots the editor text,
 * the ConfiguratorInfo and the configurator directory. Its Compiler comes back to the UI thread
 * through the progress event. Saving writes the text as a package, then points Filepath and the
 * directory at the chosen file.
 */
using System;
using System.Windows.Markup;
using System.Windows;
using System.ComponentModel;
using System.Windows.Documents;
using System.Windows.Controls;

using Microsoft.VisualBasic;
using System.Collections.Generic;
using Microsoft.Win32;
using ActiproSoftware.SyntaxEditor;
using System.Windows.Controls.Primitives;

namespace Engine
{
    /// <summary>
    /// Interaction logic for CodeViewerDialog.xaml
    /// </summary>
    public partial class CodeViewerDialog : Window
    {
        #region Declarations
        /// <summary>
        /// Folder of the current file; passed to every compile and save, and replaced after a
        /// successful save.
        /// </summary>
        private string m_configuratorDirectory;
        /// <summary>
        /// Backing field for ConfigInfo; it stays null until the constructor or the getter fills
        /// it.
        /// </summary>
        private ConfiguratorInfo m_configInfo;
        /// <summary>
        /// Caret line recorded at the last text change, which SE_TextChanged compares against; it
        /// starts at 0 before any edit.
        /// </summary>
        private int m_lastLine = 0;
        private int m_lastNumOfLines = 0;

        /// <summary>
        /// Defaults to an empty string until the constructor assigns the path it was given.
        /// </summary>
        public static readonly DependencyProperty FilepathProperty = DependencyProperty.Register("Filepath", typeof(string), typeof(CodeViewerDialog), new PropertyMetadata("", new PropertyChangedCallback(FilepathPropertyChanged)));
        #endregion

        #region Constructor
        public CodeViewerDialog(string theTextToView, string filepath, ConfiguratorInfo info)
        {
            //Load Shared Resource Dictionary
            this.Resources.MergedDictionaries.Add(SharedResourceDictionaryManager._me.SharedDictionary);

            this.DataContext = this;        //*( needed for data-binding to > work

            Owner = UtilityFunctions.GetActiveWindow();       
            //The run-time environment doesn't always know who the parent should be
            //as it might be a background event (and given the design of the environment)
            //it is quite possible that a background event might want to pop up a message box
            //that being the case - the runtime doesn't KNOW which window to modal-ize

            InitializeComponent();
            // Copy the TextBox contents to the editor.
            SE.Text = theTextToView;
            // Remember where the file lives.
            ConfiguratorDirectory = System.IO.Path.GetDirectoryName(filepath);
            Filepath = filepath;
            ConfigInfo = info;
            // Editing is turned on here so that text changes, and with them the line-change
            // recompile, can happen.
            SE.Document.ReadOnly = false;
            // Refresh the SyntaxEditor characteristics and shared Document characteristics.
            RefreshSESharedVariables();
            ValidateASynch();

            // Subscribed last so the text assignment above does not reach SE_TextChanged; the
            // explicit ValidateASynch call covers the first compile.
            SE.TextChanged += new EventHandler(SE_TextChanged);
        }
        #endregion

        #region Properties
        /// <summary>
        /// Gets or sets the m_configuratorDirectory.
        /// </summary>
        public string ConfiguratorDirectory
        {
            get { return m_configuratorDirectory; }
            set { m_configuratorDirectory = value; }
        }

        /// <summary>
        /// Gets or sets the m_configInfo.
        /// </summary>
        public ConfiguratorInfo ConfigInfo
        {
            get
            {
                // Lazily creates a default instance, so ConfigInfo never returns null, even when
                // the constructor received null.
                if (m_configInfo == null)
                {
                    m_configInfo = new ConfiguratorInfo();
                }
                return m_configInfo;
            }
            set { m_configInfo = value; }
        }

        /// <summary>
        /// Gets or sets the Filepath property.
        /// </summary>
        public string Filepath
        {
            get { return (string)GetValue(FilepathProperty); }
            set { SetValue(FilepathProperty, value); }
        }
        /// <summary>
        /// Invoked when the "Filepath" changes.
        /// </summary>
        private static void FilepathPropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {
        }

        /// <summary>
        /// Exposes the shared ConfigureSettingsClass._me instance as a property of the dialog,
        /// which is its own DataContext.
        /// </summary>
        public ConfigureSettingsClass ConfigureSettings
        {
            get { return ConfigureSettingsClass._me; }
        }
        #endregion

        #region Method 1,....n



        /// <summary>
        /// Performs an asynchronous validation of the PrimaryFile.
        /// </summary>
        private void ValidateASynch()
        {
            // A new worker and a new Compiler per call, so each run keeps its own results and runs
            // share no state.
            System.ComponentModel.BackgroundWorker backgroundWorker = new System.ComponentModel.BackgroundWorker();
            // Required because results come back through ReportProgress, which throws
            // InvalidOperationException when progress reporting is off.
            backgroundWorker.WorkerReportsProgress = true;

            // Wire the events.
            backgroundWorker.DoWork += new System.ComponentModel.DoWorkEventHandler(backgroundWorker_DoWork);
            backgroundWorker.RunWorkerCompleted += new System.ComponentModel.RunWorkerCompletedEventHandler(backgroundWorker_RunWorkerCompleted);
            backgroundWorker.ProgressChanged += new System.ComponentModel.ProgressChangedEventHandler(backgroundWorker_ProgressChanged);

            // Execute the background task.
            object[] arguments = { SE.Text, new Compiler(), ConfigInfo, ConfiguratorDirectory }; //4 things now
            backgroundWorker.RunWorkerAsync(arguments);
        }

        /// <summary>
        /// Performs the background task for validating this Configurator.
        /// </summary>
        private void backgroundWorker_DoWork(object sender, System.ComponentModel.DoWorkEventArgs e)
        {
            object[] arguments = (object[])e.Argument;

            // Convert.ToString turns a null entry into an empty string rather than throwing.
            string theText = Convert.ToString(arguments[0]);
            Compiler compiler = (Compiler)arguments[1];
            ConfiguratorInfo configuratorInfo = (ConfiguratorInfo)arguments[2];
            string configuratorDirectory = Convert.ToString(arguments[3]);

            // Perform the validation.
            compiler.Compile(theText,
                                false,
                                false,
                                false,
                                false,
                                "", configuratorInfo, configuratorDirectory);
            System.ComponentModel.BackgroundWorker backgroundWorker = sender as System.ComponentModel.BackgroundWorker;
            // Hands the finished Compiler to ProgressChanged, which BackgroundWorker raises on the
            // thread that started it (here the UI thread), so the grid is updated there.
            backgroundWorker.ReportProgress(100, compiler);   //put the argument into the User Controls Property
        }

        /// <summary>
        /// Invoked when the background task has progressed.
        /// </summary>
        private void backgroundWorker_ProgressChanged(object sender, System.ComponentModel.ProgressChangedEventArgs e)
        {
            // Only DoWork reports progress, and always with a Compiler, so this cast gets the
            // run's compiler.
            SetErrorViewMessages(e.UserState as Compiler);
        }

        /// <summary>
        /// Invoked after the background task has been completed.
        /// </summary>
        private void backgroundWorker_RunWorkerCompleted(object sender, System.ComponentModel.RunWorkerCompletedEventArgs e)
        {
        }

        /// <summary>
        /// Sets the messages on the ErrorViewer.
        /// </summary>
        private void SetErrorViewMessages(Compiler compiler)
        {
            // Replaces the grid's whole collection; the viewer's change callback then raises
            // PropertyChanged so its ItemsSource binding refreshes.
            errorViewer.XCompilerMessages = compiler.CompilerMessages;
        }

        /// <summary>
        /// Invoked when the Text on the SyntaxEditor is changed.
        /// </summary>
        private void SE_TextChanged(object sender, EventArgs e)
        {
            if (m_lastLine != SE.Caret.DocumentPosition.Line)
            {
                // The caret moved to another line: revalidate asynchronously.
                ValidateASynch();
            }
            m_lastLine = SE.Caret.DocumentPosition.Line;
            m_lastNumOfLines = SE.Document.Lines.Count;
        }

        /// <summary>
        /// Initial setup of the SyntaxEditor based on the shared variables in this class.
        /// </summary>
        private void RefreshSESharedVariables()
        {
            // Use a random document filename so the document isn't associated with a language by filename.
            SE.Document.Filename = Guid.NewGuid().ToString();
            // The VB language and the .NET resolver come from the shared ActiproManager.Me
            // instance, so every viewer uses the same objects.
            SE.Document.Language = ActiproManager.Me.VBLanguage;
            SE.Document.LanguageData = ActiproManager.Me.DotNetResolver;
        }

        private void btnSave_Click(object sender, RoutedEventArgs e)
        {

            SaveFileDialog saveFileDialog = new SaveFileDialog();
            // Starts from the current file so its name is offered by default.
            saveFileDialog.FileName = Filepath;
            saveFileDialog.Filter = "ELTALIA Configurator file (*.kbc)|*.kbc";
            // ShowDialog returns a nullable bool; cancelling or closing gives false, and then
            // nothing is written.
            if (saveFileDialog.ShowDialog() == true)
            {
                // Writes using the directory the script came from; only afterward does the dialog
                // switch to the new location.
                ConfiguratorIO.WriteConfiguratorPackageFromCodeString(SE.Text, ConfigInfo, saveFileDialog.FileName, ConfiguratorDirectory);

                // Later compiles and saves now use the chosen file and its folder.
                Filepath = saveFileDialog.FileName;
                ConfiguratorDirectory = System.IO.Path.GetDirectoryName(Filepath);
            }

        }

        private void btnRecompile_Click(object sender, RoutedEventArgs e)
        {
            ValidateASynch();
        }

        private void errorViewer_GridDoubleClicked(XCompilerMessage xCompilerMessageClicked)
        {
            if (xCompilerMessageClicked == null)
            {
                return;
            }
            int lineOfClick = xCompilerMessageClicked.Line;
            SE.SelectedView.Selection.SelectRange(SE.Document.Lines[lineOfClick - 1].TextRange);
            // Moves keyboard focus from the grid back to the editor so typing goes to the selected
            // line.
            SE.Focus();
        }
        #endregion
    }
}
