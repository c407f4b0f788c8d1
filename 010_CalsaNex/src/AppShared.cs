/*
 * Holds the state that the configurator's views share, and serves as their binding source. Most
 * values are WPF dependency properties, so bound controls are told of changes without extra code.
 * The constructor links ActiveGrid to the active project's grid, and ActiveCell to that grid's
 * cell, so a new selection flows down the chain and raises ActiveCellChanged. A few user settings
 * are read and written straight through the application settings store and announce changes
 * through INotifyPropertyChanged. The rest is fixed layout geometry, the CAD library folders and
 * lazily built option lists.
 */
using System;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Reflection;
using System.Windows;
using System.Windows.Data;
using System.Windows.Interop;

namespace CalsaNex
{
    /// <summary>
    /// Derives from DependencyObject so its properties can be binding targets, as the constructor
    /// needs. It also implements INotifyPropertyChanged for the plain CLR properties backed by
    /// application settings, which the dependency property system does not track.
    /// </summary>
    public class AppShared : DependencyObject, INotifyPropertyChanged
    {
        #region Properties

        /// <summary>
        /// Top of the selection chain; ActiveGrid is bound to ActiveProject.ActiveGrid, so
        /// replacing the project re-evaluates the grid and then the cell bindings.
        /// </summary>
        public static readonly DependencyProperty ActiveProjectProperty =
            DependencyProperty.Register("ActiveProject", typeof(MPCProject), typeof(AppShared),
            new PropertyMetadata(ActiveProjectPropertyChanged));

        public MPCProject ActiveProject
        {
            get { return (MPCProject)GetValue(ActiveProjectProperty); }
            set { SetValue(ActiveProjectProperty, value); }
        }

        private static void ActiveProjectPropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {
            AppShared app = (AppShared)obj;
        }

        /// <summary>
        /// The value comes from the binding set in the constructor. Because that binding is TwoWay,
        /// assigning ActiveGrid writes the new grid into ActiveProject.ActiveGrid and keeps the
        /// binding in place.
        /// </summary>
        public static readonly DependencyProperty ActiveGridProperty =
            DependencyProperty.Register("ActiveGrid", typeof(SchematicGrid), typeof(AppShared),
            new PropertyMetadata(ActiveGridPropertyChanged));

        public SchematicGrid ActiveGrid
        {
            get { return (SchematicGrid)GetValue(ActiveGridProperty); }
            set { SetValue(ActiveGridProperty, value); }
        }

        private static void ActiveGridPropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {
            AppShared app = (AppShared)obj;
        }

        /// <summary>
        /// Bound TwoWay to ActiveGrid.ActiveCell, so it follows whichever grid is active, and
        /// setting it stores the cell on that grid.
        /// </summary>
        public static readonly DependencyProperty ActiveCellProperty =
            DependencyProperty.Register("ActiveCell", typeof(SchematicCell), typeof(AppShared),
            new PropertyMetadata(ActiveCellPropertyChanged));

        public SchematicCell ActiveCell
        {
            get { return (SchematicCell)GetValue(ActiveCellProperty); }
            set { SetValue(ActiveCellProperty, value); }
        }

        /// <summary>
        /// WPF invokes this only when the stored value really changes, whether the change comes
        /// from the binding or from a direct assignment. That keeps ActiveCellChanged from firing
        /// for a reassignment of the same cell.
        /// </summary>
        private static void ActiveCellPropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {
            AppShared app = (AppShared)obj;
            // Turns the dependency property change into a plain .NET event, so code that is not
            // bound can react to a new selection.
            app.OnActiveCellChanged();
        }

        public bool IsGridVertical
        {
            get { return (bool)GetValue(IsGridVerticalProperty); }
            set { SetValue(IsGridVerticalProperty, value); }
        }
        /// <summary>
        /// Registered with a default of true, so a new instance reports a vertical grid until
        /// something sets it.
        /// </summary>
        public static readonly DependencyProperty IsGridVerticalProperty =
            DependencyProperty.Register("IsGridVertical", typeof(bool), typeof(AppShared),
            new PropertyMetadata(true, new PropertyChangedCallback(IsGridVerticalPropertyChanged)));

