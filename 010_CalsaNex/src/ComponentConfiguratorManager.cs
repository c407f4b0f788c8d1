/*
 * Loads one rule-driven configurator project for each component type named in Components.txt,
 * along with the parts and gases XML documents, then keeps schematic cells and those configurators
 * in step. The constructor only queues loading on the WPF dispatcher at idle priority, so loading
 * runs on the UI thread after construction, and Flush calls let the progress properties repaint
 * between components. When the active cell changes, its values go into the matching configurator's
 * interface page and then back out to every selected cell of that component type; edits made
 * inside a configurator flow out the same way through OnChildValueChanged. A shared suspend flag
 * stops the two directions from feeding each other while this class writes values itself. After
 * loading, each component and functionality pair is evaluated once and cached in
 * AllowFunctionalityTable.
 */
using Engine;
using System;
using System.Collections.Generic;
using System.IO;
using System.Text;
using System.Windows;
using System.Windows.Media;
using System.Collections.ObjectModel;
using System.Windows.Resources;
using System.Xml;
using System.Xml.Linq;
using System.Linq;
using System.Collections;
using System.Windows.Controls;
using CalsaNexInterfaces;
using System.Windows.Threading;

namespace CalsaNex
{
    /// <summary>
    /// Derives from DependencyObject so that loading status and progress can be bound from the UI,
    /// and so that its Dispatcher can queue and pump work on the thread that created it.
    /// </summary>
    public class ComponentConfiguratorManager : DependencyObject
    {
        #region Member Vars

