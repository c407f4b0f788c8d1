/*
 * Hosts the main ribbon workspace and routes every ribbon command, dialog button and side-pane
 * choice to the shared state in App.Shared. Startup waits for the component manager to finish
 * loading, then opens the project named on the command line or starts a new 10 by 10 grid. Files
 * and reports follow one of two routes chosen by UtilityFunctions.IsXBAP: the desktop writes
 * straight to disk through file dialogs, while the browser hands serialized bytes out through
 * SaveXBAPRequested and SaveReportRequested and shows reports in the built-in viewer. Overlay
 * dialogs open and close only through Is...Visible flags on App.Shared, which the XAML binds to
 * Visibility. Grid edits such as resizing, inline manifolds and manifold runs check the current
 * selection before any cell changes.
 */
using System;
using System.Collections.Generic;
using System.IO;
using System.Linq;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Data;
using System.Windows.Documents;
using System.Windows.Documents.Serialization;
using System.Windows.Input;
using System.Windows.Media;
using System.Windows.Media.Imaging;
using System.Windows.Media.Media3D;
using System.Windows.Markup;
using System.Windows.Xps;
using System.Windows.Xps.Packaging;
using System.Windows.Xps.Serialization;
using System.IO.IsolatedStorage;
using System.IO.Packaging;
using System.Collections.ObjectModel;
using Microsoft.Win32;
using Microsoft.Windows.Controls.Ribbon;
using System.ComponentModel;
using CalsaNexInterfaces;
using System.Diagnostics;
using System.Reflection;



namespace CalsaNex
{
    /// <summary>
    /// Interaction logic for MainUICore.xaml
    /// </summary>
    public partial class MainUICore : UserControl
    {
        // events
        public event SaveXBAPRequestedEventHandler SaveXBAPRequested;
        /// <summary>
        /// Raised with a file name ending in .mpcx and the serialized project bytes when saving in
        /// the browser. The subscriber decides where the bytes go, and with no subscriber nothing
        /// is saved.
        /// </summary>
        public delegate void SaveXBAPRequestedEventHandler(string filename, byte[] byteArray);
        public event SaveReportRequestedEventHandler SaveReportRequested;
        /// <summary>
        /// Raised with the project name plus .xps and the in-memory XPS bytes of the report shown
        /// in the viewer. As with the project event, the host writes the bytes.
        /// </summary>
        public delegate void SaveReportRequestedEventHandler(string filename, byte[] byteArray);

        private IsolatedStorageDialogMode m_isolatedStorageDialogMode;

        #region Constructors

        /// <summary>
        /// Wires the side-pane boxes and the overlay dialogs to their handlers. The dialogs never
        /// hide themselves: each handler closes its dialog by clearing the matching visibility flag
        /// on App.Shared.
        /// </summary>
        public MainUICore()
        {
            // databind to self, which has properties
            this.DataContext = this;

            // Runs after DataContext is set, so the bindings created here see this control as
            // their source from the first layout, including the ModeItems list.
            InitializeComponent();

            //// wire up sub controls
            m_schemSelectBox.SelectionChanged += new SchemBoxSelectionChangedEventHandler(m_schemSelectBox_SelectionChanged);
            m_compSelectBox.SelectionChanged += new CompSelectBoxSelectionChangedEventHandler(m_compSelectBox_SelectionChanged);
            // The multi-position options box reuses the component handler, so a component picked
            // there follows the same rule: it goes to the active container or to the whole
            // selection.
            m_multiPosOptionsBox.SelectionChanged += new CompSelectBoxSelectionChangedEventHandler(m_compSelectBox_SelectionChanged);
            projectProperties.OKClicked += new OKClickedEventHandler(projectProperties_OKClicked);
            helpForm.CloseClicked += new EventHandler(helpForm_CloseClicked);
            aboutForm.Clicked += new AboutForm.FormClickedEventHandler(aboutForm_Clicked);
            outputPackage.CancelClicked += new OutputPackage.ClickEventHandler(outputPackage_CancelClicked);
            outputPackage.OKClicked += new OutputPackage.ClickEventHandler(outputPackage_OKClicked);
            checkForUpdates.CheckNowClicked += new CheckForUpdates.CheckNowClickedEventHandler(checkForUpdates_CheckNowClicked);
            checkForUpdates.CloseClicked += new CheckForUpdates.CloseClickedEventHandler(checkForUpdates_CloseClicked);
            
            }

        #region wire these up in XAML Designer 

        /// <summary>
        /// Subscribes to ComponentsFinishedLoading instead of opening anything here, so the first
        /// project is created only after the component catalog exists. Reading App.Shared and
        /// App.ComponentManager into unused locals only forces both to be created first.
        /// </summary>
        public void userControl_Loaded(object sender, RoutedEventArgs e)
        {
            // touch the core app and the component manager, so their properties are available
            var shared = App.Shared;
            var componentManager = App.ComponentManager;

            App.ComponentManager.ComponentsFinishedLoading += new ComponentConfiguratorManager.ComponentsFinishedLoadingHandler(ComponentManager_ComponentsFinishedLoading);
        }

        /// <summary>
        /// Picks the first project. On the desktop with at least one command-line argument,
        /// argument zero goes to Open as a file path and any further arguments are ignored. In the
        /// browser, or with no arguments, a fresh grid is created.
        /// </summary>
        public void ComponentManager_ComponentsFinishedLoading()
        {
            // do we have a request to open a project on startup?
            if ((App.Shared.CommandLineArgs.Count > 0) &&
                !UtilityFunctions.IsXBAP())
            {
                Open(App.Shared.CommandLineArgs[0]);
            }
            else
            {
                // default to a new grid
                New();
            }
        }
        #endregion

        #endregion

        #region Toolbar options

        /// <summary>
        /// Backing list for the mode selector. It is built once on first read and then reused, so
        /// both ListBoxes in the XAML always see the same collection instance.
        /// </summary>
        private ObservableCollection<ModeItem> m_modeItems;
        public ObservableCollection<ModeItem> ModeItems
        {
            get
            {
                if (m_modeItems == null)
                {
                    m_modeItems = new ObservableCollection<ModeItem>();
                    // Each item pairs a caption, a tooltip and a 32 by 32 pack-URI icon with the
                    // GridMode it selects. The XAML uses GridMode as SelectedValuePath and binds
                    // SelectedValue to ActiveGrid.Mode, so the order of these three Adds is the
                    // on-screen order of the buttons.
                    m_modeItems.Add(new ModeItem { Title = CalsaNex.Properties.Resources.RibbonSchematicMode,
                                                    Description = CalsaNex.Properties.Resources.RibbonSchematicModeDesc,
                                                    Source = @"pack://application:,,,/CalsaNex;component/IMAGES/SCHEM_32x32.png",
                                                    GridMode = GridMode.SchematicDesign});
                    m_modeItems.Add(new ModeItem { Title = CalsaNex.Properties.Resources.RibbonRealViewMode, 
                                                    Description = CalsaNex.Properties.Resources.RibbonRealViewModeDesc,
                                                    Source = @"pack://application:,,,/CalsaNex;component/IMAGES/REALVIEW3_32x32.png",
                                                    GridMode = GridMode.RealView});
                    m_modeItems.Add(new ModeItem { Title = CalsaNex.Properties.Resources.RibbonEngineeringCalculationsMode,
                                                    Description = CalsaNex.Properties.Resources.RibbonEngineeringCalculationsModeDesc,
                                                    Source = @"pack://application:,,,/CalsaNex;component/IMAGES/POTION_32x32.png",
                                                    GridMode = GridMode.EngineeringAnalysis});                    
                }

                return m_modeItems;
            }
        }

        #endregion

        #region Document Viewer

        /// <summary>
        /// Hides the report overlay. Its Visibility is bound to IsDocViewerVisible through
        /// BooleanToVisibilityConverter, so clearing the flag is all that is needed.
        /// </summary>
        public void m_btnCloseDocViewer_Click(object sender, RoutedEventArgs e)
        {
            App.Shared.IsDocViewerVisible = false;
        }

        /// <summary>
        /// Serializes the document now in the viewer into an in-memory XPS package; nothing is
        /// written to disk on this path. The cast needs the viewer to hold a FixedDocument, which
        /// is what DoReportXBAP puts there. The bytes are handed to SaveReportRequested, or dropped
        /// when nobody subscribes.
        /// </summary>
        public void m_btnSaveReport_Click(object sender, RoutedEventArgs e)
        {
            MemoryStream ms = new MemoryStream();
            SerializerWriter writer =
                new XpsSerializerFactory().CreateSerializerWriter(ms);
            writer.Write((FixedDocument)docViewer.Document);
            if (SaveReportRequested != null)
                SaveReportRequested(App.Shared.ActiveProject.Name + ".xps", ms.ToArray());
        }

        public void linkELTALIA_Click(object sender, RoutedEventArgs e)
        {
            // Opens the fixed web address through UtilityFunctions.OpenWebsite only on the
            // desktop; in the browser the click does nothing.
            if (!UtilityFunctions.IsXBAP())
            {
                UtilityFunctions.OpenWebsite("http://www.configurator-maker.example");
            }
        }
        #endregion

        #region RibbonComboBox_events