        private static void IsGridVerticalPropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {
            AppShared app = (AppShared)obj;
        }

        public bool IsMountingBlockLayerVisible
        {
            get { return (bool)GetValue(IsMountingBlockLayerVisibleProperty); }
            set { SetValue(IsMountingBlockLayerVisibleProperty, value); }
        }
        /// <summary>
        /// All six layer visibility properties default to true, so every layer shows until a
        /// control turns it off.
        /// </summary>
        public static readonly DependencyProperty IsMountingBlockLayerVisibleProperty =
            DependencyProperty.Register("IsMountingBlockLayerVisible", typeof(bool), typeof(AppShared),
            new PropertyMetadata(true, new PropertyChangedCallback(IsMountingBlockLayerVisiblePropertyChanged)));

        private static void IsMountingBlockLayerVisiblePropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {
        }
        public bool IsManifoldLayerVisible
        {
            get { return (bool)GetValue(IsManifoldLayerVisibleProperty); }
            set { SetValue(IsManifoldLayerVisibleProperty, value); }
        }
        public static readonly DependencyProperty IsManifoldLayerVisibleProperty =
            DependencyProperty.Register("IsManifoldLayerVisible", typeof(bool), typeof(AppShared),
            new PropertyMetadata(true, new PropertyChangedCallback(IsManifoldLayerVisiblePropertyChanged)));

        private static void IsManifoldLayerVisiblePropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {
        }
        public bool IsSubstrateLayerVisible
        {
            get { return (bool)GetValue(IsSubstrateLayerVisibleProperty); }
            set { SetValue(IsSubstrateLayerVisibleProperty, value); }
        }
        public static readonly DependencyProperty IsSubstrateLayerVisibleProperty =
            DependencyProperty.Register("IsSubstrateLayerVisible", typeof(bool), typeof(AppShared),
            new PropertyMetadata(true, new PropertyChangedCallback(IsSubstrateLayerVisiblePropertyChanged)));

        private static void IsSubstrateLayerVisiblePropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {
        }
        public bool IsComponentLayerVisible
        {
            get { return (bool)GetValue(IsComponentLayerVisibleProperty); }
            set { SetValue(IsComponentLayerVisibleProperty, value); }
        }
        public static readonly DependencyProperty IsComponentLayerVisibleProperty =
            DependencyProperty.Register("IsComponentLayerVisible", typeof(bool), typeof(AppShared),
            new PropertyMetadata(true, new PropertyChangedCallback(IsComponentLayerVisiblePropertyChanged)));

        private static void IsComponentLayerVisiblePropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {
        }
        public bool IsBOMNumberLayerVisible
        {
            get { return (bool)GetValue(IsBOMNumberLayerVisibleProperty); }
            set { SetValue(IsBOMNumberLayerVisibleProperty, value); }
        }
        public static readonly DependencyProperty IsBOMNumberLayerVisibleProperty =
            DependencyProperty.Register("IsBOMNumberLayerVisible", typeof(bool), typeof(AppShared),
            new PropertyMetadata(true, new PropertyChangedCallback(IsBOMNumberLayerVisiblePropertyChanged)));

        private static void IsBOMNumberLayerVisiblePropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {
        }
        public bool IsGridLineLayerVisible
        {
            get { return (bool)GetValue(IsGridLineLayerVisibleProperty); }
            set { SetValue(IsGridLineLayerVisibleProperty, value); }
        }
        public static readonly DependencyProperty IsGridLineLayerVisibleProperty =
            DependencyProperty.Register("IsGridLineLayerVisible", typeof(bool), typeof(AppShared),
            new PropertyMetadata(true, new PropertyChangedCallback(IsGridLineLayerVisiblePropertyChanged)));

        private static void IsGridLineLayerVisiblePropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {
        }
        public double MountingBlockLayerOpacity
        {
            get { return (double)GetValue(MountingBlockLayerOpacityProperty); }
            set { SetValue(MountingBlockLayerOpacityProperty, value); }
        }
        /// <summary>
        /// All six layer opacities default to 1.0, meaning fully opaque. No coercion is registered,
        /// so any double a caller assigns is stored as given.
        /// </summary>
        public static readonly DependencyProperty MountingBlockLayerOpacityProperty =
            DependencyProperty.Register("MountingBlockLayerOpacity", typeof(double), typeof(AppShared),
            new PropertyMetadata(1.0, new PropertyChangedCallback(MountingBlockLayerOpacityPropertyChanged)));

        private static void MountingBlockLayerOpacityPropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {
        }
        public double ManifoldLayerOpacity
        {
            get { return (double)GetValue(ManifoldLayerOpacityProperty); }
            set { SetValue(ManifoldLayerOpacityProperty, value); }
        }
        public static readonly DependencyProperty ManifoldLayerOpacityProperty =
            DependencyProperty.Register("ManifoldLayerOpacity", typeof(double), typeof(AppShared),
            new PropertyMetadata(1.0, new PropertyChangedCallback(ManifoldLayerOpacityPropertyChanged)));

        private static void ManifoldLayerOpacityPropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {
        }
        public double SubstrateLayerOpacity
        {
            get { return (double)GetValue(SubstrateLayerOpacityProperty); }
            set { SetValue(SubstrateLayerOpacityProperty, value); }
        }
        public static readonly DependencyProperty SubstrateLayerOpacityProperty =
            DependencyProperty.Register("SubstrateLayerOpacity", typeof(double), typeof(AppShared),
            new PropertyMetadata(1.0, new PropertyChangedCallback(SubstrateLayerOpacityPropertyChanged)));

        private static void SubstrateLayerOpacityPropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {
        }
        public double ComponentLayerOpacity
        {
            get { return (double)GetValue(ComponentLayerOpacityProperty); }
            set { SetValue(ComponentLayerOpacityProperty, value); }
        }
        public static readonly DependencyProperty ComponentLayerOpacityProperty =
            DependencyProperty.Register("ComponentLayerOpacity", typeof(double), typeof(AppShared),
            new PropertyMetadata(1.0, new PropertyChangedCallback(ComponentLayerOpacityPropertyChanged)));

        private static void ComponentLayerOpacityPropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {
        }
        public double BOMNumberLayerOpacity
        {
            get { return (double)GetValue(BOMNumberLayerOpacityProperty); }
            set { SetValue(BOMNumberLayerOpacityProperty, value); }
        }
        public static readonly DependencyProperty BOMNumberLayerOpacityProperty =
            DependencyProperty.Register("BOMNumberLayerOpacity", typeof(double), typeof(AppShared),
            new PropertyMetadata(1.0, new PropertyChangedCallback(BOMNumberLayerOpacityPropertyChanged)));

        private static void BOMNumberLayerOpacityPropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {
        }
        public double GridLineLayerOpacity
        {
            get { return (double)GetValue(GridLineLayerOpacityProperty); }
            set { SetValue(GridLineLayerOpacityProperty, value); }
        }
        public static readonly DependencyProperty GridLineLayerOpacityProperty =
            DependencyProperty.Register("GridLineLayerOpacity", typeof(double), typeof(AppShared),
            new PropertyMetadata(1.0, new PropertyChangedCallback(GridLineLayerOpacityPropertyChanged)));

        private static void GridLineLayerOpacityPropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {
        }
        public bool IsDocViewerVisible
        {
            get { return (bool)GetValue(IsDocViewerVisibleProperty); }
            set { SetValue(IsDocViewerVisibleProperty, value); }
        }
        /// <summary>
        /// The dialog and viewer visibility flags all default to false. Each window is hidden until
        /// something sets its flag.
        /// </summary>
        public static readonly DependencyProperty IsDocViewerVisibleProperty =
            DependencyProperty.Register("IsDocViewerVisible", typeof(bool), typeof(AppShared),
            new PropertyMetadata(false, new PropertyChangedCallback(IsDocViewerVisiblePropertyChanged)));

        private static void IsDocViewerVisiblePropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {
        }
        public bool IsIsolatedStorageDialogVisible
        {
            get { return (bool)GetValue(IsIsolatedStorageDialogVisibleProperty); }
            set { SetValue(IsIsolatedStorageDialogVisibleProperty, value); }
        }
        public static readonly DependencyProperty IsIsolatedStorageDialogVisibleProperty =
            DependencyProperty.Register("IsIsolatedStorageDialogVisible", typeof(bool), typeof(AppShared),
            new PropertyMetadata(false, new PropertyChangedCallback(IsIsolatedStorageDialogVisiblePropertyChanged)));

        private static void IsIsolatedStorageDialogVisiblePropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {
        }
        public bool IsProjectPropertiesDialogVisible
        {
            get { return (bool)GetValue(IsProjectPropertiesDialogVisibleProperty); }
            set { SetValue(IsProjectPropertiesDialogVisibleProperty, value); }
        }
        public static readonly DependencyProperty IsProjectPropertiesDialogVisibleProperty =
            DependencyProperty.Register("IsProjectPropertiesDialogVisible", typeof(bool), typeof(AppShared),
            new PropertyMetadata(false, new PropertyChangedCallback(IsProjectPropertiesDialogVisiblePropertyChanged)));

        private static void IsProjectPropertiesDialogVisiblePropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {
        }
        public bool IsHelpFormDialogVisible
        {
            get { return (bool)GetValue(IsHelpFormDialogVisibleProperty); }
            set { SetValue(IsHelpFormDialogVisibleProperty, value); }
        }
        public static readonly DependencyProperty IsHelpFormDialogVisibleProperty =
            DependencyProperty.Register("IsHelpFormDialogVisible", typeof(bool), typeof(AppShared),
            new PropertyMetadata(false, new PropertyChangedCallback(IsHelpFormDialogVisiblePropertyChanged)));

        private static void IsHelpFormDialogVisiblePropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {
        }
        public bool IsAboutFormVisible
        {
            get { return (bool)GetValue(IsAboutFormVisibleProperty); }
            set { SetValue(IsAboutFormVisibleProperty, value); }
        }
        public static readonly DependencyProperty IsAboutFormVisibleProperty =
            DependencyProperty.Register("IsAboutFormVisible", typeof(bool), typeof(AppShared),
            new PropertyMetadata(false, new PropertyChangedCallback(IsAboutFormVisiblePropertyChanged)));

        private static void IsAboutFormVisiblePropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {
        }

        public bool IsCheckForUpdatesVisible
        {
            get { return (bool)GetValue(IsCheckForUpdatesVisibleProperty); }
            set { SetValue(IsCheckForUpdatesVisibleProperty, value); }
        }
        public static readonly DependencyProperty IsCheckForUpdatesVisibleProperty =
            DependencyProperty.Register("IsCheckForUpdatesVisible", typeof(bool), typeof(AppShared),
            new PropertyMetadata(false, new PropertyChangedCallback(IsCheckForUpdatesVisiblePropertyChanged)));

        private static void IsCheckForUpdatesVisiblePropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {
        }

        public bool IsOutputPackageVisible
        {
            get { return (bool)GetValue(IsOutputPackageVisibleProperty); }
            set { SetValue(IsOutputPackageVisibleProperty, value); }
        }
        public static readonly DependencyProperty IsOutputPackageVisibleProperty =
            DependencyProperty.Register("IsOutputPackageVisible", typeof(bool), typeof(AppShared),
            new PropertyMetadata(false, new PropertyChangedCallback(IsOutputPackageVisiblePropertyChanged)));

        private static void IsOutputPackageVisiblePropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {
        }