        /// <summary>
        /// Backing delegate for ComponentsFinishedLoading. It is invoked once from the finally
        /// block of LoadConfigurators, so subscribers are told that loading ended whether or not it
        /// succeeded.
        /// </summary>
        ComponentsFinishedLoadingHandler m_componentsFinishedLoading;
        public event ComponentsFinishedLoadingHandler ComponentsFinishedLoading
        {
            // Synchronized makes each add and remove lock on this instance, so concurrent
            // subscriptions cannot lose handlers while the delegate is being combined or removed.
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            add
            {
                m_componentsFinishedLoading += value;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            remove
            {
                m_componentsFinishedLoading -= value;
            }
        }

        //Component Configurators
        Dictionary<string, ConfiguratorProject> m_components = null;
        /// <summary>
        /// Holds one prototype cell per component that passed validation. AddComponentConfigurator
        /// builds these cells, and they are sorted by ComponentName once loading succeeds.
        /// </summary>
        ObservableCollectionItemEvents<SchematicCell> m_compCells = new ObservableCollectionItemEvents<SchematicCell>();
        /// <summary>
        /// Keys are the component name, an underscore and the Schem value's name.
        /// FillAllowFunctionalityTable fills it and AllowFunctionality reads it.
        /// </summary>
        Dictionary<string, bool> m_allowFunctionalityTable = new Dictionary<string, bool>();
        Dictionary<string, InterfaceField> m_interfaceFields = null;
        /// <summary>
        /// While true, config_OnChildValueChanged ignores field changes, so values this class
        /// writes into a configurator page are not pushed out to the selected cells halfway
        /// through.
        /// </summary>
        bool m_suspendCellUpdating = false;

        //Parts and Gases
        XDocument m_xParts=null;
        /// <summary>
        /// Both documents stay null until LoadConfigurators reads Parts.xml and Gases.xml.
        /// </summary>
        XDocument m_xGases=null;
        #endregion

        #region Constructor
        /// <summary>
        /// The order matters here: the look settings are applied first, and loading is only queued,
        /// so the constructor returns before any configurator exists. Until loading has run,
        /// ActiveCellChanged finds no matching component and SetDataCellToCompConfig returns
        /// without doing anything.
        /// </summary>
        public ComponentConfiguratorManager()
        {
            SetEltaLiaUISettings();
            LoadConfiguratorsASynch();
            App.Shared.ActiveCellChanged += new EventHandler(Shared_ActiveCellChanged);
        }
        #endregion

        #region Public Properties
        public System.Xml.Linq.XDocument XParts
        {
            get
            {
                return m_xParts;
            }
        }
        public System.Xml.Linq.XDocument XGases
        {
            get
            {
                return m_xGases;
            }
        }
        public Dictionary<string, ConfiguratorProject> Components
        {
            get
            {
                // Created on first read, so callers never get null, even before loading.
                if (m_components == null)
                {
                    m_components = new Dictionary<string, ConfiguratorProject>();
                }
                return m_components;
            }
        }

        public ObservableCollectionItemEvents<SchematicCell> CompCells
        {
            get
            {
                return m_compCells;
            }
        }
        #region Dependency Property ConfiguratorsLoaded

        /// <summary>
        /// Starts false and is set to true in the finally block of LoadConfigurators, including
        /// when loading stopped on an error.
        /// </summary>
        public bool ConfiguratorsLoaded
        {
            get { return (bool)GetValue(ConfiguratorsLoadedProperty); }
            set { SetValue(ConfiguratorsLoadedProperty, value); }
        }

        // Using a DependencyProperty as the backing store for ConfiguratorsLoaded.  This enables animation, styling, binding, etc...
        public static readonly DependencyProperty ConfiguratorsLoadedProperty =
            DependencyProperty.Register("ConfiguratorsLoaded", typeof(bool), typeof(ComponentConfiguratorManager), new PropertyMetadata(false, new PropertyChangedCallback(ConfiguratorsLoadedPropertyChanged)));

        private static void ConfiguratorsLoadedPropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {
            return;
        }
        #endregion

        #region Dependency Property ComponentBeingAdded

        /// <summary>
        /// Holds the Title field of the most recently added component, so the UI can show it while
        /// loading.
        /// </summary>
        public string ComponentBeingAdded
        {
            get { return (string)GetValue(ComponentBeingAddedProperty); }
            set { SetValue(ComponentBeingAddedProperty, value); }
        }

        // Using a DependencyProperty as the backing store for ComponentBeingAdded.  This enables animation, styling, binding, etc...
        public static readonly DependencyProperty ComponentBeingAddedProperty =
            DependencyProperty.Register("ComponentBeingAdded", typeof(string), typeof(ComponentConfiguratorManager), new PropertyMetadata("", new PropertyChangedCallback(ComponentBeingAddedPropertyChanged)));

        private static void ComponentBeingAddedPropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {
            return;
        }
        #endregion

        #region Dependency Property ProgressAddingComponents

        public double ProgressAddingComponents
        {
            get { return (double)GetValue(ProgressAddingComponentsProperty); }
            set { SetValue(ProgressAddingComponentsProperty, value); }
        }

        public static readonly DependencyProperty ProgressAddingComponentsProperty =
            DependencyProperty.Register("ProgressAddingComponents", typeof(double), typeof(ComponentConfiguratorManager), new PropertyMetadata((double)0, new PropertyChangedCallback(ProgressAddingComponentsPropertyChanged), new CoerceValueCallback(ProgressAddingComponentsPropertyCoerce)));

        private static void ProgressAddingComponentsPropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {
            return;
        }

        /// <summary>
        /// The incoming value is ignored and progress is always recomputed from the two counts. For
        /// example, 3 added out of 12 total gives 0.25. A zero in either count gives 0, which also
        /// avoids dividing by zero.
        /// </summary>
        private static object ProgressAddingComponentsPropertyCoerce(DependencyObject sender, object value)
        {
            ComponentConfiguratorManager c = (ComponentConfiguratorManager)sender;
            if (c.TotalNumberOfComponents == 0 || c.NumberOfComponentsAdded == 0)
            {
                return 0d;
            }

            return UtilityFunctions.ConvertToDouble(c.NumberOfComponentsAdded) / UtilityFunctions.ConvertToDouble(c.TotalNumberOfComponents);
        }
        #endregion

        #region Dependency Property TotalNumberOfComponents

        public int TotalNumberOfComponents
        {
            get { return (int)GetValue(TotalNumberOfComponentsProperty); }
            set { SetValue(TotalNumberOfComponentsProperty, value); }
        }

        // Using a DependencyProperty as the backing store for TotalNumberOfComponents.  This enables animation, styling, binding, etc...
        public static readonly DependencyProperty TotalNumberOfComponentsProperty =
            DependencyProperty.Register("TotalNumberOfComponents", typeof(int), typeof(ComponentConfiguratorManager), new PropertyMetadata(0, new PropertyChangedCallback(TotalNumberOfComponentsPropertyChanged)));

        /// <summary>
        /// Progress is coerced from the total, so it has to be recomputed whenever the total
        /// changes.
        /// </summary>
        private static void TotalNumberOfComponentsPropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {
            obj.CoerceValue(ProgressAddingComponentsProperty);
        }
        #endregion

        #region Dependency Property NumberOfComponentsAdded

        public int NumberOfComponentsAdded
        {
            get { return (int)GetValue(NumberOfComponentsAddedProperty); }
            set { SetValue(NumberOfComponentsAddedProperty, value); }
        }

        // Using a DependencyProperty as the backing store for NumberOfComponentsAdded.  This enables animation, styling, binding, etc...
        public static readonly DependencyProperty NumberOfComponentsAddedProperty =
            DependencyProperty.Register("NumberOfComponentsAdded", typeof(int), typeof(ComponentConfiguratorManager), new PropertyMetadata(0, new PropertyChangedCallback(NumberOfComponentsAddedPropertyChanged)));

        /// <summary>
        /// Progress is coerced from the added count, so it has to be recomputed after every
        /// increment.
        /// </summary>
        private static void NumberOfComponentsAddedPropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {
            obj.CoerceValue(ProgressAddingComponentsProperty);
        }
        #endregion

        /// <summary>
        /// Built once on first access. Each entry ties an interface-page field name to a
        /// SchematicCell dependency property and to the directions its value may flow.
        /// RequiredInComponentConfigurator is checked when a configurator loads. CellToCompConfig
        /// entries are copied from the cell into the page, and CompConfigToCell entries are copied
        /// from the page into cells.
        /// </summary>
        public Dictionary<string, InterfaceField> InterfaceFields
        {
            get
            {
                if (m_interfaceFields == null)
                {
                    m_interfaceFields = new Dictionary<string, InterfaceField>();
                    m_interfaceFields[Properties.Resources.interfaceActuator] = new InterfaceField() { DP = SchematicCell.ActuatorProperty, RequiredInComponentConfigurator = true, CellToCompConfig = false, CompConfigToCell = true };
                    // Entries with a null DP, such as this one and Title, are never written to a
                    // cell. They are only read from the page directly;
                    // DoesCompConfigAllowFunctionality reads this one.
                    m_interfaceFields[Properties.Resources.interfaceAllowFunctionality] = new InterfaceField() { DP = null, RequiredInComponentConfigurator = true, CellToCompConfig = false, CompConfigToCell = true };
                    m_interfaceFields[Properties.Resources.interfaceCommonPort] = new InterfaceField() { DP = SchematicCell.CommonPortProperty, RequiredInComponentConfigurator = true, CellToCompConfig = false, CompConfigToCell = true };
                    m_interfaceFields[Properties.Resources.interfaceControlPort] = new InterfaceField() { DP = SchematicCell.ControlPortProperty, RequiredInComponentConfigurator = true, CellToCompConfig = false, CompConfigToCell = true };
                    m_interfaceFields[Properties.Resources.interfaceDescription] = new InterfaceField() { DP = SchematicCell.ComponentDescriptionProperty, RequiredInComponentConfigurator = true, CellToCompConfig = true, CompConfigToCell = true };
                    m_interfaceFields[Properties.Resources.interfaceSupplier] = new InterfaceField() { DP = SchematicCell.ComponentSupplierProperty, RequiredInComponentConfigurator = true, CellToCompConfig = true, CompConfigToCell = true };
                    // Functionality flows only from cell to page, so the cell's chosen
                    // functionality drives the page's rules and the page never overwrites it on
                    // the cell.
                    m_interfaceFields[Properties.Resources.interfaceFunctionality] = new InterfaceField() { DP = SchematicCell.FunctionalityProperty, RequiredInComponentConfigurator = true, CellToCompConfig = true, CompConfigToCell = false };
                    m_interfaceFields[Properties.Resources.interfaceMPCFlowDirection] = new InterfaceField() { DP = SchematicCell.MPCFlowDirectionProperty, RequiredInComponentConfigurator = true, CellToCompConfig = false, CompConfigToCell = true };
                    m_interfaceFields[Properties.Resources.interfaceNormallyOpen] = new InterfaceField() { DP = SchematicCell.NormallyOpenProperty, RequiredInComponentConfigurator = true, CellToCompConfig = false, CompConfigToCell = true };
                    m_interfaceFields[Properties.Resources.interfacePN] = new InterfaceField() { DP = SchematicCell.PNProperty, RequiredInComponentConfigurator = true, CellToCompConfig = true, CompConfigToCell = true };
                    m_interfaceFields[Properties.Resources.interfaceSymbolName] = new InterfaceField() { DP = SchematicCell.CompSymbolNameProperty, RequiredInComponentConfigurator = true, CellToCompConfig = false, CompConfigToCell = true };
                    m_interfaceFields[Properties.Resources.interfaceTitle] = new InterfaceField() { DP = null, RequiredInComponentConfigurator = true, CellToCompConfig = false, CompConfigToCell = true };
                    m_interfaceFields[Properties.Resources.interfaceIsControlComponent] = new InterfaceField() { DP = SchematicCell.IsControlComponentProperty, RequiredInComponentConfigurator = true, CellToCompConfig = false, CompConfigToCell = true };
                    m_interfaceFields[Properties.Resources.interfaceIOFitting] = new InterfaceField() { DP = SchematicCell.IOFittingProperty, RequiredInComponentConfigurator = true, CellToCompConfig = false, CompConfigToCell = true };
                    m_interfaceFields[Properties.Resources.interfaceTopPort] = new InterfaceField() { DP = SchematicCell.TopPortProperty, RequiredInComponentConfigurator = true, CellToCompConfig = false, CompConfigToCell = true };
                    m_interfaceFields[Properties.Resources.interfaceSWName] = new InterfaceField() { DP = SchematicCell.ComponentSWNameProperty, RequiredInComponentConfigurator = true, CellToCompConfig = false, CompConfigToCell = true };
                    m_interfaceFields[Properties.Resources.interfaceACADName] = new InterfaceField() { DP = SchematicCell.ComponentACADNameProperty, RequiredInComponentConfigurator = true, CellToCompConfig = false, CompConfigToCell = true };
                    m_interfaceFields[Properties.Resources.interfacePathName] = new InterfaceField() { DP = SchematicCell.ComponentPathNameProperty, RequiredInComponentConfigurator = true, CellToCompConfig = false, CompConfigToCell = true };
                    m_interfaceFields[Properties.Resources.interfaceSWName] = new InterfaceField() { DP = SchematicCell.ComponentSWNameProperty, RequiredInComponentConfigurator = true, CellToCompConfig = false, CompConfigToCell = true };
                    m_interfaceFields[Properties.Resources.interfaceAdapterID] = new InterfaceField() { DP = SchematicCell.ComponentAdapterIDProperty, RequiredInComponentConfigurator = true, CellToCompConfig = false, CompConfigToCell = true };
                    // The second to fourth adapter IDs are optional, so a configurator that lacks
                    // them still passes IsMPCComponentConfiguratorValid.
                    m_interfaceFields[Properties.Resources.interfaceAdapterID2] = new InterfaceField() { DP = SchematicCell.ComponentAdapterID2Property, RequiredInComponentConfigurator = false, CellToCompConfig = false, CompConfigToCell = true };
                    m_interfaceFields[Properties.Resources.interfaceAdapterID3] = new InterfaceField() { DP = SchematicCell.ComponentAdapterID3Property,  RequiredInComponentConfigurator = false, CellToCompConfig = false, CompConfigToCell =true};
                    m_interfaceFields[Properties.Resources.interfaceAdapterID4] = new InterfaceField() { DP = SchematicCell.ComponentAdapterID4Property, RequiredInComponentConfigurator = false, CellToCompConfig = false, CompConfigToCell = true };
                    // These optional entries also flow only from cell to page and are never
                    // written back to cells.
                    m_interfaceFields[Properties.Resources.interfacePositions] = new InterfaceField() { DP = SchematicCell.PositionsProperty, RequiredInComponentConfigurator = false, CellToCompConfig = true, CompConfigToCell = false };
                    m_interfaceFields[Properties.Resources.interfaceStreams] = new InterfaceField() { DP = SchematicCell.StreamsProperty, RequiredInComponentConfigurator = false, CellToCompConfig = true, CompConfigToCell = false };
                    m_interfaceFields[Properties.Resources.interfaceARV] = new InterfaceField() { DP = SchematicCell.SSVARVProperty, RequiredInComponentConfigurator = false, CellToCompConfig = true, CompConfigToCell = false };
                    m_interfaceFields[Properties.Resources.interfaceARVPortType] = new InterfaceField() { DP = SchematicCell.SSVOutletPortTypeProperty, RequiredInComponentConfigurator = false, CellToCompConfig = true, CompConfigToCell = false };
                    m_interfaceFields[Properties.Resources.interfaceVolume] = new InterfaceField() { DP = SchematicCell.VolumeProperty, RequiredInComponentConfigurator = true, CellToCompConfig = false, CompConfigToCell = true };
                    m_interfaceFields[Properties.Resources.interfaceCv] = new InterfaceField() { DP = SchematicCell.CvProperty, RequiredInComponentConfigurator = true, CellToCompConfig = false, CompConfigToCell = true };
                    m_interfaceFields[Properties.Resources.interfaceWeight] = new InterfaceField() { DP = SchematicCell.WeightProperty, RequiredInComponentConfigurator = true, CellToCompConfig = false, CompConfigToCell = true };
                }
                return m_interfaceFields;
            }

        }

        public Dictionary<string, bool> AllowFunctionalityTable
        {
            get
            {
                return m_allowFunctionalityTable;
            }
        }
        
        #endregion

        /// <summary>
        /// Copies theme brushes from the application's resources into the shared
        /// ConfigureSettingsClass settings and uses fixed colors for the rest. FindResource throws
        /// if a key is missing, and the as Brush cast gives null if a resource is not a Brush.
        /// </summary>
        private void SetEltaLiaUISettings()
        {
            ConfigureSettingsClass._me.PageBackground = Application.Current.FindResource("WindowBackground") as Brush;
            ConfigureSettingsClass._me.PageForeground = Application.Current.FindResource("ThemeForeground") as Brush;
            ConfigureSettingsClass._me.GroupBrush = Application.Current.FindResource("LightGraySelectedCellBrush") as Brush;
            ConfigureSettingsClass._me.GroupBackground = new SolidColorBrush(Colors.Transparent);
            ConfigureSettingsClass._me.GroupForeground = new SolidColorBrush(Colors.Black);
            ConfigureSettingsClass._me.ValidControlBackground = new SolidColorBrush(Colors.White);
            ConfigureSettingsClass._me.ControlForeground = new SolidColorBrush(Colors.Black);
            ConfigureSettingsClass._me.LabelForeground = new SolidColorBrush(Colors.Black);
            ConfigureSettingsClass._me.HighlightedBackground = Application.Current.FindResource("LightBlueMouseOverBrush") as Brush;
            ConfigureSettingsClass._me.HighlightedForeground = new SolidColorBrush(Colors.Black);
            ConfigureSettingsClass._me.SelectionTopBackcolor = (Color)ColorConverter.ConvertFromString("#FFDADBFF");
            ConfigureSettingsClass._me.SelectionBottomBackcolor = (Color)ColorConverter.ConvertFromString("#FF5150FF");
            ConfigureSettingsClass._me.SelectionForeground = new SolidColorBrush(Colors.White);
            ConfigureSettingsClass._me.FocusBrush = new SolidColorBrush(Colors.Black);
            ConfigureSettingsClass._me.BorderBrush = Application.Current.FindResource("WindowBackground") as Brush;
            ConfigureSettingsClass._me.DisabledControlBackground = Application.Current.FindResource("WindowBackground") as Brush;
            ConfigureSettingsClass._me.DisabledControlForeground = Application.Current.FindResource("ThemeForeground") as Brush;
        }

        /// <summary>
        /// Returns the first page whose UserDefined flag is set, in the order Pages enumerates
        /// them. It returns null when config is null or has no such page.
        /// </summary>
        public static ConfiguratorPage GetFirstUserPage(ConfiguratorProject config)
        {
            if (config == null)
            {
                return null;
            }
            var userPages = config.Pages.Where(p => p.UserDefined).ToList();
            if (userPages.Count > 0)
            {
                return userPages[0];
            }
            return null;
        }

        /// <summary>
        /// Collects every problem instead of stopping at the first, so err lists each missing page
        /// or required field on its own line, and err is empty when the result is true. A null
        /// config returns false at once with a single line.
        /// </summary>
        public bool IsMPCComponentConfiguratorValid(ConfiguratorProject config, out string err)
        {
            bool ret = true;
            StringBuilder sb = new StringBuilder();

            if (config == null)
            {
                sb.AppendLine ("Configurator is null");
                err = sb.ToString();
                return false;
            }
            if (!config.Pages.Items.ContainsKey(Properties.Resources.interfacePageName))
            {
                sb.AppendLine("Required Page " + Properties.Resources.interfacePageName + " does not exist");
                ret = false;
            }
            // Only entries marked RequiredInComponentConfigurator are checked; optional ones, such
            // as the extra adapter IDs, may be absent.
            foreach (string fieldname in this.InterfaceFields.Keys)
            {
                if (this.InterfaceFields[fieldname].RequiredInComponentConfigurator && !config.InputFieldExists(fieldname))
                {
                    sb.AppendLine("Required field " + fieldname + " does not exist");
                    ret = false;
                }
            }
            err = sb.ToString();
            return ret;
        }

        #region Event Handler(s)
        /// <summary>
        /// Runs on every change of active cell. When both the cell and the grid are set, the cell's
        /// values go into its component's configurator and then back out to all selected cells.
        /// </summary>
        void Shared_ActiveCellChanged(object sender, EventArgs e)
        {
            //Setup the MPC Component Configurator Fields
            if (App.Shared.ActiveCell != null && App.Shared.ActiveGrid != null)
            {
                SetDataCellToCompConfig(App.Shared.ActiveCell, App.Shared.ActiveGrid.SelectedCells, false);
            }

        }
        #endregion

        #region Functions

        /// <summary>
        /// Takes Data from a grid Cell (schem) (outside of cell editor) and puts it in the configurator if the manager currently loaded component is the same as the Cell Component Name.
        /// </summary>
        /// <param name="cell"></param>
        /// <param name="cellsToUpdate"></param>
        /// <param name="onlyFunctionality"></param>
        public void SetDataCellToCompConfig(SchematicCell cell, ObservableCollection<SchematicCell> cellsToUpdate, bool onlyFunctionality)
        {
            if (cell == null)
            {
                return;
            }

            // Cells whose component has no loaded configurator are left alone, and that includes
            // every cell before loading finishes.
            if (!this.Components.ContainsKey(cell.ComponentName))
            {
                return;
            }
            ConfiguratorProject compConfig = this.Components[cell.ComponentName];
            // The interface page can be taken as present, because IsMPCComponentConfiguratorValid
            // kept any configurator without it out of Components.
            ConfiguratorPage page = compConfig.Pages.Items[Properties.Resources.interfacePageName];
            
            // Suspending first stops the page writes below from pushing to the selected cells one
            // field at a time; the single push at the end does that work once.
            m_suspendCellUpdating = true;            
            //clear child events so that we don't get changed events in our out
            if (!onlyFunctionality)
            {
                // The cell's free-form Fields hold the page fields that InterfaceFields does not
                // map. They are copied back with normal SetFieldValue unless only functionality is
                // wanted.
                foreach (KeyValuePair<string,object> kvp in cell.Fields)
                {
                    page.SetFieldValue(kvp.Key, kvp.Value);
                }
            }
            foreach (KeyValuePair<string, InterfaceField> kvp in this.InterfaceFields)
            {
                if (kvp.Value.CellToCompConfig)
                {
                    // Mapped values marked CellToCompConfig are read from the cell's dependency
                    // property and written with SetFieldValueSilent.
                    page.SetFieldValueSilent(kvp.Key, cell.GetValue(kvp.Value.DP));
                }
            }
            //reset our child events
            m_suspendCellUpdating = false;
            // Pushing back afterwards lets the page's rules, now evaluated with this cell's
            // values, refresh every selected cell of the same component, including the active cell
            // itself.
            SetDataCompConfigToCells(compConfig, cellsToUpdate);//e.g. set all grid cells that have actuator in them

        }

        /// <summary>
        /// A configurator raises this when one of its fields changes. Outside the suspended
        /// sections, the handler sends the whole page to the active grid's selected cells.
        /// </summary>
        void config_OnChildValueChanged(ConfiguratorProject sender, IGenericField changedField, object oldValue, object newValue)
        {
            if (!m_suspendCellUpdating)
            {
                SetDataCompConfigToCells(sender, App.Shared.ActiveGrid.SelectedCells);
            }
        }

        /// <summary>
        /// Cells of other component types are skipped inside SetDataCompConfigToCell, so with a
        /// mixed selection only cells matching compConfig change.
        /// </summary>
        public void SetDataCompConfigToCells(ConfiguratorProject compConfig, ObservableCollection<SchematicCell> cells)
        {
            foreach (SchematicCell cell in cells)
            {
                SetDataCompConfigToCell(cell, compConfig);
            }
        }

        private void SetDataCompConfigToCell(SchematicCell cell, ConfiguratorProject compConfig)
        {
            // Only cells whose ComponentName exactly equals the configurator's Name are touched.
            if (cell.ComponentName != compConfig.Name)
            {
                return;
            }
            
            // Fields is rebuilt from scratch each time, so entries for page fields that no longer
            // exist are dropped.
            cell.Fields.Clear();
            ConfiguratorPage page = compConfig.Pages.Items[Properties.Resources.interfacePageName];
            List<IGenericInputField> inputFields = page.GetAllInputFieldsAsList();
            foreach(IGenericInputField iField in inputFields)
            {
                string fieldName = iField.Name;
                // A mapped field goes to its dependency property only when CompConfigToCell is set
                // and DP is not null; a mapped field that fails either test is skipped. Any field
                // the map does not know is kept in Fields by name, and SetDataCellToCompConfig
                // later copies those back.
                if (this.InterfaceFields.ContainsKey(fieldName))
                {
                    if (this.InterfaceFields[fieldName].CompConfigToCell)
                    {
                        if (this.InterfaceFields[fieldName].DP != null)
                        {
                            DependencyProperty dp = this.InterfaceFields[fieldName].DP;
                            var fieldVal = page.GetFieldValue(fieldName);
                            // For enum properties, the page value's text is parsed into the enum.
                            // Enum.Parse throws if the text names no member, and that exception
                            // leaves this method.
                            if (dp.PropertyType.IsEnum)
                            {
                                object enumValue = Enum.Parse(dp.PropertyType, Convert.ToString(fieldVal));
                                cell.SetValue(dp, enumValue);
                            }
                            else
                            {
                                cell.SetValue(dp, fieldVal);
                            }
                        }
                    }
                }
                else
                {
                    cell.Fields[fieldName] = iField.Value;
                }



            }
        }
        

        /// <summary>
        /// Evaluates every pair of loaded component and Schem value once, so AllowFunctionality can
        /// answer later from the table. With 10 components and 6 Schem values this gives 60
        /// entries, each computed by running that component's rules. The Flush after each pair
        /// keeps the UI repainting during this pass.
        /// </summary>
        private void FillAllowFunctionalityTable()
        {
            foreach (ConfiguratorProject c in this.Components.Values)
            {
                // A value with second names is listed once a name; it is evaluated once.
                foreach (Schem s in Enum.GetValues(typeof(Schem)).Cast<Schem>().Distinct())
                {
                    AllowFunctionalityTable[c.Name + "_" + s.ToString()] = DoesCompConfigAllowFunctionality(s, c.Name);
                    this.Flush();
                }
            }
        }

        /// <summary>
        /// Gets its answer by setting the Functionality field to the requested value and reading
        /// back AllowFunctionality, which the page's rules compute. The suspend flag keeps that
        /// write from reaching cells, and the page keeps the last functionality written. An unknown
        /// component gives false.
        /// </summary>
        public bool DoesCompConfigAllowFunctionality(Schem functionality, string compName)
        {
            if (!this.Components.ContainsKey(compName))
            {
                return false;
            }
            ConfiguratorProject compConfig = this.Components[compName];
            ConfiguratorPage page = compConfig.Pages.Items[Properties.Resources.interfacePageName];
            m_suspendCellUpdating = true;
            page.SetFieldValue(Properties.Resources.interfaceFunctionality, functionality);
            m_suspendCellUpdating = false;
            return Convert.ToBoolean(page.GetFieldValue(Properties.Resources.interfaceAllowFunctionality));

        }

        /// <summary>
        /// Reads only the cached table. A pair missing from it, such as a component that failed
        /// validation or a call made before loading ended, shows an error message and returns
        /// false.
        /// </summary>
        public bool AllowFunctionality(Schem functionality, string compName)
        {
            string key = compName + "_" + functionality.ToString();
            if (!this.AllowFunctionalityTable.ContainsKey(key))
            {
                MPCMessageBox.Show(String.Format(Properties.Resources.ErrorComponentFunctionalityPairNotFoundFORMAT, compName + "_" + UtilityFunctions.GetDeclaredName(typeof(Schem), functionality)));
                return false;
            }
            return this.AllowFunctionalityTable[key];
            
        }

        /// <summary>
        /// Queues LoadConfigurators on this object's dispatcher at SystemIdle priority and returns
        /// at once; loading then runs on the dispatcher's thread once it has nothing else to do.
        /// </summary>
        public void LoadConfiguratorsASynch()
        {
            LoadConfiguratorsDelegate ld = new LoadConfiguratorsDelegate(LoadConfigurators);
            object[] args = null;
            this.Dispatcher.BeginInvoke(ld, DispatcherPriority.SystemIdle, args);
        }
        private void LoadConfigurators()
        {
            // Resets the added count before anything loads, so progress starts at 0.
            this.NumberOfComponentsAdded = 0;
            // Declared outside the try so the error message can name the component line that was
            // being processed when the failure occurred.
            string currentComp = "";
            StreamReader sr1 = null;
            StreamReader sr2 = null;
            try
            {

                // When IsXBAP returns true, every file is read through pack URIs from the
                // Components folder at the site of origin; otherwise the files come from the
                // Components folder under the application data path.
                if (UtilityFunctions.IsXBAP())
                {
                    System.Windows.Resources.StreamResourceInfo sri1 = Application.GetRemoteStream(new Uri("pack://siteoforigin:,,,/Components/Parts.xml"));
                    sr1 = new StreamReader(sri1.Stream);
                    m_xParts = XDocument.Load(sr1);
                    // sr1 is reused for the gases file after the parts reader is closed; the
                    // finally block closes whichever reader is left.
                    sr1.Close();
                    sri1 = Application.GetRemoteStream(new Uri("pack://siteoforigin:,,,/Components/Gases.xml"));
                    sr1 = new StreamReader(sri1.Stream);
                    m_xGases = XDocument.Load(sr1);
                    sr1.Close();
                    // The total comes from a separate count of the file's lines, made before the
                    // file is opened again to read the names.
                    TotalNumberOfComponents = UtilityFunctions.CountLinesOfRemoteStream(new Uri("pack://siteoforigin:,,,/Components/Components.txt"));
                    StreamResourceInfo sri2 = Application.GetRemoteStream(new Uri("pack://siteoforigin:,,,/Components/Components.txt"));
                    sr2 = new StreamReader(sri2.Stream);
                    string path = "";
                    path = "pack://siteoforigin:,,,";
                    path = UtilityFunctions.PathCombineURLStyle(path, "Components");
                    currentComp = sr2.ReadLine();
                    // Components.txt lists one component name per line. Reading stops at end of
                    // file or at the first empty line, and each name N loads N.kbc from the same
                    // folder. The count goes up even when AddComponentConfigurator rejects the
                    // file, so progress tracks lines processed.
                    while (!string.IsNullOrEmpty(currentComp))
                    {
                        string fileName = UtilityFunctions.PathCombineURLStyle(path, currentComp + ".kbc");
                        AddComponentConfigurator(currentComp, fileName);
                        this.NumberOfComponentsAdded += 1;
                        currentComp = sr2.ReadLine();
                    }

                }
                else //local File
                {
                    // The Components folder is created if it is missing, but the loads that follow
                    // still need Parts.xml, Gases.xml and Components.txt inside it.
                    string root = App.Shared.PathToApplicationData;
                    root = System.IO.Path.Combine(root, "Components");
                    if (!System.IO.Directory.Exists(root))
                    {
                        System.IO.Directory.CreateDirectory(root);
                    }
                    m_xParts = XDocument.Load(System.IO.Path.Combine(root, "Parts.xml"));
                    m_xGases = XDocument.Load(System.IO.Path.Combine(root, "Gases.xml"));
                    string compFile = System.IO.Path.Combine(root, "Components.txt");
                    TotalNumberOfComponents = UtilityFunctions.CountLinesOfStream(compFile);
                    sr2 = new StreamReader(compFile);
                    currentComp = sr2.ReadLine();
                    while (!string.IsNullOrEmpty(currentComp))
                    {

                        string fileName = System.IO.Path.Combine(root, currentComp + ".kbc");
                        AddComponentConfigurator(currentComp, fileName);
                        this.NumberOfComponentsAdded += 1;
                        currentComp = sr2.ReadLine();
                    }
                    
                }

                // Reached only when every listed component loaded without an exception; the sort
                // then puts the prototype cells in ascending ComponentName order.
                FillAllowFunctionalityTable();
                m_compCells.Sort(new CompCellCompare() { Reverse = false  });
            }
            catch (Exception err)
            {
                // Any exception ends the whole loading run. Components listed after the failing
                // one are not loaded, and the allowed-functionality table and the sort are
                // skipped.
                MPCMessageBox.Show(String.Format(Properties.Resources.ErrorAddingComponentConfiguratorFORMAT, currentComp) + System.Environment.NewLine + System.Environment.NewLine + err.ToString());
            }
            finally
            {
                // This finally block always runs: readers are closed, ConfiguratorsLoaded becomes
                // true, a last Flush lets the UI catch up, and ComponentsFinishedLoading
                // subscribers are notified, even after an error.
                if (sr1 != null) sr1.Close();
                if (sr2 != null) sr2.Close();
                this.ConfiguratorsLoaded = true;
                this.Flush();
                if (m_componentsFinishedLoading != null) m_componentsFinishedLoading();
                App.Shared.IsDirty = false;//not really dirty, just we mess with this one
            }

        }

        /// <summary>
        /// Loads one .kbc configurator and registers it only if it has the interface page and all
        /// required fields. Otherwise it shows the reasons and returns without adding anything.
        /// </summary>
        private void AddComponentConfigurator (string compName, string loadFrom)
        {
            this.Flush();
            ConfiguratorIO cio = new ConfiguratorIO();
            ConfiguratorProject config = cio.GetConfiguratorFromPath(null, loadFrom, Engine.FileExtensions.KBAppEnum.MPC_Component_Configurator, compName,false,false);
            string err;
            if (!IsMPCComponentConfiguratorValid(config, out err))
            {
                MPCMessageBox.Show(string.Format(Properties.Resources.ComponentConfiguratorInvalidFORMAT, compName) + System.Environment.NewLine + System.Environment.NewLine + err);
                return;
            }
            // Subscribing before the configurator is stored means every configurator in Components
            // reports its field changes to config_OnChildValueChanged.
            config.OnChildValueChanged += new ConfiguratorProject.OnChildValueChangedEventHandler(config_OnChildValueChanged);
            // Dictionary.Add throws on a repeated component name, and that ends loading through
            // the catch in LoadConfigurators.
            this.Components.Add(compName, config);
            // The prototype cell takes its symbol name and actuator from the configurator. The
            // cast to Actuator throws if that field does not hold an Actuator.
            this.CompCells.Add(new SchematicCell(0, 0, null) { ComponentName = compName, CompSymbolName = Convert.ToString(config.GetFieldValue(Properties.Resources.interfaceSymbolName)), Actuator = (Actuator)config.GetFieldValue(Properties.Resources.interfaceActuator) });
            ConfiguratorPage page = App.ComponentManager.Components[compName].Pages.Items[Properties.Resources.interfacePageName];
            string componentDescription = Convert.ToString(page.GetFieldValue(Properties.Resources.interfaceTitle));
            // Publishes the Title field so bound UI can show which component was just added.
            this.ComponentBeingAdded = componentDescription;
            this.Flush();
        }

        private void Flush()
        {
            // Invoke with an empty action at Background priority blocks until the dispatcher has
            // run its queued higher-priority work, such as layout, rendering and binding updates.
            // That way progress changes appear while loading still holds the UI thread.
            this.Dispatcher.Invoke(new Action(DummySub), DispatcherPriority.Background);
        }

        private void DummySub()
        {

        }
        #endregion
        /// <summary>
        /// Orders cells by ComponentName using string.CompareTo, which is culture-sensitive;
        /// setting Reverse flips the order to descending.
        /// </summary>
        public class CompCellCompare : IComparer<SchematicCell>
        {
            public bool Reverse { get; set; }
            public int Compare(SchematicCell x, SchematicCell y)
            {
                if (this.Reverse)
                {
                    return y.ComponentName.CompareTo(x.ComponentName);
                }
                return x.ComponentName.CompareTo(y.ComponentName);
            }
        }


        #region Delegates
        public delegate void ComponentsFinishedLoadingHandler();
        public delegate void NotifyConfiguratorAddedDelegate (string compName);
        /// <summary>
        /// Wraps LoadConfigurators so it can be passed to Dispatcher.BeginInvoke.
        /// </summary>
        public delegate void LoadConfiguratorsDelegate();
        public delegate void NotifyLoadingConfiguratorsFinishedDelegate();
        #endregion

    }

}