        /// <summary>
        /// The row and column boxes bind Text with UpdateSourceTrigger=Explicit, so typed text
        /// stays in the box until one of these handlers pushes it. When ConfirmResizeGrid agrees,
        /// the binding source is updated and the grid resizes. When the user declines, both boxes
        /// are rewritten from the grid's current Rows and Columns, which drops the edit.
        /// </summary>
        public void RibbonComboBox_DropDownClosed(object sender, EventArgs e)
        {
            if (ConfirmResizeGrid())
            {
                // have to explictly do the binding, for some reason the RibbonToggle Button is erasing the binding
                BindingExpression be = (sender as RibbonComboBox).GetBindingExpression(ComboBox.TextProperty);
                be.UpdateSource();            
            }
            else
            {
                // Both boxes are reset, not only the sender, because ConfirmResizeGrid read both
                // of them and a pending edit in the other box would otherwise stay on screen.
                cbRows.Text = App.Shared.ActiveGrid.Rows.ToString();
                cbColumns.Text = App.Shared.ActiveGrid.Columns.ToString();
            }
        }

        public void RibbonComboBox_KeyDown(object sender, KeyEventArgs e)
        {
            // Only Return commits here; any other key leaves the text pending until the drop-down
            // closes or focus leaves the box.
            if (e.Key == Key.Return)
            {
                if (ConfirmResizeGrid())
                {
                    // have to explictly do the binding, for some reason the RibbonToggle Button is erasing the binding
                    BindingExpression be = (sender as RibbonComboBox).GetBindingExpression(ComboBox.TextProperty);
                    be.UpdateSource();                               
                }
                else
                {
                    cbRows.Text = App.Shared.ActiveGrid.Rows.ToString();
                    cbColumns.Text = App.Shared.ActiveGrid.Columns.ToString();
                }
            }
        }

        public void RibbonComboBox_LostFocus(object sender, RoutedEventArgs e)
        {
            // Commits on focus loss with the same confirm-or-restore rule as the drop-down and
            // Return handlers.
            if (ConfirmResizeGrid())
            {
                // have to explictly do the binding, for some reason the RibbonToggle Button is erasing the binding
                BindingExpression be = (sender as RibbonComboBox).GetBindingExpression(ComboBox.TextProperty);
                be.UpdateSource();                    
            }
            else
            {
                cbRows.Text = App.Shared.ActiveGrid.Rows.ToString();
                cbColumns.Text = App.Shared.ActiveGrid.Columns.ToString();
            }
        }

        /// <summary>
        /// Asks before a shrink would drop occupied cells, and returns whether the resize may go
        /// ahead. Rows past the new count are scanned first, then columns past the new count, using
        /// 1-based cell addresses. The first non-empty cell raises one OK/Cancel prompt, and its
        /// answer is returned at once for the whole resize. Growing the grid, or shrinking over
        /// empty cells only, returns true with no prompt.
        /// </summary>
        public bool ConfirmResizeGrid()
        {
            // Text that is not a whole number within the Int16 range, such as a non-numeric or very
            // large entry, returns false with no prompt, so the caller restores both boxes.
            short newRows, newCols;
            if (!Int16.TryParse(cbRows.Text, out newRows) || !Int16.TryParse(cbColumns.Text, out newCols))
                return false;

            // check for occupied cells
            if (newRows < App.Shared.ActiveGrid.Rows)
            {
                // Example: a 10 by 10 grid cut to 8 rows scans rows 9 and 10 across columns 1 to
                // 10, which is 20 cells, before any column check.
                for (int r = newRows + 1; r <= App.Shared.ActiveGrid.Rows; r++)
                {
                    for (int c = 1; c <= App.Shared.ActiveGrid.Columns; c++)
                    {
                        SchematicCell sc = App.Shared.ActiveGrid.Cell(r, c) as SchematicCell;

                        if (!sc.IsEmpty)
                        {
                            MessageBoxResult reply = MPCMessageBox.Show(CalsaNex.Properties.Resources.ConfirmGridResize,
                                                                                MessageBoxButton.OKCancel,
                                                                                MessageBoxImage.Question);

                            if (reply == MessageBoxResult.Cancel)
                            {
                                // Forget about it
                                return false;
                            }
                            else
                            {
                                // Jump out of both loops
                                return true;
                            }
                        }
                    }
                }
            }

            if (newCols < App.Shared.ActiveGrid.Columns)
            {
                // Mirrors the row scan: columns newCols+1 up to the current count, every row in
                // each. Example: cutting 10 columns to 7 scans columns 8, 9 and 10.
                for (int c = newCols + 1; c <= App.Shared.ActiveGrid.Columns; c++)
                {
                    for (int r = 1; r <= App.Shared.ActiveGrid.Rows; r++)
                    {
                        SchematicCell sc = App.Shared.ActiveGrid.Cell(r, c) as SchematicCell;

                        if (!sc.IsEmpty)
                        {
                            MessageBoxResult reply = MPCMessageBox.Show(CalsaNex.Properties.Resources.ConfirmGridResize,
                                                                                MessageBoxButton.OKCancel,
                                                                                MessageBoxImage.Question);

                            if (reply == MessageBoxResult.Cancel)
                            {
                                // Forget about it
                                return false;
                            }
                            else
                            {
                                // Jump out of both loops
                                return true;
                            }
                        }
                    }
                }
            }
            return true;
        }

        #endregion

        #region RibbonToggleButton_events

        // to make the toggle buttons act like radio buttons
        // see http://stackoverflow.com/questions/2823795/problem-with-wpf-toolkit-ribbontogglebutton
        public void SchematicMode_SelectionChanged(object sender, System.Windows.Controls.SelectionChangedEventArgs e)
        {
            // update listbox and all containers
            ListBox lb = sender as ListBox;
            // Pulls ActiveGrid.Mode back into SelectedValue, then refreshes the IsChecked binding
            // of each visible item's ToggleButton, so the checked look always follows the list
            // selection. The template binds IsChecked one way to ListBoxItem.IsSelected and makes
            // the buttons not hit-testable, so the list is the only thing that changes them.
            lb.GetBindingExpression(ListBox.SelectedValueProperty).UpdateTarget();
            // Items the generator has not realized yet have no container; they get a fresh binding
            // when they are generated, so skipping them is enough.
            foreach (var item in (sender as ListBox).Items)
            {
                // you can get a container for the item
                var container = (ListBoxItem)lb.ItemContainerGenerator.ContainerFromItem(item);
                
                // something will not be realized yet, on screen
                if (container != null)
                {
                    // and now you get the template part
                    var radioBtn = FindVisualChild<System.Windows.Controls.Primitives.ToggleButton>(container);
                    // FindVisualChild returns null when the item's template holds no ToggleButton,
                    // and the refresh is then skipped for that item.
                    if (radioBtn != null)
                        // do whatever you want with the control
                        radioBtn.GetBindingExpression(System.Windows.Controls.Primitives.ToggleButton.IsCheckedProperty).UpdateTarget();
                }

            }
        }

        /// <summary>
        /// Finds the first visual child of the given type, searching depth first.
        /// </summary>
        public static childItem FindVisualChild<childItem>(DependencyObject obj) where childItem : DependencyObject
        {
            // Each child is tested before its own subtree is searched, so the match returned is
            // the first one in depth-first pre-order. Null means no descendant of that type exists
            // under obj, including when obj has no visual children.
            for (int i = 0; i < VisualTreeHelper.GetChildrenCount(obj); i++)
            {
                DependencyObject child = VisualTreeHelper.GetChild(obj, i);
                if (child is childItem)
                {
                    return (childItem)child;
                }

                childItem childOfChild = FindVisualChild<childItem>(child);
                if (childOfChild != null)
                {
                    return childOfChild;
                }
            }

            return null;
        }

        #endregion

        #region ProjectPropertiesForm events
        public void projectProperties_OKClicked()
        {
            // Each overlay's Visibility is bound in XAML to a flag on App.Shared, so closing a
            // dialog, here and in the handlers below, means clearing its flag.
            App.Shared.IsProjectPropertiesDialogVisible = false;
        }
        #endregion

        #region HelpForm events
        public void helpForm_CloseClicked(object sender, EventArgs e)
        {
            App.Shared.IsHelpFormDialogVisible = false;
        }
        #endregion

        #region AboutForm events
        public void aboutForm_Clicked()
        {
            App.Shared.IsAboutFormVisible = false;
        }
        #endregion

        #region OutputPackage