        public bool IsDirty
        {
            get { return (bool)GetValue(IsDirtyProperty); }
            set { SetValue(IsDirtyProperty, value); }
        }
        /// <summary>
        /// Defaults to false. Nothing in this class sets it, so whatever edits the project must
        /// raise and clear it.
        /// </summary>
        public static readonly DependencyProperty IsDirtyProperty =
            DependencyProperty.Register("IsDirty", typeof(bool), typeof(AppShared),
            new PropertyMetadata(false, new PropertyChangedCallback(IsDirtyPropertyChanged)));

        private static void IsDirtyPropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {
        }

        public double Zoom
        {
            get { return (double)GetValue(ZoomProperty); }
            set { SetValue(ZoomProperty, value); }
        }

        /// <summary>
        /// Registered with a coerce callback, so every value, including the 1.0 default, passes
        /// through ZoomPropertyCoerce before it is stored.
        /// </summary>
        public static readonly DependencyProperty ZoomProperty =
            DependencyProperty.Register("Zoom", typeof(double), typeof(AppShared),
            new PropertyMetadata(1.0, ZoomPropertyChanged, ZoomPropertyCoerce));

        private static void ZoomPropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {
        }

        /// <summary>
        /// Clamps the requested zoom to the range from ZoomMin to ZoomMax. For example, 0.1 becomes
        /// 0.3, 7 becomes 5 and 2 stays 2. The coerced value, not the requested one, is what the
        /// getter and bindings see.
        /// </summary>
        private static object ZoomPropertyCoerce(DependencyObject sender, object value)
        {
            AppShared app = (AppShared)sender;
            double zoom = (double)value;
            if (zoom < app.ZoomMin)
            {
                zoom = app.ZoomMin;
            }
            else if (zoom > app.ZoomMax)
            {
                zoom = app.ZoomMax;
            }
            return zoom;
        }

        /// <summary>
        /// Created once and exposed only through a getter, so bindings to it stay attached for the
        /// object's lifetime. Callers fill or change its contents instead of replacing it.
        /// </summary>
        private ObservableCollection<string> m_commandLineArgs = new ObservableCollection<string>();
        public ObservableCollection<string> CommandLineArgs { get { return m_commandLineArgs; } }

        /// <summary>
        /// Fixed bounds read by the zoom coercion. Because they never change, an already stored
        /// zoom never needs to be coerced again.
        /// </summary>
        public double ZoomMin { get { return 0.3; } }
        public double ZoomMax { get { return 5; } }

        #endregion

        #region Events
        /// <summary>
        /// Raised only by NotifyPropertyChanged. In this class that happens in the settings-backed
        /// setters, since the dependency properties send their own change notices.
        /// </summary>
        public event PropertyChangedEventHandler PropertyChanged;
        public void NotifyPropertyChanged(string propertyName)
        {
            // With no subscribers the event is null, and the check skips the call instead of
            // throwing.
            if (PropertyChanged != null)
            {
                PropertyChanged(this, new PropertyChangedEventArgs(propertyName));
            }
        }

        public event EventHandler ActiveCellChanged;
        /// <summary>
        /// Called from ActiveCellPropertyChanged. It sends no cell data; handlers read ActiveCell
        /// from the sender.
        /// </summary>
        public void OnActiveCellChanged()
        {
            if (ActiveCellChanged != null)
            {
                ActiveCellChanged(this, new EventArgs());
            }
        }
        #endregion