        /// <summary>
        /// Runs the outputs ticked in the output dialog in a fixed order: the BOM, the report, then
        /// the two CAD targets. Four gates come first, after the dialog is hidden: a project whose
        /// only grid is empty, a project that fails Build, and a project with no Name each stop
        /// here with a message, and a cancelled choice of the results folder stops it silently. A
        /// failing output adds a label to VendorsFailed, the later outputs still run, and one
        /// summary message closes the run.
        /// </summary>
        public void outputPackage_OKClicked()
        {
            App.Shared.IsOutputPackageVisible = false;

            // Only a project with a single grid is checked for emptiness here; with two or more
            // grids, Build decides.
            if (App.Shared.ActiveProject.Grids.Count == 1 && App.Shared.ActiveProject.Grids[0].IsEmpty)
            {
                MPCMessageBox.Show(CalsaNex.Properties.Resources.GridIsEmpty);
                return;
            }

            // rebuild first
            if (!App.Shared.ActiveProject.Build())
            {
                MPCMessageBox.Show(CalsaNex.Properties.Resources.ProjectIsInvalidPleaseCheckGrids,
                                    CalsaNex.Properties.Resources.AppName,
                                    MessageBoxButton.OK,
                                    MessageBoxImage.Exclamation);
                return;
            }

            // Build runs before the name check, so an unnamed but valid project is still rebuilt
            // before it is refused.
            if (String.IsNullOrEmpty(App.Shared.ActiveProject.Name))
            {
                MPCMessageBox.Show(CalsaNex.Properties.Resources.ProjectMustBeSavedBeforeBuild,CalsaNex.Properties.Resources.AppName, MessageBoxButton.OK);
                return;
            }
            // Every output goes under the results folder, which the user picks the first time;
            // cancelling that dialog builds nothing.
            if (!UtilityFunctions.GetPathToResults())
                return;
            // Collects the labels of the outputs that returned false; its count picks which of the
            // two closing messages is shown.
            List<string> VendorsFailed = new List<string>();

            if (App.Shared.OutputToExcel)
            {
                // A false return from the BOM method on this CAD instance records a failure label,
                // and the remaining outputs still run.
                CAD objExcel = new CAD();

                if (!objExcel.DoExcelBOM(App.Shared.ActiveProject))
                {
                    VendorsFailed.Add("Excel BOM");
                }
            }

            // Short-circuit evaluation runs DoReport only when OutputToReport is set; passing true
            // opens the finished report.
            if (App.Shared.OutputToReport && !DoReport(App.Shared.ActiveProject, true))
            {
                VendorsFailed.Add("Report");
            }

            // For the OutputToSW target, a missing install or a version below the threshold only
            // shows a message and adds nothing to VendorsFailed, so these cases do not appear in
            // the closing list.
            if (App.Shared.OutputToSW)
            {
                if (!Engine.UtilityFunctions.IsSolidworksInstalled())
                {
                    MPCMessageBox.Show(CalsaNex.Properties.Resources.SolidworksNotInstalled);
                }
                
                else
                {
                    if (!Engine.UtilityFunctions.IsSolidworksVersionAbove(15))
                    {
                        MPCMessageBox.Show(CalsaNex.Properties.Resources.SolidworksMustBe2007OrLater);
                    }
                    else
                    {
                        CAD obj = new CAD();

                        if (!obj.DoSolidWorks(App.Shared.ActiveProject))
                        {
                            VendorsFailed.Add("Solidworks");
                        }

                    }
                }
            }

            // The OutputToACAD target uses the same two gates, install first and version second,
            // and likewise only shows a message when either check fails.
            if (App.Shared.OutputToACAD)
            {
                if (!Engine.UtilityFunctions.IsAutoCADInstalled())
                {
                    MPCMessageBox.Show(CalsaNex.Properties.Resources.AutoCADMustBe2010OrLater);
                }

                else
                {
                    if (!Engine.UtilityFunctions.IsAutoCADVersionAbove(18))
                    {
                        MPCMessageBox.Show(CalsaNex.Properties.Resources.AutoCADMustBe2010OrLater);
                    }
                    else
                    {
                        // One CAD instance produces both OutputToACAD drawings. Each result is
                        // checked on its own, so the panel drawing is still tried after the
                        // schematic drawing fails.
                        CAD objAutoCAD = new CAD();

                        if (!objAutoCAD.DoAutoCADSchematic(App.Shared.ActiveProject))
                        {
                            VendorsFailed.Add("AutoCAD Schematic");
                        }

                        if (!objAutoCAD.DoAutoCADPanel(App.Shared.ActiveProject))
                        {
                            VendorsFailed.Add("AutoCAD");
                        }
                    }
                }
            }

            // CodeBase is a URI; GetFileNameWithoutExtension keeps only its last segment without
            // the extension, and that name goes to ShowAlreadyRunningWindow after all outputs have
            // finished.
            string appName = Path.GetFileNameWithoutExtension(Assembly.GetEntryAssembly().GetName().CodeBase);
            Engine.UtilityFunctions.ShowAlreadyRunningWindow(appName);

            #region Application Errors

            // Example: if the report and the panel drawing both fail, the message is the
            // FailedOutputs text followed by two lines, one label each, in the order the outputs
            // ran.
            if (VendorsFailed.Count > 0)
            {
                string s = CalsaNex.Properties.Resources.FailedOutputs + System.Environment.NewLine;

                foreach (string failure in VendorsFailed)
                {
                    s += failure + System.Environment.NewLine;
                }

                MPCMessageBox.Show(s, CalsaNex.Properties.Resources.AppName, MessageBoxButton.OK, MessageBoxImage.Asterisk);
            }
            else
            {
                MPCMessageBox.Show(CalsaNex.Properties.Resources.OutputsSucceeded, CalsaNex.Properties.Resources.AppName, MessageBoxButton.OK, MessageBoxImage.Asterisk);
            }
            #endregion
        }

        public void outputPackage_CancelClicked()
        {
            App.Shared.IsOutputPackageVisible = false;
        }
        #endregion

        #region check for updates

        public void checkForUpdates_CheckNowClicked()
        {
            // Starts updater.exe from the entry assembly's folder with the /checknow argument and
            // does not wait for it. Nothing is launched in the browser. A missing file shows a
            // message, any exception from the launch is reported with its text, and the dialog is
            // hidden in every case.
            try
            {
                if (!UtilityFunctions.IsXBAP())
                {
                    string path = Path.GetDirectoryName(Assembly.GetEntryAssembly().Location);
                    path = Path.Combine(path, "updater.exe");
                    if (File.Exists(path))
                    {
                        System.Diagnostics.Process.Start(path, "/checknow");
                    }
                    else
                    {
                        MPCMessageBox.Show(CalsaNex.Properties.Resources.CouldNotFindUpdaterFile);
                    }
                }
            }
            catch (Exception ex)
            {
                MPCMessageBox.Show(CalsaNex.Properties.Resources.CouldNotConnectToBelvotraServer + Environment.NewLine + Environment.NewLine + ex.Message);
            }

            App.Shared.IsCheckForUpdatesVisible = false;
        }

        public void checkForUpdates_CloseClicked()
        {
            App.Shared.IsCheckForUpdatesVisible = false;
        }

        #endregion

        #region Methods

        #region report

        /// <summary>
        /// Produces the project report by the route the host allows: in the browser it goes into
        /// the built-in viewer, on the desktop it becomes an XPS file. The returned flag feeds the
        /// failure list in outputPackage_OKClicked.
        /// </summary>
        public bool DoReport(MPCProject project, bool openWhenComplete)
        {
            if (UtilityFunctions.IsXBAP())
            {
                return this.DoReportXBAP(project, openWhenComplete);
            }

            return DoReportDesktop(project, openWhenComplete);            
        }

        public bool DoReportDesktop(MPCProject project, bool openWhenComplete)
        {
            FixedDocument fd = m_schemGridCtrl.GetFixedDocumentProjectReport(project);

            // The file is named after the project and placed in the folder from GetPathToResults.
            // Example: a project named Pump gives "Pump Report.xps" there. On success, and only
            // when asked, the file is opened by the shell's default handler.
            string reportFileName = project.Name + " Report.xps";

            string fileName = Path.Combine(project.GetPathToResults(), reportFileName);

            if (SaveFixedDocumentToXPS(fileName, fd))
            {
                if (openWhenComplete)
                    System.Diagnostics.Process.Start(fileName);

                return true;
            }

            return false;            
        }

        /// <summary>
        /// Shows the report in the overlay viewer instead of writing a file, and always returns
        /// true. m_btnSaveReport_Click later serializes whatever this method left in docViewer.
        /// </summary>
        public bool DoReportXBAP(MPCProject project, bool openWhenComplete)
        {
            docViewer.Document = m_schemGridCtrl.GetFixedDocumentProjectReport(project);

            if (openWhenComplete)
                App.Shared.IsDocViewerVisible = true;

            return true;
        }

        
        /// <summary>
        /// Saves the fixed document to XPS.
        /// </summary>
        /// <param name="path">Path name, with directory, filename, .xps extension.</param>
        /// <param name="fixedDoc">The FixedDocument to save.</param>
        /// <returns></returns>
        public bool SaveFixedDocumentToXPS(string path, FixedDocument fixedDoc)
        {
            // Declared outside the try so the finally block can close the package on both success
            // and failure; closing it is what completes the file on disk.
            XpsDocument xpsd = null;
            XpsDocumentWriter xpsw = null;

            try
            {
                // Any existing file is deleted first, so a new package is created rather than the
                // old one being opened for read-write.
                if (File.Exists(path))
                    File.Delete(path);

                string directory = Path.GetDirectoryName(path);
                // A missing folder is created through UtilityFunctions.CreateFolder. If that
                // fails, the method returns false without showing a message.
                if (!Directory.Exists(directory))
                {
                    if (!UtilityFunctions.CreateFolder(directory))
                        return false;
                }

                xpsd = new XpsDocument(path, FileAccess.ReadWrite);
                xpsw = XpsDocument.CreateXpsDocumentWriter(xpsd);
                xpsw.Write(fixedDoc);

                return true;
            }
            catch (Exception ex)
            {
                // Every other failure is shown here and reported as false, so callers need no
                // message of their own.
                MPCMessageBox.Show(CalsaNex.Properties.Resources.ErrorSavingReport + Environment.NewLine + ex.Message,
                                    CalsaNex.Properties.Resources.AppName,
                                    MessageBoxButton.OK,
                                    MessageBoxImage.Exclamation);
                return false;
            }
            finally
            {
                if (xpsd != null)
                    xpsd.Close();
            }
        }
         