        #region Methods - Constructor
        /// <summary>
        /// Sets up the selection chain. Both bindings use this object as their source and a path
        /// through its own properties, so the object both supplies and receives the values.
        /// </summary>
        public AppShared()
        {
            // WPF follows each step of the path. It sees a new grid inside the same project only
            // if that project raises change notices for ActiveGrid. While ActiveProject is null,
            // the path cannot resolve and ActiveGrid falls back to its default of null.
            Binding bind = new Binding("ActiveProject.ActiveGrid");
            bind.Mode = BindingMode.TwoWay;
            bind.Source = this;
            // PropertyChanged pushes assignments back to the source at once. Without it, a TwoWay
            // binding on a non-text property would still update on change, but this makes the
            // timing explicit.
            bind.UpdateSourceTrigger = UpdateSourceTrigger.PropertyChanged;
            BindingOperations.SetBinding(this, ActiveGridProperty, bind);

            // Paths through ActiveGrid, which is itself bound, so a project change cascades: the
            // project gives a new grid, and that grid gives a new cell. If the grid is null,
            // ActiveCell becomes null as well.
            bind = new Binding("ActiveGrid.ActiveCell");
            bind.Mode = BindingMode.TwoWay;
            bind.Source = this;
            bind.UpdateSourceTrigger = UpdateSourceTrigger.PropertyChanged;
            BindingOperations.SetBinding(this, ActiveCellProperty, bind);

            m_initialized = true;
        }
        #endregion

        #region Web Version
        /// <summary>
        /// Static, so it can be called before an AppShared exists. It compares the simple name of
        /// the process's entry assembly with a fixed name.
        /// </summary>
        public static bool IsWebVersion()
        {
            return Assembly.GetEntryAssembly().GetName().Name == "MPCWebConfigurator";
        }

        public string WebHelpURL
        {
            get
            {
                // Takes the directory part of the URL the browser-hosted application was loaded
                // from, then appends the relative path of the help index page in URL form.
                return UtilityFunctions.PathCombineURLStyle(UtilityFunctions.GetURLDirectory(BrowserInteropHelper.Source.ToString()), "Help/Index.htm");
            }
        }
        #endregion

        #region Layout
        public bool IsOpeningFile
        {
            get { return (bool)GetValue(IsOpeningFileProperty); }
            set { SetValue(IsOpeningFileProperty, value); }
        }

        /// <summary>
        /// Defaults to false. Nothing in this class sets it, so the file-opening code must set and
        /// clear it.
        /// </summary>
        public static readonly DependencyProperty IsOpeningFileProperty =
            DependencyProperty.Register("IsOpeningFile", typeof(bool), typeof(AppShared),
            new PropertyMetadata(false, new PropertyChangedCallback(IsOpeningFilePropertyChanged)));

        private static void IsOpeningFilePropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {
        }

        /// <summary>
        /// Cell geometry in device-independent units. Square cells of 75 give a MidCell of 37.5,
        /// the horizontal centre where tubes are drawn.
        /// </summary>
        public double CellWidth { get { return 75; } }
        public double CellHeight { get { return 75; } }
        public double RealViewCellHeight { get { return 71.71875; } }
        public double HeaderWidth { get { return 25; } }
        public double MidCell { get { return this.CellWidth / 2; } }
        public double TubeWidth { get { return 5; } }
        /// <summary>
        /// Half of the tube width of 5, which is 2.5. It is used to offset from a centre line to a
        /// tube edge.
        /// </summary>
        public double HalfTubeWidth { get { return this.TubeWidth / 2; } }
        /// <summary>
        /// 75 times 0.875 gives 65.625. The value tracks CellHeight if that ever changes, while
        /// PurgeTubeCenter and TTubeCenter are fixed numbers.
        /// </summary>
        public double ManTubeCenter { get { return this.CellHeight * 0.875; } }
        public double PurgeTubeCenter { get { return 55; } }
        public double TTubeCenter { get { return 67.5; } }
        public double Overlap { get { return 0.5; } }
        public double CompRectHeight { get { return 30; } }
        public double CompRectWidth { get { return 30; } }
        public double IOTubeGap { get { return 24; } }
        /// <summary>
        /// Half of the IOTubeGap of 24, less the Overlap of 0.5, which gives 11.5. The Overlap
        /// subtraction makes shapes drawn from this offset extend slightly past the half gap.
        /// </summary>
        public double HalfIOTubeGap { get { return (this.IOTubeGap / 2) - Overlap; } }
        public double CompLabelBuffer { get { return 2; } }
        /// <summary>
        /// The label margin keeps text in the upper left of a cell. Left and top are 2. Right is
        /// 37.5 + 2.5 + 2 = 42, which stops the label at the tube's left edge plus a buffer. Bottom
        /// is 75 × 0.7 = 52.5.
        /// </summary>
        public Thickness CompLabelMargin { get { return new Thickness(this.CompLabelBuffer, this.CompLabelBuffer, this.MidCell + this.HalfTubeWidth + this.CompLabelBuffer, this.CellHeight * 0.7); } }
        /// <summary>
        /// In a 75 by 75 cell, these margins leave a box 10 wide (75 − 12.5 − 52.5) and 50 high (75
        /// − 12.5 − 12.5), offset toward the left.
        /// </summary>
        public Thickness FlowArrowMargin { get { return new Thickness(12.5, 12.5, 52.5, 12.5); } }

        public double SelectBoxMainViewRatio { get { return 0.75; } }
        public double SelectBoxPopupViewRatio { get { return 0.81; } }
        #endregion

        #region System Paths
        public string PathToApplicationData
        {
            get
            {
                // Under the machine-wide application data folder, so every user of the machine
                // shares it. The browser check used by the library paths is not applied here.
                string folder = System.Environment.GetFolderPath(System.Environment.SpecialFolder.CommonApplicationData);
                folder = System.IO.Path.Combine(folder, "MPC Configurator");
                return folder;
            }
        }

        public string PathToSWLibrary
        {
            get
            {
                // When UtilityFunctions.IsXBAP() is true, this returns an empty string instead of
                // a local folder. Callers must treat an empty result as "no library".
                if (UtilityFunctions.IsXBAP()) return "";
                string folder = this.PathToApplicationData;
                folder = System.IO.Path.Combine(folder, "CAD Library");
                folder = System.IO.Path.Combine(folder, "SolidWorks");
                return folder;
            }
        }
        public string PathToACADLibrary
        {
            get
            {
                if (UtilityFunctions.IsXBAP()) return "";
                string folder = this.PathToApplicationData;
                folder = System.IO.Path.Combine(folder, "CAD Library");
                folder = System.IO.Path.Combine(folder, "AutoCAD");
                return folder;
            }
        }
        public string PathToACADSchematicLibrary
        {
            get
            {
                // The check is repeated here, not left to PathToACADLibrary. Path.Combine with an
                // empty first part would return the relative path "Schematic" rather than an empty
                // string.
                if (UtilityFunctions.IsXBAP()) return "";
                return System.IO.Path.Combine(this.PathToACADLibrary, "Schematic");
            }
        }

        public string PathToACADPartsLibrary
        {
            get
            {
                if (UtilityFunctions.IsXBAP()) return "";
                return System.IO.Path.Combine(this.PathToACADLibrary, "Parts");
            }
        }

        #endregion

        #region User Settings
        public bool AutomaticallyCheckForUpdates
        {
            get
            {
                // Reloads from the store on every read, so the value reflects what was last saved,
                // including saves made elsewhere. Any unsaved in-memory changes to other settings
                // are discarded too.
                Properties.Settings.Default.Reload();
                return Properties.Settings.Default.AutomaticallyCheckForUpdates;
            }
            set
            {
                // Reads the getter first, which reloads, so the comparison is against the saved
                // value. object.Equals also handles null without throwing.
                bool changed = !object.Equals(this.AutomaticallyCheckForUpdates, value);
                Properties.Settings.Default.AutomaticallyCheckForUpdates = value;
                // Saves on every assignment, even when the value is unchanged, but raises the
                // change notice only when it differs. Saving right away keeps the next getter's
                // Reload from dropping the new value.
                Properties.Settings.Default.Save();
                if (changed)
                {
                    this.NotifyPropertyChanged("AutomaticallyCheckForUpdates");
                }
            }
        }