        /// <summary>
        /// Saves the fixed document to XPS isolated storage.
        /// </summary>
        /// <param name="directoryName">Name of the directory.</param>
        /// <param name="fileName">Name of the file.</param>
        /// <param name="fixedDoc">The FixedDocument to save.</param>
        /// <returns></returns>
        public bool SaveFixedDocumentToXPSIsolatedStorage(string directoryName, string fileName, FixedDocument fixedDoc)
        {
            // Writes the report as an XPS package inside the application's isolated storage. The
            // package is opened over an isolated-storage stream and filled by the XPS writer, and
            // the XpsDocument is closed inside the using block so it finishes before the package
            // is disposed.
            try
            {
                using (IsolatedStorageFile iso = IsolatedStorageFile.GetUserStoreForApplication())
                {
                    // With the name passed as a search pattern, GetDirectoryNames returns nothing
                    // when the folder is absent, and that is the cue to create it.
                    if (iso.GetDirectoryNames(directoryName).Count() == 0)
                        iso.CreateDirectory(directoryName);
                    
                    IsolatedStorageFileStream zipStream = new IsolatedStorageFileStream(fileName, FileMode.Create, FileAccess.ReadWrite, iso);
                    using (Package machinePackage = System.IO.Packaging.Package.Open(zipStream,
                                                                    FileMode.OpenOrCreate,
                                                                    FileAccess.ReadWrite))
                    {
                        XpsDocument xpsDocument = new XpsDocument(machinePackage);
                        XpsDocumentWriter xw = XpsDocument.CreateXpsDocumentWriter(xpsDocument);

                        xw.Write(fixedDoc);

                        xpsDocument.Close();
                    }

                    iso.Close();  // releases the store; Remove would delete it with every file in it
                }

                return true;
            }
            catch (Exception ex)
            {
                MPCMessageBox.Show(CalsaNex.Properties.Resources.ErrorSavingReport + Environment.NewLine + ex.Message,
                                    CalsaNex.Properties.Resources.AppName,
                                    MessageBoxButton.OK,
                                    MessageBoxImage.Exclamation);
                return false;
            }
        }

        #endregion

        #region file management

        /// <summary>
        /// Replaces the active project with a new one holding a single 10 by 10 grid, which becomes
        /// the active grid. CloseActiveProject runs first so unsaved changes can be saved. IsDirty
        /// is cleared last, so the new project starts clean after its grid is sized.
        /// </summary>
        private void New()
        {
            if (!this.CloseActiveProject())
                return;
            
            App.Shared.ActiveProject = new MPCProject();

            SchematicGrid sg = new SchematicGrid(App.Shared.ActiveProject);
            App.Shared.ActiveProject.Grids.Add(sg);
            App.Shared.ActiveProject.ActiveGrid = App.Shared.ActiveProject.Grids[0];
            App.Shared.ActiveProject.ActiveGrid.Rows = 10;
            App.Shared.ActiveProject.ActiveGrid.Columns = 10;
            App.Shared.IsDirty = false;
        }

        /// <summary>
        /// Save and SaveAs differ only on the desktop. In the browser both serialize the project
        /// and hand the bytes to SaveXBAPRequested.
        /// </summary>
        private void Save()
        {
            if (UtilityFunctions.IsXBAP())
            {
                this.SaveXBAP();
            }
            else
            {
                this.SaveDesktop();
            }
        }

        private void SaveAs()
        {
            if (UtilityFunctions.IsXBAP())
            {
                this.SaveXBAP();
            }
            else
            {
                this.SaveAsDesktop();
            }
        }

        /// <summary>
        /// Asks for an .mpcx path and writes the project as XML there. The path and the clean state
        /// are recorded only when the dialog is confirmed, so cancelling leaves IsDirty set, which
        /// CloseActiveProject relies on to prompt again.
        /// </summary>
        private void SaveAsDesktop()
        {
            SaveFileDialog dialog = new SaveFileDialog();
            dialog.Filter = "MPC Project (*.mpcx)|*.mpcx";
            if (dialog.ShowDialog().Value)
            {
                Serializer<MPCProject>.SerializeXML(App.Shared.ActiveProject, dialog.FileName);
                App.Shared.ActiveProject.FilePath = dialog.FileName;
                App.Shared.IsDirty = false;
            }
        }

        private void SaveDesktop()
        {
            // Writes back to FilePath only when that file already exists. A project that was never
            // saved, or whose file has moved, falls through to SaveAsDesktop to pick a path.
            if (File.Exists(App.Shared.ActiveProject.FilePath))
            {
                Serializer<MPCProject>.SerializeXML(App.Shared.ActiveProject, App.Shared.ActiveProject.FilePath);
                App.Shared.IsDirty = false;
            }
            else
            {
                this.SaveAsDesktop();
            }
        }

        private void SaveXBAP()
        {
            // Builds the .mpcx bytes in memory and raises SaveXBAPRequested with the project name
            // plus .mpcx; IsDirty and FilePath are left as they are.
            byte[] bytes = Serializer<MPCProject>.GetSerializedByteArray(App.Shared.ActiveProject);
            if (SaveXBAPRequested != null)
            {
                SaveXBAPRequested(App.Shared.ActiveProject.Name + ".mpcx", bytes);
            }        
        }

        /// <summary>
        /// Writes the project XML into the application's isolated store, creating the file or
        /// truncating an existing one. It then records the name as FilePath and marks the project
        /// clean. An error is shown and leaves both of those unchanged.
        /// </summary>
        private void WriteMpcXBAP(string filename)
        {
            try
            {
                using (IsolatedStorageFile iso = IsolatedStorageFile.GetUserStoreForApplication())
                {                    
                    IsolatedStorageFileStream fs = new IsolatedStorageFileStream(filename, System.IO.FileMode.Create, System.IO.FileAccess.ReadWrite, iso);
                    Serializer<MPCProject>.SerializeXML(App.Shared.ActiveProject, new System.IO.MemoryStream(), fs);                   
                    fs.Close();
                }

                App.Shared.ActiveProject.FilePath = filename;
                App.Shared.IsDirty = false;                
            }
            catch (Exception ex)
            {
                MPCMessageBox.Show(CalsaNex.Properties.Resources.ErrorSavingProject + Environment.NewLine + ex.Message, 
                                    CalsaNex.Properties.Resources.AppName, 
                                    MessageBoxButton.OK, 
                                    MessageBoxImage.Hand);
            }            
        }


        /// <summary>
        /// Loads a project, then re-links every cell of every grid to its component configuration.
        /// The load picks the browser or desktop route, and each route reports its own errors. The
        /// finally block always restores the default cursor.
        /// </summary>
        private void Open(string path)
        {
            try
            {
                if (UtilityFunctions.IsXBAP())
                {
                    this.OpenXBAP();
                }
                else
                {
                    OpenDesktop(path);
                }

                // The first flush lets the newly bound project render before the wait cursor is
                // set; the second makes the cursor change itself visible before the long re-link
                // loop starts.
                Flush();

                Mouse.OverrideCursor = Cursors.Wait;

                Flush();

                // The project is null when OpenFile failed after CloseActiveProject had already
                // cleared the previous one.
                if (App.Shared.ActiveProject != null)
                {
                    foreach (SchematicGrid sg in App.Shared.ActiveProject.Grids)
                    {
                        foreach (SchematicCell sc in sg.SchematicCells)
                        {
                            // Runs for every cell, empty or not, so the work grows with rows times
                            // columns times grids. Example: one 10 by 10 grid makes 100 calls.
                            App.ComponentManager.SetDataCellToCompConfig(sc, new ObservableCollection<SchematicCell> { sc }, false);                        
                        }
                    }
                }
            }
            catch (Exception ex)
            {
                MPCMessageBox.Show(CalsaNex.Properties.Resources.ErrorOpeningProject + Environment.NewLine + ex.Message,
                                    CalsaNex.Properties.Resources.AppName,
                                    MessageBoxButton.OK,
                                    MessageBoxImage.Hand);
            }
            finally
            {
                Mouse.OverrideCursor = null;
            }
        }

        /// <summary>
        /// An empty path means the Open command was used, so a single-file dialog limited to
        /// existing .mpcx files asks for one. A non-empty path, such as the startup argument, is
        /// opened directly. Errors are reported here, so Open's own catch never sees them, and
        /// IsOpeningFile is cleared whatever happens.
        /// </summary>
        private void OpenDesktop(string path)
        {
            try
            {
                if (!String.IsNullOrEmpty(path))
                {
                    OpenFile(path);
                }
                else
                {
                    OpenFileDialog dialog = new OpenFileDialog();
                    dialog.Filter = "MPC Project (*.mpcx)|*.mpcx";
                    dialog.CheckFileExists = true;
                    dialog.CheckPathExists = true;
                    dialog.Multiselect = false;

                    if (dialog.ShowDialog().Value)
                    {
                        OpenFile(dialog.FileName);
                    }
                }
            }
            catch (Exception ex)
            {
                MPCMessageBox.Show(CalsaNex.Properties.Resources.ErrorOpeningProject + Environment.NewLine + ex.Message,
                                    CalsaNex.Properties.Resources.AppName,
                                    MessageBoxButton.OK,
                                    MessageBoxImage.Hand);
            }
            finally
            {
                App.Shared.IsOpeningFile = false;
            }
        }

        /// <summary>
        /// Closes the current project first, then deserializes the file and makes it active.
        /// IsOpeningFile is set only around deserialization and assignment. The first grid becomes
        /// active when there is one, and IsDirty is cleared last so the opened project starts
        /// clean.
        /// </summary>
        private void OpenFile(string path)
        {
            // close existing
            if (!CloseActiveProject())
                return;
            App.Shared.IsOpeningFile = true;
            MPCProject project = Serializer<MPCProject>.DeSerializeXML(path);
            // FilePath is set to the path the file was read from, not taken from its contents, and
            // SaveDesktop later writes back to this path.
            project.FilePath = path;
            App.Shared.ActiveProject = project;
            App.Shared.IsOpeningFile = false;

            if (App.Shared.ActiveProject.Grids.Count > 0)
                App.Shared.ActiveProject.ActiveGrid = App.Shared.ActiveProject.Grids[0];

            App.Shared.IsDirty = false;
        }

        /// <summary>
        /// Browser route: the dialog returns a readable stream rather than a path, so the project
        /// is deserialized straight from that stream and no FilePath is set. The finally block
        /// clears IsOpeningFile even when the dialog or deserialization throws.
        /// </summary>
        private void OpenXBAP()
        {
            Stream iss;
            
            try
            {
                OpenFileDialog dialog = new OpenFileDialog();
                dialog.Filter = "MPC Project (*.mpcx)|*.mpcx";
                dialog.Multiselect = false;

                if (dialog.ShowDialog().Value)
                {
                    // close existing
                    if (!CloseActiveProject())
                        return;
                    iss = dialog.OpenFile();
                    App.Shared.IsOpeningFile = true;
                    App.Shared.ActiveProject = Serializer<MPCProject>.DeSerializeXML(iss);
                    iss.Close();
                    if (App.Shared.ActiveProject.Grids.Count > 0)
                        App.Shared.ActiveProject.ActiveGrid = App.Shared.ActiveProject.Grids[0];                    
                }
            }
            catch (Exception ex)
            {
                MPCMessageBox.Show(CalsaNex.Properties.Resources.ErrorOpeningProject + Environment.NewLine + ex.Message,
                                    CalsaNex.Properties.Resources.AppName,
                                    MessageBoxButton.OK,
                                    MessageBoxImage.Hand);

            }
            finally
            {
                App.Shared.IsOpeningFile = false;
            }
        }

        /// <summary>
        /// Prompts while there is an unsaved active project. Yes saves and loops, so a cancelled
        /// Save As leaves the project dirty and the prompt appears again. No leaves the loop and
        /// discards the changes. Cancel returns false with the project, grid and cell untouched.
        /// After the loop, the active cell, grid and project are cleared in that order, and true
        /// tells New, OpenFile and OpenXBAP that they may go on.
        /// </summary>
        private bool CloseActiveProject()
        {
            // save changes?
            while (App.Shared.ActiveProject != null && App.Shared.IsDirty)
            {
                MessageBoxResult reply = MPCMessageBox.Show(String.Format(CalsaNex.Properties.Resources.PromptSaveChangesFORMAT, App.Shared.ActiveProject.Name),
                                                            CalsaNex.Properties.Resources.AppName,
                                                            MessageBoxButton.YesNoCancel,
                                                            MessageBoxImage.Exclamation);

                if (reply == MessageBoxResult.Yes)
                {
                    Save();
                }
                else
                {
                    if (reply == MessageBoxResult.Cancel)
                        return false;
                    break;
                }
            }

            App.Shared.ActiveCell = null;
            App.Shared.ActiveGrid = null;
            App.Shared.ActiveProject = null;
            return true;
        }


        // Utility Function to Make it Feel Responsive
        private void Flush()
        {
            // A synchronous Invoke of an empty delegate at Background priority returns only after
            // the dispatcher has run everything queued at higher priority, so pending layout and
            // rendering happen in the middle of a method.
            this.Dispatcher.Invoke(
                new Action(DummySub),
                System.Windows.Threading.DispatcherPriority.Background,
                null);
        }

        /// <summary>
        /// Empty target for Flush; only the round trip through the dispatcher matters.
        /// </summary>
        private void DummySub() { }

        #endregion

        #endregion

        #region Commands

        public void AppCommandExecute(object sender, ExecutedRoutedEventArgs e)
        {
            // give the developer the option to do something here.

            // by default, I want the ribbon to get focus when you select the workspace menu button
            // Since the button is a RibbonControl and not a RibbonTab, by default the QAT would get focus,
            // which does not look as good.
            this.ribbon.Focus();
        }

        public void AppCommandCanExecute(object sender, CanExecuteRoutedEventArgs e)
        {
            // Every CanExecute handler sets Handled, so the routed query stops at this control
            // instead of bubbling further up the tree.
            e.CanExecute = true;
            e.Handled = true;
        }

        // NEW
        public void NewCommandExecute(object sender, ExecutedRoutedEventArgs e)
        {
            New();
        }

        public void NewCommandCanExecute(object sender, CanExecuteRoutedEventArgs e)
        {
            e.CanExecute = true;
            e.Handled = true;
        }

        // OPEN
        public void OpenCommandExecute(object sender, ExecutedRoutedEventArgs e)
        {
            // An empty path makes OpenDesktop show the file dialog instead of opening a fixed
            // file.
            Open("");
        }

        public void OpenCommandCanExecute(object sender, CanExecuteRoutedEventArgs e)
        {
            e.CanExecute = true;
            e.Handled = true;
        }

        // SAVE
        public void SaveCommandExecute(object sender, ExecutedRoutedEventArgs e)
        {
            Save();
        }

        public void SaveCommandCanExecute(object sender, CanExecuteRoutedEventArgs e)
        {
            // Save, Close, Project Properties and Validate all need an active project, since each
            // of them reads App.Shared.ActiveProject directly.
            e.CanExecute = (App.Shared.ActiveProject != null);
            e.Handled = true;
        }

        // SAVE AS
        public void SaveAsCommandExecute(object sender, ExecutedRoutedEventArgs e)
        {
            SaveAs();
        }

        public void SaveAsCommandCanExecute(object sender, CanExecuteRoutedEventArgs e)
        {
            // Save As is disabled in the browser, where every save goes through SaveXBAPRequested
            // anyway.
            e.CanExecute = (App.Shared.ActiveProject != null && !UtilityFunctions.IsXBAP());
            e.Handled = true;
        }

        // CLOSE
        public void CloseCommandExecute(object sender, ExecutedRoutedEventArgs e)
        {
            CloseActiveProject();
        }

        public void CloseCommandCanExecute(object sender, CanExecuteRoutedEventArgs e)
        {
            e.CanExecute = (App.Shared.ActiveProject != null);
            e.Handled = true;
        }

        // OPEN PROJECT PROPERTIES FORM
        public void ProjectPropertiesCommandExecute(object sender, ExecutedRoutedEventArgs e)
        {
            App.Shared.IsProjectPropertiesDialogVisible = true;
        }

        public void ProjectPropertiesCommandCanExecute(object sender, CanExecuteRoutedEventArgs e)
        {
            e.CanExecute = (App.Shared.ActiveProject != null);
            e.Handled = true;
        }

        // VALIDATE
        public void ValidateCommandExecute(object sender, ExecutedRoutedEventArgs e)
        {
            // Validation is left entirely to the project; the command is enabled only when a
            // project exists, so the call never sees a null project.
            App.Shared.ActiveProject.Validate();
        }

        public void ValidateCommandCanExecute(object sender, CanExecuteRoutedEventArgs e)
        {
            e.CanExecute = (App.Shared.ActiveProject != null);
            e.Handled = true;
        }

        // OPEN SETINGS FORM
        public void SettingsCommandExecute(object sender, ExecutedRoutedEventArgs e)
        {
            // The results folder is the setting the program reads: the dialog starts at the
            // current one, and Cancel keeps it.
            System.Windows.Forms.FolderBrowserDialog dialog = new System.Windows.Forms.FolderBrowserDialog();
            dialog.SelectedPath = App.Shared.PathToResults;
            if (dialog.ShowDialog() == System.Windows.Forms.DialogResult.OK)
                App.Shared.PathToResults = dialog.SelectedPath;
        }

        public void SettingsCommandCanExecute(object sender, CanExecuteRoutedEventArgs e)
        {
            e.CanExecute = true;
            e.Handled = true;
        }

        // OPEN HELP FORM
        public void HelpCommandExecute(object sender, ExecutedRoutedEventArgs e)
        {
            // Browser sessions show the in-app help overlay. The desktop opens the compiled help
            // file next to the executable and does nothing, with no message, when that file is
            // missing.
            if (UtilityFunctions.IsXBAP())
            {
                App.Shared.IsHelpFormDialogVisible = true;
            }
            else
            {
                ShowLocalHelp();
            }
        }