        public string PathToResults
        {
            get
            {
                Properties.Settings.Default.Reload();
                return Properties.Settings.Default.PathToResults;
            }
            set
            {
                // Same pattern as the other settings. For strings, null and an empty string
                // compare as different, so switching between them does raise a change.
                bool changed = !object.Equals(this.PathToResults, value);
                Properties.Settings.Default.PathToResults = value;
                Properties.Settings.Default.Save();
                if (changed)
                {
                    this.NotifyPropertyChanged("PathToResults");
                }
            }
        }

        public string Author
        {
            get
            {
                Properties.Settings.Default.Reload();
                return Properties.Settings.Default.Author;
            }
            set
            {
                bool changed = !object.Equals(this.Author, value);
                Properties.Settings.Default.Author = value;
                Properties.Settings.Default.Save();
                if (changed)
                {
                    this.NotifyPropertyChanged("Author");
                }
            }
        }

        public string CompanyName
        {
            get
            {
                Properties.Settings.Default.Reload();
                return Properties.Settings.Default.CompanyName;
            }
            set
            {
                bool changed = !object.Equals(this.CompanyName, value);
                Properties.Settings.Default.CompanyName = value;
                Properties.Settings.Default.Save();
                if (changed)
                {
                    this.NotifyPropertyChanged("CompanyName");
                }
            }
        }

        public bool OutputToReport
        {
            get { return (bool)GetValue(OutputToReportProperty); }
            set { SetValue(OutputToReportProperty, value); }
        }

        /// <summary>
        /// Unlike the settings properties above, the four output flags are dependency properties
        /// kept only on this object. They all start as true and are not written to the settings
        /// store by this code.
        /// </summary>
        public static readonly DependencyProperty OutputToReportProperty =
            DependencyProperty.Register("OutputToReport", typeof(bool), typeof(AppShared),
            new PropertyMetadata(true, new PropertyChangedCallback(OutputToReportPropertyChanged)));

        private static void OutputToReportPropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {
        }

        public bool OutputToSW
        {
            get { return (bool)GetValue(OutputToSWProperty); }
            set { SetValue(OutputToSWProperty, value); }
        }

        public static readonly DependencyProperty OutputToSWProperty =
            DependencyProperty.Register("OutputToSW", typeof(bool), typeof(AppShared),
            new PropertyMetadata(true, new PropertyChangedCallback(OutputToSWPropertyChanged)));

        private static void OutputToSWPropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {
        }

        public bool OutputToACAD
        {
            get { return (bool)GetValue(OutputToACADProperty); }
            set { SetValue(OutputToACADProperty, value); }
        }

        public static readonly DependencyProperty OutputToACADProperty =
            DependencyProperty.Register("OutputToACAD", typeof(bool), typeof(AppShared),
            new PropertyMetadata(true, new PropertyChangedCallback(OutputToACADPropertyChanged)));

        private static void OutputToACADPropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {
        }

        public bool OutputToExcel
        {
            get { return (bool)GetValue(OutputToExcelProperty); }
            set { SetValue(OutputToExcelProperty, value); }
        }

        public static readonly DependencyProperty OutputToExcelProperty =
            DependencyProperty.Register("OutputToExcel", typeof(bool), typeof(AppShared),
            new PropertyMetadata(true, new PropertyChangedCallback(OutputToExcelPropertyChanged)));

        private static void OutputToExcelPropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {
        }

        #endregion

        #region Seal Materials
        ObservableCollection<string> m_sealMaterialOptions;
        public ObservableCollection<string> SealMaterialOptions
        {
            get
            {
                // Built on first read from two resource strings, and the same instance is returned
                // after that. Bindings to the list therefore stay attached, and anything a caller
                // adds stays in it.
                if (m_sealMaterialOptions == null)
                {
                    m_sealMaterialOptions = new ObservableCollection<string>();
                    m_sealMaterialOptions.Add(Properties.Resources.ORingFKM);
                    m_sealMaterialOptions.Add(Properties.Resources.ORingKalrez);
                }
                return m_sealMaterialOptions;
            }
        }
        #endregion

        #region Private Fields
        bool m_initialized = false;
        #endregion
    }
}