        private void ShowLocalHelp()
        {
            string pathToHelpFile = Path.Combine(Path.GetDirectoryName(Assembly.GetEntryAssembly().Location), "CalsaNexHelp.chm");

            if (File.Exists(pathToHelpFile))
            {
                System.Diagnostics.Process.Start(pathToHelpFile);
                
            }
        }

        public void HelpCommandCanExecute(object sender, CanExecuteRoutedEventArgs e)
        {
            e.CanExecute = true;
            e.Handled = true;
        }
               

        // CHECK FOR UPDATES
        public void CheckForUpdatesCommandExecute(object sender, ExecutedRoutedEventArgs e)
        {
            // The update dialog is never shown in the browser, although the command stays enabled
            // there.
            if (!UtilityFunctions.IsXBAP())
                App.Shared.IsCheckForUpdatesVisible = true;
        }

        public void CheckForUpdatesCommandCanExecute(object sender, CanExecuteRoutedEventArgs e)
        {
            e.CanExecute = true;
            e.Handled = true;
        }

        // OPEN WEBSITE
        public void WebsiteCommandExecute(object sender, ExecutedRoutedEventArgs e)
        {
            if (!UtilityFunctions.IsXBAP())
            {
                UtilityFunctions.OpenWebsite("http://www.fitting-vendor.example");
            }
        }

        public void WebsiteCommandCanExecute(object sender, CanExecuteRoutedEventArgs e)
        {
            e.CanExecute = true;
            e.Handled = true;
        }

        // OPEN ABOUT FORM
        public void AboutCommandExecute(object sender, ExecutedRoutedEventArgs e)
        {
            App.Shared.IsAboutFormVisible = true;
        }

        public void AboutCommandCanExecute(object sender, CanExecuteRoutedEventArgs e)
        {
            e.CanExecute = true;
            e.Handled = true;
        }

        // HORIZONTAL
        public void HorizontalCommandExecute(object sender, ExecutedRoutedEventArgs e)
        {
            App.Shared.IsGridVertical = false;
        }

        public void HorizontalCommandCanExecute(object sender, CanExecuteRoutedEventArgs e)
        {
            e.CanExecute = true;
            e.Handled = true;
        }

        // VERTICAL
        public void VerticalCommandExecute(object sender, ExecutedRoutedEventArgs e)
        {
            App.Shared.IsGridVertical = true;
        }

        public void VerticalCommandCanExecute(object sender, CanExecuteRoutedEventArgs e)
        {
            e.CanExecute = true;
            e.Handled = true;
        }

        // ROWS
        public void RowsCommandExecute(object sender, ExecutedRoutedEventArgs e)
        {

        }

        public void RowsCommandCanExecute(object sender, CanExecuteRoutedEventArgs e)
        {
            e.CanExecute = (App.Shared.ActiveGrid != null);
            e.Handled = true;
        }

        // COLUMNS
        public void ColumnsCommandExecute(object sender, ExecutedRoutedEventArgs e)
        {

        }

        public void ColumnsCommandCanExecute(object sender, CanExecuteRoutedEventArgs e)
        {
            e.CanExecute = (App.Shared.ActiveGrid != null);
            e.Handled = true;
        }

        // ZOOM TO FIT
        public void ZoomToFitCommandExecute(object sender, ExecutedRoutedEventArgs e)
        {
            m_schemGridCtrl.ZoomToFit();
        }

        public void ZoomToFitCommandCanExecute(object sender, CanExecuteRoutedEventArgs e)
        {
            e.CanExecute = (App.Shared.ActiveGrid != null);
            e.Handled = true;
        }

        // INLINE MANIFOLD
        public void InlineManifoldCommandExecute(object sender, ExecutedRoutedEventArgs e)
        {
            // Marks a vertical run of cells as an inline manifold: a start cell, an end cell and
            // every cell between them in the same column. All checks run before any flag is set.
            // Each failed check throws, so the single catch shows its message with the help text
            // and the grid stays unchanged.
            try
            {
                SchematicGrid sg = App.Shared.ActiveGrid;

                // A selection of fewer than two cells is rejected before any other check.
                if (sg.SelectedCells.Count < 2)
                {
                    throw new Exception(CalsaNex.Properties.Resources.InlineManifoldAtLeast2Cells);
                }

                // The value -1 means no column has been seen yet; after the loop, col holds the
                // column shared by every selected cell.
                int col = -1;

                foreach (SchematicCell sc in sg.SelectedCells)
                {
                    if (col != -1 && sc.Column != col)
                    {
                        throw new Exception(CalsaNex.Properties.Resources.InlineManifoldCellsMustBeInSameColumn);
                    }

                    col = sc.Column;
                }

                // verify continuity and bounds (use this to find start and end rows)
                bool isContiguous = true;

                // SelectedCells is copied into a List so it can be ordered by row without
                // reordering the grid's own selection.
                List<SchematicCell> selectedCells = new List<SchematicCell>();
                foreach (SchematicCell sc in sg.SelectedCells)
                {
                    selectedCells.Add(sc);
                }

                selectedCells = selectedCells.OrderBy(sc => sc.Row).ToList();

                // k walks the sorted selection while i walks every row from the lowest to the
                // highest selected row, and the first row missing from the selection ends the
                // walk. Example: rows 3, 4 and 5 match at each step and stay contiguous; rows 3
                // and 6 differ at i = 4, where selectedCells[1].Row is 6.
                int k = 0;

                for (int i = selectedCells[0].Row; i <= selectedCells[selectedCells.Count - 1].Row; i++)
                {
                    if (i != selectedCells[k].Row)
                    {
                        isContiguous = false;
                        break;
                    }

                    k++;
                }

                SchematicCell first = null;
                SchematicCell last = null;
                SchematicCell lastRoot = null;

                // A multi-position container anywhere in the selection lets a gapped selection
                // through and changes how the two ends are picked.
                bool containsMultiPos = selectedCells.Where(sc => sc.Functionality == Schem.MultiPositionContainer).Any();

                // A gapped selection is accepted only as exactly two end cells, or when a
                // multi-position container is involved. Otherwise the help text is shown without
                // an error message.
                if (!isContiguous && selectedCells.Count != 2 && !containsMultiPos)
                {
                    MPCMessageBox.Show(CalsaNex.Properties.Resources.InlineManifoldHelpMsg, CalsaNex.Properties.Resources.AppName, MessageBoxButton.OK);
                    return;
                }
                
                if (containsMultiPos)
                {
                    // check endpoints first
                    if (selectedCells.First().Functionality == Schem.MultiPositionContainer)
                    {
                        // check upstream and downstream connections and pick the first valid one

                        if (UtilityFunctions.IsManifold(selectedCells.First().MCDownstreamFunctionality))
                        {
                            // When the top cell's container connects downstream to a manifold, the
                            // start is taken from the row-sorted selection at index Positions - 1
                            // rather than from the top cell. Example: Positions = 3 picks the
                            // third selected cell by row.
                            first = selectedCells[selectedCells.First().Positions - 1];  
                        }
                        else if (UtilityFunctions.IsManifold(selectedCells.First().MCUpstreamFunctionality))
                        {
                            // An upstream manifold connection keeps the top cell itself as the
                            // start.
                            first = selectedCells.First();
                        }
                        else
                        {
                            throw new Exception("There are no manifold positions in the selected Multi-Position component");
                        }
                    }
                    else
                    {
                        first = selectedCells.First();
                    }

                    if (selectedCells.Last().Functionality == Schem.MultiPositionContainer)
                    {
                        // check upstream and downstream connections and pick the first valid one
                        lastRoot = sg.Cell(selectedCells.Last().MCRoot.Row, selectedCells.Last().MCRoot.Column) as SchematicCell;

                        // For the bottom end, the container's root cell found through MCRoot is
                        // checked upstream first. An upstream manifold makes that root the end; a
                        // downstream one keeps the bottom selected cell as the end.
                        if (UtilityFunctions.IsManifold(lastRoot.MCUpstreamFunctionality))
                        {
                            last = lastRoot;
                        }
                        else if (UtilityFunctions.IsManifold(lastRoot.MCDownstreamFunctionality))
                        {
                            last = selectedCells.Last();
                        }
                        else
                        {
                            throw new Exception("There are no manifold positions in the selected Multi-Position component");
                        }
                    }
                    else
                    {
                        last = selectedCells.Last();
                    }
                }
                else
                {
                    first = selectedCells.First();
                    last = selectedCells.Last();
                }

                // The span counts row steps between the two ends, not cells. Example: ends at rows
                // 3 and 6 give 3 and pass; rows 3 and 4 give 1 and are rejected; rows 2 and 8 give
                // 6 and are rejected.
                int len = Math.Abs(last.Row - first.Row);

                if (len < 2 || len > 5)
                {
                    throw new Exception(CalsaNex.Properties.Resources.InlineManifold2to5positionsLong);
                }
                
                // Both ends must pass IsValidForInlineManifold before the cells between them are
                // examined.
                if (!UtilityFunctions.IsValidForInlineManifold(first) || !UtilityFunctions.IsValidForInlineManifold(last))
                {
                    throw new Exception(CalsaNex.Properties.Resources.InlineManifoldEndsMustBeManifolds);
                }

                // The cells strictly between the ends are read from the grid, not from the
                // selection, so every row in the span is tested even when the selection had a gap.
                for (int i = first.Row + 1; i <= last.Row - 1; i++)
                {
                    SchematicCell sc = sg.Cell(i, first.Column) as SchematicCell;
                    if (sc.Functionality.IsConnectedToManifold())
                    {
                        throw new Exception(CalsaNex.Properties.Resources.InlineManifoldBtwsMustNotBeManifolds);
                    }
                }

                // Flags are set only after every check above has passed, so a rejection never
                // leaves a half-marked run.
                first.IsInlineStart = true;
                last.IsInlineEnd = true;
                for (int i = first.Row + 1; i <= last.Row - 1; i++)
                {
                    SchematicCell sc = sg.Cell(i, first.Column) as SchematicCell;
                    sc.IsInlineThru = true;
                }  
              
                                                                  
            }
            catch (Exception ex)
            {
                MPCMessageBox.Show(ex.Message + Environment.NewLine + Environment.NewLine + CalsaNex.Properties.Resources.InlineManifoldHelpMsg, CalsaNex.Properties.Resources.AppName, MessageBoxButton.OK);
            }

          }

        public void InlineManifoldCommandCanExecute(object sender, CanExecuteRoutedEventArgs e)
        {
            e.CanExecute = (App.Shared.ActiveGrid != null);
            e.Handled = true;
        }

        // MANIFOLD RUN
        public void ManifoldRunCommandExecute(object sender, ExecutedRoutedEventArgs e)
        {
            // Marks a horizontal run: the cells strictly between a start cell and an end cell in
            // one row become manifold spools. As with the inline manifold, each failed check
            // throws into one catch that adds the run help text, and flags are written only after
            // every check passes.
            try
            {
                SchematicGrid sg = App.Shared.ActiveGrid;

                if (sg.SelectedCells.Count < 2)
                {
                    throw new Exception(CalsaNex.Properties.Resources.ManifoldRunAtLeast2Cells);
                }

                // The value -1 means no row has been seen yet; a selected cell in any other row
                // aborts the command.
                int row = -1;

                foreach (SchematicCell sc in sg.SelectedCells)
                {
                    if (row != -1 && sc.Row != row)
                    {
                        throw new Exception(CalsaNex.Properties.Resources.ManifoldRunCellsMustBeInSameRow);
                    }

                    row = sc.Row;
                }

                // verify continuity and bounds (use this to find start and end rows)
                bool isContiguous = true;
                // Only the column numbers are needed to test contiguity, so they are collected and
                // sorted in place.
                List<int> cols = new List<int>();
                foreach (SchematicCell sc in sg.SelectedCells)
                {
                    cols.Add(sc.Column);
                }
                cols.Sort();

                // The same walk as for inline manifolds, over columns. Example: columns 2, 3 and 4
                // are contiguous; columns 2 and 5 break at i = 3.
                int k = 0;

                for (int i = cols[0]; i <= cols[cols.Count - 1]; i++)
                {
                    if (i != cols[k])
                    {
                        isContiguous = false;
                        break;
                    }

                    k++;
                }

                SchematicCell first = null;
                SchematicCell last = null;

                if (!isContiguous)
                {
                    // A gapped selection is accepted only as exactly two cells, taken as the two
                    // ends of the run.
                    if (sg.SelectedCells.Count != 2)
                    {
                        MPCMessageBox.Show(CalsaNex.Properties.Resources.ManifoldRunHelpMsg, CalsaNex.Properties.Resources.AppName, MessageBoxButton.OK);
                        return;
                    }

                    // if 2 cells and not contiguous, ok, figure out ends
                    if (sg.SelectedCells[0].Column < sg.SelectedCells[1].Column)
                    {
                        // The cell with the lower column becomes the start, whatever order the two
                        // cells were selected in.
                        first = sg.SelectedCells[0];
                        last = sg.SelectedCells[1];
                    } 
                    else 
                    {
                        first = sg.SelectedCells[1];
                        last = sg.SelectedCells[0];
                    }
                }
                else
                {
                    // For a contiguous selection, the ends are looked up by their column numbers
                    // in the row of the first selected cell, which is the row all selected cells
                    // share.
                    first = sg.Cell(sg.SelectedCells[0].Row, cols[0]) as SchematicCell;
                    last = sg.Cell(sg.SelectedCells[0].Row, cols[cols.Count - 1]) as SchematicCell;
                }

                // The start must pass IsManifoldThru or IsManifoldRight, and the end must pass
                // IsManifoldThru or IsManifoldLeft; a failure at either end gives the same
                // message.
                if (!first.Functionality.IsManifoldThru() && !first.Functionality.IsManifoldRight())
                {
                    throw new Exception(CalsaNex.Properties.Resources.ManifoldRunEndsCannotConnect);
                }

                if (!last.Functionality.IsManifoldThru() && !last.Functionality.IsManifoldLeft())
                {
                    throw new Exception(CalsaNex.Properties.Resources.ManifoldRunEndsCannotConnect);
                }

                // Any cell between the ends that carries an inline start, thru or end flag rejects
                // the whole run before any spool flag is written.
                for (int i = first.Column + 1; i <= last.Column - 1; i++)
                {
                    SchematicCell sc = sg.Cell(first.Row, i) as SchematicCell;

                    if (sc.IsInlineStart || sc.IsInlineThru || sc.IsInlineEnd)
                    {
                        throw new Exception(CalsaNex.Properties.Resources.ManifoldRunBtwsMustNotBeInlines);
                    }
                }

                // Only the cells between the ends become spools, and the two ends keep their
                // functionality. Example: ends at columns 2 and 6 mark columns 3, 4 and 5.
                for (int i = first.Column + 1; i <= last.Column - 1; i++)
                {
                    SchematicCell sc = sg.Cell(first.Row, i) as SchematicCell;
                    sc.IsManifoldSpool = true;
                }             
            }
            catch (Exception ex)
            {
                MPCMessageBox.Show(ex.Message + Environment.NewLine + Environment.NewLine + CalsaNex.Properties.Resources.ManifoldRunHelpMsg, CalsaNex.Properties.Resources.AppName, MessageBoxButton.OK);
            }
        }

        public void ManifoldRunCommandCanExecute(object sender, CanExecuteRoutedEventArgs e)
        {
            e.CanExecute = (App.Shared.ActiveGrid != null);
            e.Handled = true;
        }

        // SCHEMATIC MODE
        public void SchematicModeCommandExecute(object sender, ExecutedRoutedEventArgs e)
        {
            if (App.Shared.ActiveGrid != null)
                App.Shared.ActiveGrid.Mode = GridMode.SchematicDesign;
        }

        public void SchematicModeCommandCanExecute(object sender, CanExecuteRoutedEventArgs e)
        {
            e.CanExecute = true;
            e.Handled = true;
        }

        // LIVE FLOW MODE
        public void LiveFlowModeCommandExecute(object sender, ExecutedRoutedEventArgs e)
        {
            // Toggles the active grid's live flow, which traces the flow from each source.
            if (App.Shared.ActiveGrid != null)
                App.Shared.ActiveGrid.LiveFlow = !App.Shared.ActiveGrid.LiveFlow;
        }

        public void LiveFlowModeCommandCanExecute(object sender, CanExecuteRoutedEventArgs e)
        {
            e.CanExecute = true;
            e.Handled = true;
        }

        // REAL VIEW MODE
        public void RealViewModeCommandExecute(object sender, ExecutedRoutedEventArgs e)
        {
            if (App.Shared.ActiveGrid != null)
                App.Shared.ActiveGrid.Mode = GridMode.RealView;
        }

        public void RealViewModeCommandCanExecute(object sender, CanExecuteRoutedEventArgs e)
        {
            e.CanExecute = true;
            e.Handled = true;
        }

        // Flow Analysis ENGINEERING MODE
        public void EngineeringCalculationsModeCommandExecute(object sender, ExecutedRoutedEventArgs e)
        {
            if (App.Shared.ActiveGrid != null)
                App.Shared.ActiveGrid.Mode = GridMode.EngineeringAnalysis;
        }

        public void EngineeringCalculationsModeCommandCanExecute(object sender, CanExecuteRoutedEventArgs e)
        {
            e.CanExecute = true;
            e.Handled = true;
        }

        // LAYER
        public void LayerCommandExecute(object sender, ExecutedRoutedEventArgs e)
        {
            // Layer1Command..Layer6Command toggle, in that order, the mounting block, manifold,
            // substrate, component, BOM number and grid line layers of the real view.
            DependencyProperty[] layers = { AppShared.IsMountingBlockLayerVisibleProperty, AppShared.IsManifoldLayerVisibleProperty, AppShared.IsSubstrateLayerVisibleProperty,
                                            AppShared.IsComponentLayerVisibleProperty, AppShared.IsBOMNumberLayerVisibleProperty, AppShared.IsGridLineLayerVisibleProperty };
            for (int i = 0; i < layers.Length; i++)
            {
                if (e.Command == this.FindResource("Layer" + (i + 1) + "Command"))
                    App.Shared.SetValue(layers[i], !(bool)App.Shared.GetValue(layers[i]));
            }
        }

        public void LayerCommandCanExecute(object sender, CanExecuteRoutedEventArgs e)
        {
            // The layer buttons are enabled only while the active grid is in RealView mode.
            e.CanExecute = (App.Shared.ActiveGrid != null && App.Shared.ActiveGrid.Mode == GridMode.RealView);
            e.Handled = true;
        }

        // REPORT
        public void ReportCommandExecute(object sender, ExecutedRoutedEventArgs e)
        {
            // In the browser the report is built and shown directly once Build leaves the project
            // Valid. On the desktop the output dialog opens with only the report ticked and
            // package mode off, and its OK handler does the work.
            if (UtilityFunctions.IsXBAP())
            {
                App.Shared.ActiveProject.Build();

                if (!App.Shared.ActiveProject.Valid)
                {
                    MPCMessageBox.Show(CalsaNex.Properties.Resources.ProjectIsInvalidPleaseCheckGrids,
                                        CalsaNex.Properties.Resources.AppName,
                                        MessageBoxButton.OK,
                                        MessageBoxImage.Exclamation);
                }
                else
                {
                    DoReport(App.Shared.ActiveProject, true);
                }
            }
            else
            {
                this.outputPackage.IsPackageMode = false;
                App.Shared.OutputToACAD = false;
                App.Shared.OutputToExcel = false;
                App.Shared.OutputToReport = true;
                App.Shared.OutputToSW = false;
                App.Shared.IsOutputPackageVisible = true;
            }
        }

        public void ReportCommandCanExecute(object sender, CanExecuteRoutedEventArgs e)
        {
            e.CanExecute = (App.Shared.ActiveProject != null);
            e.Handled = true;
        }

        // SNAPSHOT
        public void SnapshotCommandExecute(object sender, ExecutedRoutedEventArgs e)
        {
            // Saves a picture of the grid's report view as a JPEG. The save dialog starts in the
            // results folder and asks before overwriting.
            SaveFileDialog dialog = new SaveFileDialog();
            dialog.Filter = "JPEG (*.jpg)|*.jpg";
            dialog.OverwritePrompt = true;
            dialog.InitialDirectory = App.Shared.PathToResults;
            dialog.DefaultExt = "jpg";
            
            if (dialog.ShowDialog().Value)
            {
                Grid g = m_schemGridCtrl.GetReportView() as Grid;
                // A white background is painted because JPEG has no transparency, so areas left
                // unpainted would not stay white in the image.
                g.Background = new SolidColorBrush(Colors.White);
                
                // Measuring against 10000 by 10000 lets the view take its full natural size
                // off-screen, and arranging at DesiredSize lays it out at that size before
                // rendering. At 96 DPI one device-independent unit is one pixel, so a view
                // measured at 800 by 600 becomes an 800 by 600 image.
                g.Measure(new Size(10000, 10000));
                g.Arrange(new Rect(g.DesiredSize));

                BitmapSource img = Engine.UtilityFunctions.GetBitmapFromUIElement(g, g.DesiredSize.Width, g.DesiredSize.Height, 96d, 96d);

                // Write the image to a jpg file
                FileStream fs = new FileStream(dialog.FileName, FileMode.Create);
                JpegBitmapEncoder enc = new JpegBitmapEncoder();
                enc.Frames.Add(BitmapFrame.Create(img));
                enc.Save(fs);
                fs.Close();
                fs.Dispose();
            }
        }

        public void SnapshotCommandCanExecute(object sender, CanExecuteRoutedEventArgs e)
        {
            // Snapshot is desktop-only because it writes a file chosen through a save dialog.
            e.CanExecute = App.Shared.ActiveProject != null && !UtilityFunctions.IsXBAP();
            e.Handled = true;
        }

        // SOLIDWORKS
        public void SolidWorksCommandExecute(object sender, ExecutedRoutedEventArgs e)
        {
            if (UtilityFunctions.IsXBAP())
            {
                MPCMessageBox.Show(CalsaNex.Properties.Resources.CADOnlyOnDesktop, CalsaNex.Properties.Resources.AppName, MessageBoxButton.OK, MessageBoxImage.Asterisk);
            }
            else
            {
                // Each single-output command clears every output flag except its own and turns
                // package mode off, so the shared dialog opens with only that output selected.
                this.outputPackage.IsPackageMode = false;
                App.Shared.OutputToACAD = false;
                App.Shared.OutputToExcel = false;
                App.Shared.OutputToReport = false;
                App.Shared.OutputToSW = true;
                App.Shared.IsOutputPackageVisible = true;
            }
        }

        public void SolidWorksCommandCanExecute(object sender, CanExecuteRoutedEventArgs e)
        {
            e.CanExecute = (App.Shared.ActiveProject != null);
            e.Handled = true;
        }

        // AUTOCAD
        public void AutoCADCommandExecute(object sender, ExecutedRoutedEventArgs e)
        {
            if (UtilityFunctions.IsXBAP())
            {
                MPCMessageBox.Show(CalsaNex.Properties.Resources.CADOnlyOnDesktop, CalsaNex.Properties.Resources.AppName, MessageBoxButton.OK, MessageBoxImage.Asterisk);
            }
            else
            {
                this.outputPackage.IsPackageMode = false;
                App.Shared.OutputToACAD = true;
                App.Shared.OutputToExcel = false;
                App.Shared.OutputToReport = false;
                App.Shared.OutputToSW = false;
                App.Shared.IsOutputPackageVisible = true;
            }
        }

        public void AutoCADCommandCanExecute(object sender, CanExecuteRoutedEventArgs e)
        {
            e.CanExecute = (App.Shared.ActiveProject != null);
            e.Handled = true;
        }

        // EXCEL
        public void BOMCommandExecute(object sender, ExecutedRoutedEventArgs e)
        {
            if (UtilityFunctions.IsXBAP())
            {
                MPCMessageBox.Show(CalsaNex.Properties.Resources.ExcelOnlyOnDesktop, CalsaNex.Properties.Resources.AppName, MessageBoxButton.OK, MessageBoxImage.Asterisk);
            }
            else
            {
                this.outputPackage.IsPackageMode = false;
                App.Shared.OutputToACAD = false;
                App.Shared.OutputToExcel = true;
                App.Shared.OutputToReport = false;
                App.Shared.OutputToSW = false;
                App.Shared.IsOutputPackageVisible = true;
            }
        }

        public void BOMCommandCanExecute(object sender, CanExecuteRoutedEventArgs e)
        {
            e.CanExecute = (!UtilityFunctions.IsXBAP() && App.Shared.ActiveProject != null);
            e.Handled = true;
        }

        // OUTPUT PACKAGE
        public void OutputPackageCommandExecute(object sender, ExecutedRoutedEventArgs e)
        {
            // Package mode leaves whatever output flags were set earlier, and the dialog makes the
            // choice.
            this.outputPackage.IsPackageMode = true;
            App.Shared.IsOutputPackageVisible = true;
        }

        public void OutputPackageCommandCanExecute(object sender, CanExecuteRoutedEventArgs e)
        {
            e.CanExecute = (!UtilityFunctions.IsXBAP() && App.Shared.ActiveProject != null);
            e.Handled = true;
        }              

        #endregion        

        #region schem box events

        /// <summary>
        /// Applies a schematic function chosen in the symbol box. A multi-position function goes to
        /// the active cell alone: the cell is reset, made its own multi-position root through
        /// MCRoot, and only then given the function. Any other function goes to every selected
        /// cell, and a cell that now holds a multi-position function is reset before it is
        /// overwritten. Nothing happens without an active grid.
        /// </summary>
        public void m_schemSelectBox_SelectionChanged(Schem functionality)
        {
            if (App.Shared.ActiveGrid != null)
            {
                // this function gets called even when you are handling a right click menu
                // so check for this
                if (functionality.IsMultiPosition())
                {
                    // reset the cell first in case there is a multipos under there
                    App.Shared.ActiveCell.Reset(true);
                    // MCRoot is assigned before Functionality, so the cell already names itself as
                    // root when its function changes.
                    App.Shared.ActiveCell.MCRoot = new RowCol(App.Shared.ActiveCell.Row, App.Shared.ActiveCell.Column);
                    App.Shared.ActiveCell.Functionality = functionality;
                }
                else
                {
                    // apply to every cell in the selection
                    foreach (SchematicCell sc in App.Shared.ActiveGrid.SelectedCells)
                    {
                        if (sc.Functionality.IsMultiPosition())
                        {
                            sc.Reset(true);
                        }

                        sc.Functionality = functionality;                                                                              
                    }
                }
            }
        }

        #endregion

        #region comp select box events

        /// <summary>
        /// Applies a component name. When the active cell is a multi-position container, only that
        /// cell receives it; otherwise every selected cell gets the same name. Nothing happens
        /// without an active grid.
        /// </summary>
        public void m_compSelectBox_SelectionChanged(string selectedCompName)
        {
            if (App.Shared.ActiveGrid != null)
            {
                if (App.Shared.ActiveCell.Functionality == Schem.MultiPositionContainer)
                {
                    App.Shared.ActiveCell.ComponentName = selectedCompName;
                }
                else
                {
                    // apply to every cell in the selection
                    foreach (SchematicCell sc in App.Shared.ActiveGrid.SelectedCells)
                    {
                        sc.ComponentName = selectedCompName;
                    }
                }
            }
        }

        #endregion
    }
}
