/*
 * Drives a WPF pane that recomputes a flow-coefficient calculation whenever any bound input
 * changes. Each input dependency property's change callback calls UpdateUI, which sets the
 * read-only and visibility flags the XAML binds to, and then Calculate. Calculate converts the
 * inputs to PSIA, GPM, SCFM or Rankine through ConvertUnits, solves for the chosen quantity and
 * writes the result back in the user's units. Writing a result property re-enters its own callback
 * and runs Calculate once more, and the chain stops because the recomputed value equals the stored
 * one. The gas and liquid media lists are filled only after the component manager raises its
 * loading event, which also picks the default selections.
 */
using System;
using System.Collections.ObjectModel;
using System.Windows;
using System.Windows.Controls;
using System.Xml.Linq;
using System.Linq;

namespace CalsaNex
{
    /// <summary>
    /// Interaction logic for EngAnalysis.xaml
    /// </summary>
    public partial class EngAnalysisPane : UserControl
    {
        #region constansts
        /// <summary>
        /// Multiplicative factors that ConvertUnits applies as value times factor, named source
        /// unit then target unit. Paired constants are near reciprocals: FlowGPMToCubicFeetPerHour
        /// 8.020833 times FlowCubicFeetPerHourToGPM 0.124675 gives about 1.000, so a round trip
        /// returns the original number to within rounding.
        /// </summary>
        const double FlowCubicFeetPerHourToGPM = 0.124675325;
        const double FlowGPMToCubicFeetPerHour = 8.020833333;
        const double FlowCubicFeetPerHourToStandardCubicFeetPerMinute = 0.016666667;
        const double FlowStandardCubicFeetPerMinuteToCubicFeetPerHour = 60;
        const double FlowLitersPerMinuteToGPM = 0.264172052;
        const double FlowGPMToLitersPerMinute = 3.785411784;
        const double FlowLitersPerMinuteToStandardCubicFeetPerMinute = 0.035314667;
        const double FlowStandardCubicFeetPerMinuteToLitersPerMinute = 28.316846593;
        const double FlowGallonsPerHourToGPM = 1.0 / 60;
        const double FlowGPMToGallonsPerHour = 60;
        const double FlowGallonsPerHourToStandardCubicFeetPerMinute = 0.0022280092271;
        const double FlowStandardCubicFeetPerMinuteToGallonsPerHour = 448.83117531;
        /// <summary>
        /// Pressure factors scale magnitude only. The 14.7 gauge-to-absolute offset is applied
        /// separately by PSIGtoPSIA and PSIAtoPSIG, so a conversion from BARG to PSIA first scales
        /// to PSI and then adds the offset.
        /// </summary>
        const double PressureBARToPSI = 14.503773773;
        const double PressurePSIToBAR = 0.068947573;
        const double PressureMPaToPSI = 145.03773773;
        const double PressurePSIToMPa = 0.006894757;
        const double PressureMPaToBAR = 10;
        /// <summary>
        /// Volume factors. Cubic inches is the unit TotalVolume is held in, so the cubic-inch
        /// factors drive both the displayed ConvertedTotalVolume and the time-delay calculation.
        /// </summary>
        const double VolumeLitersToCubicFeet = 0.035314667;
        const double VolumeCubicFeetToLiters = 28.316846592;
        const double VolumeCubicInchesToCubicFeet = 5.787037037E-04;
        const double VolumeCubicInchesToLiters = 16.387064E-03;
        const double VolumeCubicInchesToCubicCentimeters = 16.387064;
        #endregion

        /// <summary>
        /// Fills the option lists, builds the visual tree, runs one calculation with the default
        /// values and then waits for the media lists. Gases and Liquids stay empty until
        /// ComponentsFinishedLoading fires.
        /// </summary>
        public EngAnalysisPane()
        {
            // Pointing DataContext at the control itself lets every binding in the XAML resolve
            // directly against this control's dependency properties and collections.
            DataContext = this;
            // These strings must match the values Calculate and UpdateUI compare SolveFor against.
            // SolveFor's default is the first entry, VolumetricFlowRate.
            SolveFors.Add(Properties.Resources.VolumetricFlowRate);
            SolveFors.Add(Properties.Resources.InletPressure);
            SolveFors.Add(Properties.Resources.OutletPressure);

            PressureUnits.Add(Properties.Resources.PressureUnitPSIG);
            PressureUnits.Add(Properties.Resources.PressureUnitBARG);
            PressureUnits.Add(Properties.Resources.PressureUnitMPaG);

            // FlowUnits, the list the flow ComboBox shows, is rebuilt from one of these two lists
            // each time FlowType changes. Gas offers standard units and liquid offers actual
            // units.
            GasFlowUnits.Add(Properties.Resources.FlowUnitStandardLitersPerMinute);
            GasFlowUnits.Add(Properties.Resources.FlowUnitStandardCubicFeetPerHour);

            LiquidFlowUnits.Add(Properties.Resources.FlowUnitLitersPerMinute);
            LiquidFlowUnits.Add(Properties.Resources.FlowUnitCubicFeetPerHour);
            LiquidFlowUnits.Add(Properties.Resources.FlowUnitGallonsPerHour);

            VolumeUnits.Add(Properties.Resources.VolumeUnitCC);
            VolumeUnits.Add(Properties.Resources.VolumeUnitCubicFeet);
            VolumeUnits.Add(Properties.Resources.VolumeUnitCubicInches);
            VolumeUnits.Add(Properties.Resources.VolumeUnitLiters);

            TemperatureUnits.Add(Properties.Resources.TemperatureUnitC);
            TemperatureUnits.Add(Properties.Resources.TemperatureUnitF);

            FlowTypes.Add(Properties.Resources.Liquid);
            FlowTypes.Add(Properties.Resources.Gas);

            // The lists are filled before the XAML is loaded, so the ComboBoxes already have their
            // items when their bindings are first applied.
            InitializeComponent();
            // FlowType has no default at this point, so UpdateUI takes its non-liquid branch and
            // Calculate matches neither the liquid nor the gas branch. Only the temperature and
            // time-delay parts run on this first pass.
            UpdateUI();
            Calculate();

            // Media data is read when the manager finishes loading. The handler below fills the
            // lists and then sets FlowType, which starts the first full calculation.
            App.ComponentManager.ComponentsFinishedLoading += new ComponentConfiguratorManager.ComponentsFinishedLoadingHandler(ComponentManager_ComponentsFinishedLoading);
        }

        /// <summary>
        /// Builds sorted Gases and Liquids lists from the manager's XML, then selects the first
        /// entry of each and switches to liquid mode. It requires at least one gas and one liquid
        /// entry, because Gases[0] and Liquids[0] are read unconditionally.
        /// </summary>
        void ComponentManager_ComponentsFinishedLoading()
        {
            // Without the data folder LoadConfigurators has shown its error and read no gases
            // list; the pane then stays empty.
            if (App.ComponentManager.XGases == null)
                return;
            // Descendants() walks every nested element, so an element is picked at any depth
            // whenever it has a child Type element whose text is exactly "Gas". The comparison is
            // case sensitive.
            var gases = from el in App.ComponentManager.XGases.Descendants()
                        where (string)el.Element("Type") == "Gas" select el;
            var mediaList = new System.Collections.Generic.List<FlowMedia>();
            FlowMedia media;
            foreach (var el in gases)
            {
                // Each picked element must have Media, JTC and SG children. With LINQ to XML, a
                // missing child makes Element return null, and reading .Value then throws.
                media = new FlowMedia(){ Name = el.Element("Media").Value, JouleThomsonCoefficient = UtilityFunctions.ConvertToDouble(el.Element("JTC").Value), SpecificGravity = UtilityFunctions.ConvertToDouble(el.Element("SG").Value) };
                mediaList.Add(media);
            }
            // Sorting uses FlowMedia's own comparison. Items are copied into the
            // ObservableCollection afterwards, so the bound ComboBox sees them in sorted order.
            mediaList.Sort();
            foreach(FlowMedia item in mediaList)
                Gases.Add(item);
            #region liquids
            // Liquids are read from the same XGases document and filtered on Type "Liquid". The
            // gases query variable is reused for this second query.
            gases = from el in App.ComponentManager.XGases.Descendants()
                    where (string)el.Element("Type") == "Liquid"
                    select el;
            mediaList = new System.Collections.Generic.List<FlowMedia>();
            foreach (var el in gases)
            {
                media = new FlowMedia() { Name = el.Element("Media").Value, JouleThomsonCoefficient = UtilityFunctions.ConvertToDouble(el.Element("JTC").Value), SpecificGravity = UtilityFunctions.ConvertToDouble(el.Element("SG").Value) };
                mediaList.Add(media);
            }
            mediaList.Sort();
            foreach (FlowMedia item in mediaList)
                Liquids.Add(item);
            // Setting Gas and Liquid runs their callbacks, which look the names up in the lists
            // just filled and copy SpecificGravity and, for gas, the Joule-Thomson coefficient. A
            // callback runs only if the name differs from the current value.
            Gas = Gases[0].Name;
            Liquid = Liquids[0].Name;
            // Set last because FlowTypePropertyChanged swaps the flow units and re-applies the
            // liquid's specific gravity, which needs Liquids to be populated. This is the first
            // point at which Calculate runs a real solve.
            FlowType = Properties.Resources.Liquid;

            #endregion
        }

        #region dependency properties
        /// <summary>
        /// Chooses which of flow rate, inlet pressure or outlet pressure Calculate solves for. The
        /// ComboBox is hidden in gas mode, but Calculate still reads SolveFor there, so gas solves
        /// for whatever was last chosen.
        /// </summary>
        public string SolveFor
        {
            get { return (string)GetValue(SolveForProperty); }
            set { SetValue(SolveForProperty, value); }
        }
        public static readonly DependencyProperty SolveForProperty =
            DependencyProperty.Register("SolveFor", typeof(string), typeof(EngAnalysisPane)
            , new PropertyMetadata(Properties.Resources.VolumetricFlowRate, new PropertyChangedCallback(SolveForPropertyChanged)));
        /// <summary>
        /// Same pattern as most input callbacks: refresh the UI flags and then recalculate. Because
        /// WPF raises the callback only when the value really changes, each edit causes one
        /// recalculation per changed property.
        /// </summary>
        private static void SolveForPropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {
            EngAnalysisPane ctrl = (EngAnalysisPane)obj;
            ctrl.UpdateUI();
            ctrl.Calculate();
        }

        /// <summary>
        /// Flow coefficient of the component. It divides in the pressure formulas, so a zero Cv
        /// yields an infinite or NaN result under double arithmetic rather than an exception.
        /// </summary>
        public double TotalCv
        {
            get { return (double)GetValue(TotalCvProperty); }
            set { SetValue(TotalCvProperty, value); }
        }
        public static readonly DependencyProperty TotalCvProperty =
            DependencyProperty.Register("TotalCv", typeof(double), typeof(EngAnalysisPane)
            , new PropertyMetadata(0.0, new PropertyChangedCallback(TotalCvPropertyChanged)));
        private static void TotalCvPropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {
            EngAnalysisPane ctrl = (EngAnalysisPane)obj;
            ctrl.UpdateUI();
            ctrl.Calculate();
        }

        /// <summary>
        /// Total volume, always held in cubic inches. ConvertedTotalVolume shows it in the selected
        /// units, and Calculate converts it to cubic feet for the time delay.
        /// </summary>
        public double TotalVolume
        {
            get { return (double)GetValue(TotalVolumeProperty); }
            set { SetValue(TotalVolumeProperty, value); }
        }
        public static readonly DependencyProperty TotalVolumeProperty =
            DependencyProperty.Register("TotalVolume", typeof(double), typeof(EngAnalysisPane)
            , new PropertyMetadata(0.0, new PropertyChangedCallback(TotalVolumePropertyChanged)));
        private static void TotalVolumePropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {
            EngAnalysisPane ctrl = (EngAnalysisPane)obj;
            // Re-running the coercion refreshes the displayed volume before the recalculation,
            // since ConvertedTotalVolume is computed only inside its coerce callback.
            ctrl.CoerceValue(ConvertedTotalVolumeProperty);
            ctrl.UpdateUI();
            ctrl.Calculate();
        }

        /// <summary>
        /// Display-only volume bound OneWay in the XAML. Any value written to it is replaced by its
        /// coerce callback.
        /// </summary>
        public double ConvertedTotalVolume
        {
            get { return (double)GetValue(ConvertedTotalVolumeProperty); }
            set { SetValue(ConvertedTotalVolumeProperty, value); }
        }
        public static readonly DependencyProperty ConvertedTotalVolumeProperty =
            DependencyProperty.Register("ConvertedTotalVolume", typeof(double), typeof(EngAnalysisPane)
            , new PropertyMetadata(0.0, new PropertyChangedCallback(ConvertedTotalVolumePropertyChanged), new CoerceValueCallback(ConvertedTotalVolumePropertyCoerce)));
        private static void ConvertedTotalVolumePropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {
        }
        /// <summary>
        /// Ignores the incoming value and always returns TotalVolume converted from cubic inches
        /// into TotalVolumeUnits. For example, 61.0237 in³ shown in liters is 61.0237 × 0.016387064
        /// ≈ 1.0.
        /// </summary>
        private static object ConvertedTotalVolumePropertyCoerce(DependencyObject sender, object value)
        {
            EngAnalysisPane ctrl = (EngAnalysisPane)sender;
            return EngAnalysisPane.ConvertUnits(Properties.Resources.VolumeUnitCubicInches, ctrl.TotalVolumeUnits, ctrl.TotalVolume);
        }

        /// <summary>
        /// Output only, written by Calculate. Its change callback does nothing, so writing it
        /// cannot re-enter Calculate.
        /// </summary>
        public double TimeDelay
        {
            get { return (double)GetValue(TimeDelayProperty); }
            set { SetValue(TimeDelayProperty, value); }
        }
        public static readonly DependencyProperty TimeDelayProperty =
            DependencyProperty.Register("TimeDelay", typeof(double), typeof(EngAnalysisPane)
            , new PropertyMetadata(0.0, new PropertyChangedCallback(TimeDelayPropertyChanged)));
        private static void TimeDelayPropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {
        }

        /// <summary>
        /// Input when another quantity is solved, output when SolveFor is VolumetricFlowRate. Its
        /// value is in VolumetricFlowRateUnits, and switching units does not convert the number.
        /// </summary>
        public double VolumetricFlowRate
        {
            get { return (double)GetValue(VolumetricFlowRateProperty); }
            set { SetValue(VolumetricFlowRateProperty, value); }
        }
        public static readonly DependencyProperty VolumetricFlowRateProperty =
            DependencyProperty.Register("VolumetricFlowRate", typeof(double), typeof(EngAnalysisPane)
            , new PropertyMetadata(0.0, new PropertyChangedCallback(VolumetricFlowRatePropertyChanged)));
        private static void VolumetricFlowRatePropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {
            EngAnalysisPane ctrl = (EngAnalysisPane)obj;
            ctrl.UpdateUI();
            ctrl.Calculate();
        }

        /// <summary>
        /// Entered in InletPressureUnits, which are gauge units (PSIG, BARG, MPaG). Calculate adds
        /// the 14.7 psi offset through ConvertUnits to work in PSIA.
        /// </summary>
        public double InletPressure
        {
            get { return (double)GetValue(InletPressureProperty); }
            set { SetValue(InletPressureProperty, value); }
        }
        public static readonly DependencyProperty InletPressureProperty =
            DependencyProperty.Register("InletPressure", typeof(double), typeof(EngAnalysisPane)
            , new PropertyMetadata(0.0, new PropertyChangedCallback(InletPressurePropertyChanged)));
        private static void InletPressurePropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {
            EngAnalysisPane ctrl = (EngAnalysisPane)obj;
            ctrl.UpdateUI();
            ctrl.Calculate();
        }

        public double OutletPressure
        {
            get { return (double)GetValue(OutletPressureProperty); }
            set { SetValue(OutletPressureProperty, value); }
        }
        public static readonly DependencyProperty OutletPressureProperty =
            DependencyProperty.Register("OutletPressure", typeof(double), typeof(EngAnalysisPane)
            , new PropertyMetadata(0.0, new PropertyChangedCallback(OutletPressurePropertyChanged)));
        private static void OutletPressurePropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {
            EngAnalysisPane ctrl = (EngAnalysisPane)obj;
            ctrl.UpdateUI();
            ctrl.Calculate();
        }

        /// <summary>
        /// Shared by both flow types and overwritten by the Liquid, Gas and FlowType callbacks from
        /// the selected media. It divides in every flow formula, so zero gives infinite results.
        /// </summary>
        public double SpecificGravity
        {
            get { return (double)GetValue(SpecificGravityProperty); }
            set { SetValue(SpecificGravityProperty, value); }
        }
        public static readonly DependencyProperty SpecificGravityProperty =
            DependencyProperty.Register("SpecificGravity", typeof(double), typeof(EngAnalysisPane)
            , new PropertyMetadata(0.0, new PropertyChangedCallback(SpecificGravityPropertyChanged)));
        private static void SpecificGravityPropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {
            EngAnalysisPane ctrl = (EngAnalysisPane)obj;
            ctrl.UpdateUI();
            ctrl.Calculate();
        }

        public string FlowRatePressureResult
        {
            get { return (string)GetValue(FlowRatePressureResultProperty); }
            set { SetValue(FlowRatePressureResultProperty, value); }
        }
        public static readonly DependencyProperty FlowRatePressureResultProperty =
            DependencyProperty.Register("FlowRatePressureResult", typeof(string), typeof(EngAnalysisPane)
            , new PropertyMetadata("", new PropertyChangedCallback(FlowRatePressureResultPropertyChanged)));
        private static void FlowRatePressureResultPropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {
        }

        /// <summary>
        /// Default PSIG matches the first PressureUnits entry. The same applies to
        /// OutletPressureUnits.
        /// </summary>
        public string InletPressureUnits
        {
            get { return (string)GetValue(InletPressureUnitsProperty); }
            set { SetValue(InletPressureUnitsProperty, value); }
        }
        public static readonly DependencyProperty InletPressureUnitsProperty =
            DependencyProperty.Register("InletPressureUnits", typeof(string), typeof(EngAnalysisPane)
            , new PropertyMetadata(Properties.Resources.PressureUnitPSIG, new PropertyChangedCallback(InletPressureUnitsPropertyChanged)));
        private static void InletPressureUnitsPropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {
            EngAnalysisPane ctrl = (EngAnalysisPane)obj;
            ctrl.UpdateUI();
            ctrl.Calculate();
        }

        public string OutletPressureUnits
        {
            get { return (string)GetValue(OutletPressureUnitsProperty); }
            set { SetValue(OutletPressureUnitsProperty, value); }
        }
        public static readonly DependencyProperty OutletPressureUnitsProperty =
            DependencyProperty.Register("OutletPressureUnits", typeof(string), typeof(EngAnalysisPane)
            , new PropertyMetadata(Properties.Resources.PressureUnitPSIG, new PropertyChangedCallback(OutletPressureUnitsPropertyChanged)));
        private static void OutletPressureUnitsPropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {
            EngAnalysisPane ctrl = (EngAnalysisPane)obj;
            ctrl.UpdateUI();
            ctrl.Calculate();
        }
        
        /// <summary>
        /// Default is the liquid cubic-feet-per-hour unit. FlowTypePropertyChanged replaces it with
        /// the first unit of the new flow type.
        /// </summary>
        public string VolumetricFlowRateUnits
        {
            get { return (string)GetValue(VolumetricFlowRateUnitsProperty); }
            set { SetValue(VolumetricFlowRateUnitsProperty, value); }
        }
        public static readonly DependencyProperty VolumetricFlowRateUnitsProperty =
            DependencyProperty.Register("VolumetricFlowRateUnits", typeof(string), typeof(EngAnalysisPane)
            , new PropertyMetadata(Properties.Resources.FlowUnitCubicFeetPerHour, new PropertyChangedCallback(VolumetricFlowRateUnitsPropertyChanged)));
        private static void VolumetricFlowRateUnitsPropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {
            EngAnalysisPane ctrl = (EngAnalysisPane)obj;
            ctrl.UpdateUI();
            // Calculate is skipped when the unit becomes null, which happens while the bound
            // ComboBox has no selection, for example between FlowUnits being cleared and refilled.
            // ConvertUnits would match no unit then and pass values through unchanged.
            if(e.NewValue != null)
                ctrl.Calculate();
        }

        /// <summary>
        /// Inlet temperature, in InletTemperatureUnits. It is converted to Rankine for the gas
        /// formulas and to Celsius for the Joule-Thomson estimate. It is hidden in liquid mode but
        /// still used there for the outlet temperature.
        /// </summary>
        public double InletTemperature
        {
            get { return (double)GetValue(InletTemperatureProperty); }
            set { SetValue(InletTemperatureProperty, value); }
        }
        public static readonly DependencyProperty InletTemperatureProperty =
            DependencyProperty.Register("InletTemperature", typeof(double), typeof(EngAnalysisPane)
            , new PropertyMetadata(0.0, new PropertyChangedCallback(InletTemperaturePropertyChanged)));
        private static void InletTemperaturePropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {
            EngAnalysisPane ctrl = (EngAnalysisPane)obj;
            ctrl.UpdateUI();
            ctrl.Calculate();
        }

        public string InletTemperatureUnits
        {
            get { return (string)GetValue(InletTemperatureUnitsProperty); }
            set { SetValue(InletTemperatureUnitsProperty, value); }
        }
        public static readonly DependencyProperty InletTemperatureUnitsProperty =
            DependencyProperty.Register("InletTemperatureUnits", typeof(string), typeof(EngAnalysisPane)
            , new PropertyMetadata(Properties.Resources.TemperatureUnitC, new PropertyChangedCallback(InletTemperatureUnitsPropertyChanged)));
        private static void InletTemperatureUnitsPropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {
            EngAnalysisPane ctrl = (EngAnalysisPane)obj;
            ctrl.UpdateUI();
            ctrl.Calculate();
        }

        /// <summary>
        /// Output only, set at the end of Calculate. It has an empty callback, so setting it does
        /// not trigger another calculation.
        /// </summary>
        public double OutletTemperature
        {
            get { return (double)GetValue(OutletTemperatureProperty); }
            set { SetValue(OutletTemperatureProperty, value); }
        }
        public static readonly DependencyProperty OutletTemperatureProperty =
            DependencyProperty.Register("OutletTemperature", typeof(double), typeof(EngAnalysisPane)
            , new PropertyMetadata(0.0, new PropertyChangedCallback(OutletTemperaturePropertyChanged)));
        private static void OutletTemperaturePropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {
        }

        public string OutletTemperatureUnits
        {
            get { return (string)GetValue(OutletTemperatureUnitsProperty); }
            set { SetValue(OutletTemperatureUnitsProperty, value); }
        }
        public static readonly DependencyProperty OutletTemperatureUnitsProperty =
            DependencyProperty.Register("OutletTemperatureUnits", typeof(string), typeof(EngAnalysisPane)
            , new PropertyMetadata(Properties.Resources.TemperatureUnitC, new PropertyChangedCallback(OutletTemperatureUnitsPropertyChanged)));
        private static void OutletTemperatureUnitsPropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {
            EngAnalysisPane ctrl = (EngAnalysisPane)obj;
            ctrl.UpdateUI();
            ctrl.Calculate();
        }

        /// <summary>
        /// Changing the display unit affects only ConvertedTotalVolume. TotalVolume stays in cubic
        /// inches, and the time delay uses cubic feet either way.
        /// </summary>
        public string TotalVolumeUnits
        {
            get { return (string)GetValue(TotalVolumeUnitsProperty); }
            set { SetValue(TotalVolumeUnitsProperty, value); }
        }
        public static readonly DependencyProperty TotalVolumeUnitsProperty =
            DependencyProperty.Register("TotalVolumeUnits", typeof(string), typeof(EngAnalysisPane)
            , new PropertyMetadata(Properties.Resources.VolumeUnitCubicInches, new PropertyChangedCallback(TotalVolumeUnitsPropertyChanged)));
        private static void TotalVolumeUnitsPropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {
            EngAnalysisPane ctrl = (EngAnalysisPane)obj;
            // Coercion is done first so the displayed volume is current before UpdateUI and
            // Calculate run.
            ctrl.CoerceValue(ConvertedTotalVolumeProperty);
            ctrl.UpdateUI();
            ctrl.Calculate();
        }

        /// <summary>
        /// Liquid or Gas mode. No default is registered, so it starts null until
        /// ComponentsFinishedLoading sets it.
        /// </summary>
        public string FlowType
        {
            get { return (string)GetValue(FlowTypeProperty); }
            set { SetValue(FlowTypeProperty, value); }
        }
        public static readonly DependencyProperty FlowTypeProperty =
            DependencyProperty.Register("FlowType", typeof(string), typeof(EngAnalysisPane)
            , new PropertyMetadata(new PropertyChangedCallback(FlowTypePropertyChanged)));
        private static void FlowTypePropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {
            EngAnalysisPane ctrl = (EngAnalysisPane)obj;
            // The new value must be non-null because ToString is called on it. Any value other
            // than the Gas string is treated as liquid here.
            if (e.NewValue.ToString() == Properties.Resources.Gas)
            {
                // FlowUnits is cleared and refilled in place rather than replaced, so the ComboBox
                // bound to it keeps the same collection instance.
                ctrl.FlowUnits.Clear();
                foreach (string unit in ctrl.GasFlowUnits)
                    ctrl.FlowUnits.Add(unit);
                if (ctrl.FlowUnits.Count > 0)
                    ctrl.VolumetricFlowRateUnits = ctrl.FlowUnits[0];
                // Gas has not changed, so its callback would not fire on its own. Calling it
                // directly re-applies the gas's specific gravity and Joule-Thomson coefficient
                // over whatever the liquid left in those shared properties.
                EngAnalysisPane.GasPropertyChanged(ctrl, new DependencyPropertyChangedEventArgs(GasProperty, null, ctrl.Gas));
            }
            else
            {
                ctrl.FlowUnits.Clear();
                foreach (string unit in ctrl.LiquidFlowUnits)
                    ctrl.FlowUnits.Add(unit);
                if (ctrl.FlowUnits.Count > 0)
                    ctrl.VolumetricFlowRateUnits = ctrl.FlowUnits[0];
                // Re-applies the liquid's specific gravity for the same reason.
                // JouleThomsonCoefficient keeps its last value, because the liquid callback sets
                // only SpecificGravity.
                EngAnalysisPane.LiquidPropertyChanged(ctrl, new DependencyPropertyChangedEventArgs(LiquidProperty, null, ctrl.Liquid));
            }
            ctrl.UpdateUI();
            ctrl.Calculate();
        }

        /// <summary>
        /// Used as the temperature drop per bar of pressure drop in Calculate. It is set from the
        /// gas data when a gas is chosen and can also be typed in.
        /// </summary>
        public double JouleThomsonCoefficient
        {
            get { return (double)GetValue(JouleThomsonCoefficientProperty); }
            set { SetValue(JouleThomsonCoefficientProperty, value); }
        }
        public static readonly DependencyProperty JouleThomsonCoefficientProperty =
            DependencyProperty.Register("JouleThomsonCoefficient", typeof(double), typeof(EngAnalysisPane)
            , new PropertyMetadata(0.0, new PropertyChangedCallback(JouleThomsonCoefficientPropertyChanged)));
        private static void JouleThomsonCoefficientPropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {
            EngAnalysisPane ctrl = (EngAnalysisPane)obj;
            ctrl.UpdateUI();
            ctrl.Calculate();
        }

        /// <summary>
        /// Holds the liquid's Name, because the ComboBox uses Name as SelectedValuePath. The
        /// default value alone does not run the callback.
        /// </summary>
        public string Liquid
        {
            get { return (string)GetValue(LiquidProperty); }
            set { SetValue(LiquidProperty, value); }
        }
        public static readonly DependencyProperty LiquidProperty =
            DependencyProperty.Register("Liquid", typeof(string), typeof(EngAnalysisPane)
            , new PropertyMetadata(Properties.Resources.LiquidWater, new PropertyChangedCallback(LiquidPropertyChanged)));
        private static void LiquidPropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {
            EngAnalysisPane ctrl = (EngAnalysisPane)obj;
            if (e.NewValue != null)
            {
                // First() throws if no liquid with this name is in Liquids, so any name set here
                // must come from the loaded list.
                ctrl.SpecificGravity = ctrl.Liquids.Where(l => l.Name == e.NewValue.ToString()).First().SpecificGravity;
            }
            ctrl.UpdateUI();
            ctrl.Calculate();
        }

        /// <summary>
        /// Holds the gas's Name, set through the ComboBox's SelectedValuePath.
        /// </summary>
        public string Gas
        {
            get { return (string)GetValue(GasProperty); }
            set { SetValue(GasProperty, value); }
        }
        public static readonly DependencyProperty GasProperty =
            DependencyProperty.Register("Gas", typeof(string), typeof(EngAnalysisPane)
            , new PropertyMetadata(Properties.Resources.GasAir, new PropertyChangedCallback(GasPropertyChanged)));
        private static void GasPropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {
            EngAnalysisPane ctrl = (EngAnalysisPane)obj;
            if (e.NewValue != null)
            {
                // Two separate lookups by name. Each assignment runs its own callback and
                // recalculation, so one gas change recalculates several times.
                ctrl.SpecificGravity = ctrl.Gases.Where(l => l.Name == e.NewValue.ToString()).First().SpecificGravity;
                ctrl.JouleThomsonCoefficient = ctrl.Gases.Where(l => l.Name == e.NewValue.ToString()).First().JouleThomsonCoefficient;
            }
            ctrl.UpdateUI();
            ctrl.Calculate();
        }

        /// <summary>
        /// Flags written only by UpdateUI and bound to Visibility through BoolToVis or to the
        /// TextBoxes' IsReadOnly. Their callbacks are empty.
        /// </summary>
        public bool SolveForIsVisible
        {
            get { return (bool)GetValue(SolveForIsVisibleProperty); }
            set { SetValue(SolveForIsVisibleProperty, value); }
        }
        public static readonly DependencyProperty SolveForIsVisibleProperty =
            DependencyProperty.Register("SolveForIsVisible", typeof(bool), typeof(EngAnalysisPane)
            , new PropertyMetadata(true, new PropertyChangedCallback(SolveForIsVisiblePropertyChanged)));
        private static void SolveForIsVisiblePropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {
        }

        /// <summary>
        /// True makes the flow-rate box read-only because Calculate overwrites it. At most one of
        /// the three IsResult flags is true at a time.
        /// </summary>
        public bool VolumetricFlowRateIsResult
        {
            get { return (bool)GetValue(VolumetricFlowRateIsResultProperty); }
            set { SetValue(VolumetricFlowRateIsResultProperty, value); }
        }
        public static readonly DependencyProperty VolumetricFlowRateIsResultProperty =
            DependencyProperty.Register("VolumetricFlowRateIsResult", typeof(bool), typeof(EngAnalysisPane)
            , new PropertyMetadata(true, new PropertyChangedCallback(VolumetricFlowRateIsResultPropertyChanged)));
        private static void VolumetricFlowRateIsResultPropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {
        }

        public bool InletPressureIsResult
        {
            get { return (bool)GetValue(InletPressureIsResultProperty); }
            set { SetValue(InletPressureIsResultProperty, value); }
        }
        public static readonly DependencyProperty InletPressureIsResultProperty =
            DependencyProperty.Register("InletPressureIsResult", typeof(bool), typeof(EngAnalysisPane)
            , new PropertyMetadata(false, new PropertyChangedCallback(InletPressureIsResultPropertyChanged)));
        private static void InletPressureIsResultPropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {
        }

        public bool OutletPressureIsResult
        {
            get { return (bool)GetValue(OutletPressureIsResultProperty); }
            set { SetValue(OutletPressureIsResultProperty, value); }
        }
        public static readonly DependencyProperty OutletPressureIsResultProperty =
            DependencyProperty.Register("OutletPressureIsResult", typeof(bool), typeof(EngAnalysisPane)
            , new PropertyMetadata(false, new PropertyChangedCallback(OutletPressureIsResultPropertyChanged)));
        private static void OutletPressureIsResultPropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {
        }

        /// <summary>
        /// Hidden for liquids, but InletTemperature is still read by the Joule-Thomson step.
        /// </summary>
        public bool InletTemperatureIsVisible
        {
            get { return (bool)GetValue(InletTemperatureIsVisibleProperty); }
            set { SetValue(InletTemperatureIsVisibleProperty, value); }
        }
        public static readonly DependencyProperty InletTemperatureIsVisibleProperty =
            DependencyProperty.Register("InletTemperatureIsVisible", typeof(bool), typeof(EngAnalysisPane)
            , new PropertyMetadata(true, new PropertyChangedCallback(InletTemperatureIsVisiblePropertyChanged)));
        private static void InletTemperatureIsVisiblePropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {
        }

        public bool LiquidIsVisible
        {
            get { return (bool)GetValue(LiquidIsVisibleProperty); }
            set { SetValue(LiquidIsVisibleProperty, value); }
        }
        public static readonly DependencyProperty LiquidIsVisibleProperty =
            DependencyProperty.Register("LiquidIsVisible", typeof(bool), typeof(EngAnalysisPane)
            , new PropertyMetadata(true, new PropertyChangedCallback(LiquidIsVisiblePropertyChanged)));
        private static void LiquidIsVisiblePropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {
        }

        public bool GasIsVisible
        {
            get { return (bool)GetValue(GasIsVisibleProperty); }
            set { SetValue(GasIsVisibleProperty, value); }
        }
        public static readonly DependencyProperty GasIsVisibleProperty =
            DependencyProperty.Register("GasIsVisible", typeof(bool), typeof(EngAnalysisPane)
            , new PropertyMetadata(true, new PropertyChangedCallback(GasIsVisiblePropertyChanged)));
        private static void GasIsVisiblePropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {
        }
        
        /// <summary>
        /// Set by Calculate when the iteration limit is hit or a given gas flow exceeds the choked
        /// maximum. It is prefixed with an asterisk and cleared at the start of every calculation.
        /// </summary>
        public string ErrorMsg
        {
            get { return (string)GetValue(ErrorMsgProperty); }
            set { SetValue(ErrorMsgProperty, value); }
        }
        public static readonly DependencyProperty ErrorMsgProperty =
            DependencyProperty.Register("ErrorMsg", typeof(string), typeof(EngAnalysisPane)
            , new PropertyMetadata(new PropertyChangedCallback(ErrorMsgPropertyChanged)));
        private static void ErrorMsgPropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {
        }
        #endregion

        #region binding collections
        /// <summary>
        /// Read-only collection properties created once per control. Bindings see later changes
        /// through ObservableCollection's change notifications.
        /// </summary>
        ObservableCollection<string> m_flowTypes = new ObservableCollection<string>();
        public ObservableCollection<string> FlowTypes { get { return m_flowTypes; } }

        ObservableCollection<string> m_solveFors = new ObservableCollection<string>();
        public ObservableCollection<string> SolveFors { get { return m_solveFors; } }

        ObservableCollection<string> m_pressureUnits = new ObservableCollection<string>();
        public ObservableCollection<string> PressureUnits { get { return m_pressureUnits; } }

        /// <summary>
        /// The list the flow-unit ComboBox binds to. It holds a copy of either GasFlowUnits or
        /// LiquidFlowUnits, depending on FlowType.
        /// </summary>
        ObservableCollection<string> m_flowUnits = new ObservableCollection<string>();
        public ObservableCollection<string> FlowUnits { get { return m_flowUnits; } }

        ObservableCollection<string> m_gasFlowUnits = new ObservableCollection<string>();
        public ObservableCollection<string> GasFlowUnits { get { return m_gasFlowUnits; } }

        ObservableCollection<string> m_liquidFlowUnits = new ObservableCollection<string>();
        public ObservableCollection<string> LiquidFlowUnits { get { return m_liquidFlowUnits; } }

        ObservableCollection<string> m_volumeUnits = new ObservableCollection<string>();
        public ObservableCollection<string> VolumeUnits { get { return m_volumeUnits; } }

        ObservableCollection<string> m_temperatureUnits = new ObservableCollection<string>();
        public ObservableCollection<string> TemperatureUnits { get { return m_temperatureUnits; } }

        /// <summary>
        /// Filled once by ComponentManager_ComponentsFinishedLoading. The Liquid and Gas callbacks
        /// search them by name.
        /// </summary>
        ObservableCollection<FlowMedia> m_liquids = new ObservableCollection<FlowMedia>();
        public ObservableCollection<FlowMedia> Liquids { get { return m_liquids; } }

        ObservableCollection<FlowMedia> m_gases = new ObservableCollection<FlowMedia>();
        public ObservableCollection<FlowMedia> Gases { get { return m_gases; } }
        #endregion

        #region private methods
        /// <summary>
        /// Maps FlowType and SolveFor onto the visibility and read-only flags. It computes nothing.
        /// </summary>
        private void UpdateUI()
        {
            if (FlowType == Properties.Resources.Liquid)
            {
                SolveForIsVisible = true;
                // The solved quantity's TextBox becomes read-only, and the other two stay editable
                // as inputs.
                VolumetricFlowRateIsResult = SolveFor == Properties.Resources.VolumetricFlowRate;
                InletPressureIsResult = SolveFor == Properties.Resources.InletPressure;
                OutletPressureIsResult = SolveFor == Properties.Resources.OutletPressure;
                InletTemperatureIsVisible = false;
                LiquidIsVisible = true;
                GasIsVisible = false;
            }
            else
            {
                // In gas mode the SolveFor choice is hidden but the IsResult flags still follow
                // it, so the last liquid-mode choice decides which box is read-only.
                SolveForIsVisible = false;
                VolumetricFlowRateIsResult = SolveFor == Properties.Resources.VolumetricFlowRate;
                InletPressureIsResult = SolveFor == Properties.Resources.InletPressure;
                OutletPressureIsResult = SolveFor == Properties.Resources.OutletPressure;
                InletTemperatureIsVisible = true;
                LiquidIsVisible = false;
                GasIsVisible = true;
            }
        }

        /// <summary>
        /// Solves the selected quantity, then always estimates the outlet temperature and time
        /// delay unless an early return stops it. Each result is written to a dependency property,
        /// which may re-enter this method through that property's callback.
        /// </summary>
        private void Calculate()
        {
            // Cleared first so a message from an earlier run does not remain once the inputs
            // become valid.
            ErrorMsg = null;
            if (FlowType == Properties.Resources.Liquid)
            {
                // Liquid formulas work in GPM and PSIA. Inputs are converted up front, including
                // the one being solved for, which is simply unused.
                double volumetricFlowRateGPM = ConvertUnits(VolumetricFlowRateUnits, Properties.Resources.FlowUnitGPM, VolumetricFlowRate);
                double inletPressurePSIA = ConvertUnits(InletPressureUnits, Properties.Resources.PressureUnitPSIA, InletPressure);
                double outletPressurePSIA = ConvertUnits(OutletPressureUnits, Properties.Resources.PressureUnitPSIA, OutletPressure);
                double result = 0;
                //actual to be solved for
                if (SolveFor == Properties.Resources.VolumetricFlowRate)
                {
                    // Q = Cv·√(ΔP/SG). For example, Cv 1, 100 psig in (114.7 psia) and 0 psig out
                    // (14.7 psia), SG 1 gives √100 = 10 GPM, shown as 80.21 in cubic feet per
                    // hour. Abs keeps the flow positive if the pressures are entered the other way
                    // round.
                    result = TotalCv * Math.Sqrt(Math.Abs(inletPressurePSIA - outletPressurePSIA) / SpecificGravity);
                    result = ConvertUnits(Properties.Resources.FlowUnitGPM, VolumetricFlowRateUnits, result);
                    // This assignment re-enters Calculate through the property's callback. The
                    // second pass gives the same number, because the result does not depend on the
                    // flow rate, so the property does not change again and the recursion ends.
                    VolumetricFlowRate = result;
                }
                else if (SolveFor == Properties.Resources.InletPressure)
                {
                    // The flow formula solved for inlet pressure: P_in = Q²·SG/Cv² + P_out. For
                    // example, 10 GPM, SG 1, Cv 1 and 14.7 psia out gives 114.7 psia, shown as 100
                    // psig.
                    result = Math.Pow(volumetricFlowRateGPM, 2) * SpecificGravity / Math.Pow(TotalCv, 2) + outletPressurePSIA;
                    result = ConvertUnits(Properties.Resources.PressureUnitPSIA, InletPressureUnits, result);
                    InletPressure = result;
                }
                else if (SolveFor == Properties.Resources.OutletPressure)
                {
                    // The same relation solved for outlet pressure. A flow too large for the inlet
                    // pressure gives a result below zero absolute without any error message.
                    result = inletPressurePSIA - Math.Pow(volumetricFlowRateGPM, 2) * SpecificGravity / Math.Pow(TotalCv, 2);
                    result = ConvertUnits(Properties.Resources.PressureUnitPSIA, OutletPressureUnits, result);
                    OutletPressure = result;
                }
            }
            else if (FlowType == Properties.Resources.Gas)
            {
                // Gas formulas work in SCFM, PSIA and degrees Rankine. SolveFor is used here even
                // though its ComboBox is hidden in gas mode.
                if (SolveFor == Properties.Resources.VolumetricFlowRate)
                {
                    // Result units: scfm
                    double inletPressurePSIA = ConvertUnits(InletPressureUnits, Properties.Resources.PressureUnitPSIA, InletPressure);
                    double outletPressurePSIA = ConvertUnits(OutletPressureUnits, Properties.Resources.PressureUnitPSIA, OutletPressure);
                    // Rankine is needed because the inlet temperature sits under a square root
                    // with pressure and specific gravity in the flow formulas. For example, 20 °C
                    // becomes 527.67 °R.
                    double inletTemperatureR = ConvertUnits(InletTemperatureUnits, Properties.Resources.TemperatureUnitR, InletTemperature);
                    double result = 0;

                    //actual to be solved for

                    // outlet pressure greater then half the inlet
                    if (outletPressurePSIA > (inletPressurePSIA / 2))
                    {
                        // The non-choked form, chosen when the outlet exceeds half the inlet. The
                        // same expression appears in CalculatePressureFunction, and the two must
                        // stay in step for the pressure solvers to invert this flow formula.
                        double pressureDrop = Math.Abs(inletPressurePSIA - outletPressurePSIA);
                        result = 22.67 * TotalCv * inletPressurePSIA * (1 - 2 * pressureDrop / (3 * inletPressurePSIA)) * Math.Sqrt(pressureDrop / (inletPressurePSIA * SpecificGravity * inletTemperatureR));
                    }
                    else
                    {
                        // The choked form ignores outlet pressure. For example, Cv 1, 114.7 psia,
                        // SG 1 and 527.67 °R gives 10.67757 × 114.7 × √(1/527.67) ≈ 53.3 SCFM,
                        // about 3199 SCFH. It matches CalculatePressureFunctionChoked and the maxQ
                        // check.
                        result = 10.67757 * TotalCv * inletPressurePSIA * Math.Sqrt(1 / (SpecificGravity * (inletTemperatureR)));
                    }
                    // Gas results are converted from SCFM to the selected standard unit, SCFH
                    // (×60) or SLPM (×28.3168).
                    result = ConvertUnits(Properties.Resources.FlowUnitStandardCubicFeetPerMinute, VolumetricFlowRateUnits, result);
                    VolumetricFlowRate = result;
                }
                else if (SolveFor == Properties.Resources.InletPressure)
                {
                    // Result units PSIA (convert to gauge)
                    double outletPressurePSIA = ConvertUnits(OutletPressureUnits, Properties.Resources.PressureUnitPSIA, OutletPressure);

                    double inletTemperatureR = ConvertUnits(InletTemperatureUnits, Properties.Resources.TemperatureUnitR, InletTemperature);

                    double result = 0;
                    // The given flow is converted to SCFM so it can be compared with the SCFM
                    // output of the pressure functions, whose root is where the two agree.
                    double flowRateSQFT = ConvertUnits(VolumetricFlowRateUnits, Properties.Resources.FlowUnitStandardCubicFeetPerMinute, VolumetricFlowRate);
                   
                    //actual to be solved for using the secant method
                    {
                        double x0, x1, fx0, fx1, x2;
                        int i;

                        // The secant method needs two starting points. Both are set just above the
                        // outlet pressure, since a valid inlet pressure must exceed the outlet for
                        // the non-choked square root to be real.
                        x0 = outletPressurePSIA * 1.01;
                        x1 = x0 + 0.001;
                        x2 = 0;

                        i = 0;
                        do
                        {
                            // After the first pass the points slide along: the older guess is
                            // dropped and the new estimate x2 becomes the current one.
                            if (i != 0)
                            {
                                x0 = x1;
                                x1 = x2;
                            }

                            // The flow form is chosen from the current guess. If the outlet is at
                            // most half the guessed inlet, both points use the choked function,
                            // otherwise the non-choked one, so the form can change between
                            // iterations.
                            if (outletPressurePSIA <= (x1 / 2) )
                            {
                                // The choked function is linear in inlet pressure, so a secant
                                // step on it lands directly on Q / (10.67757·Cv·√(1/(SG·T))). For
                                // example, 53.3 SCFM with Cv 1, SG 1 and 527.67 °R gives about
                                // 114.7 psia.
                                fx0 = CalculatePressureFunctionChoked(x0, inletTemperatureR, flowRateSQFT);
                                fx1 = CalculatePressureFunctionChoked(x1, inletTemperatureR, flowRateSQFT);
                            }
                            else
                            {
                                fx0 = CalculatePressureFunction(x0, outletPressurePSIA, inletTemperatureR, flowRateSQFT);
                                fx1 = CalculatePressureFunction(x1, outletPressurePSIA, inletTemperatureR, flowRateSQFT);
                            }

                            // Slope
                            double fxprime = (fx0 - fx1) / (x0 - x1);

                            // Approximation
                            x2 = x1 - (fx1 / fxprime);

                            // Get out after 1000 iterations
                            i++;
                            // After 1000 iterations the loop stops and reports a timeout, and the
                            // last guess is still written to InletPressure.
                            if (i > 1000)
                            {
                                ErrorMsg = "*" + Properties.Resources.CalculationTimedOut;
                                break;
                            }
                        }
                        while (Math.Abs(x2 - x1) > 0.0001);
                        // x1, the guess the final step started from, is what gets returned.
                        // Convergence means it differs from x2 by at most 0.0001 psi.
                        result = ConvertUnits(Properties.Resources.PressureUnitPSIA, InletPressureUnits, x1);
                        InletPressure = result;
                    }
                }
                else if (SolveFor == Properties.Resources.OutletPressure)
                {
                    // Result units PSIA (convert to gauge)
                    double inletPressurePSIA = ConvertUnits(InletPressureUnits, Properties.Resources.PressureUnitPSIA, InletPressure);

                    double inletTemperatureR = ConvertUnits(InletTemperatureUnits, Properties.Resources.TemperatureUnitR, InletTemperature);

                    double result = 0;
                    double flowRateSQFT = ConvertUnits(VolumetricFlowRateUnits, Properties.Resources.FlowUnitStandardCubicFeetPerMinute, VolumetricFlowRate);

                    // Check for choked flow state
                    double maxQ = 10.67757 * TotalCv * inletPressurePSIA * Math.Sqrt(1 / (SpecificGravity * inletTemperatureR));

                    // maxQ is the choked flow at the given inlet pressure, the most this inlet can
                    // pass. A larger given flow has no outlet pressure that satisfies the formula,
                    // so the solve is refused.
                    if (flowRateSQFT > maxQ)
                    {
                        ErrorMsg = "*" + Properties.Resources.FlowRateGivenIsInvalid;
                        // Returning here also skips the temperature and time-delay steps, so
                        // OutletTemperature, TimeDelay and OutletPressure keep their previous
                        // values.
                        return;
                    }
                    
                    //actual to be solved for using the secant method
                    {
                        double x0, x1, fx0, fx1, x2;
                        int i;

                        // Starts just below the inlet pressure, so inlet minus outlet stays
                        // positive under the square root in CalculatePressureFunction.
                        x0 = inletPressurePSIA / 1.01;
                        x1 = x0 - 0.001;
                        x2 = 0;

                        i = 0;
                        do
                        {
                            if (i != 0)
                            {
                                x0 = x1;
                                x1 = x2;
                            }

                            // Only the non-choked function is used here: the maxQ check above has
                            // already excluded flows that no outlet pressure can produce.
                            fx0 = CalculatePressureFunction(inletPressurePSIA, x0, inletTemperatureR, flowRateSQFT);
                            fx1 = CalculatePressureFunction(inletPressurePSIA, x1, inletTemperatureR, flowRateSQFT);

                            // Slope
                            double fxprime = (fx0 - fx1) / (x0 - x1);

                            // Approximation
                            x2 = x1 - (fx1 / fxprime);

                            // Get out after 1000 iterations
                            i++;
                            if (i > 1000)
                            {
                                ErrorMsg = "*" + Properties.Resources.CalculationTimedOut;
                                break;
                            }
                        }
                        while (Math.Abs(x2 - x1) > 0.0001);
                        // As with the inlet solve, the pre-step guess x1 is converted back to the
                        // user's gauge unit and written to OutletPressure.
                        result = ConvertUnits(Properties.Resources.PressureUnitPSIA, OutletPressureUnits, x1);
                        OutletPressure = result;
                    }
                }
            }

            // Temperature calculation
            // Pressures are converted to BAR gauge as that is what the coefficient is based on.
            double JTCTempInC = ConvertUnits(InletTemperatureUnits, Properties.Resources.TemperatureUnitC, InletTemperature);
            // Both pressures go to BARG. Their difference in bar is the same whether the values
            // are gauge or absolute, since the offset cancels.
            double JTCTempInPressureDropUnits = ConvertUnits(InletPressureUnits, Properties.Resources.PressureUnitBARG, InletPressure);
            double JTCTempOutPressureDropUnits = ConvertUnits(OutletPressureUnits, Properties.Resources.PressureUnitBARG, OutletPressure);
            // Abs makes the estimate always a drop in temperature for a positive coefficient,
            // whichever side has the higher pressure.
            double JTCTemperatureDrop = Math.Abs(JTCTempInPressureDropUnits - JTCTempOutPressureDropUnits);
            // T_out = T_in − |ΔP|·JTC. For example, 20 °C with 100 psig in (6.895 barg) and 0 psig
            // out, and a coefficient of 0.25, gives 20 − 1.72 = 18.28 °C.
            double JTCTempOutAbs = JTCTempInC - JTCTemperatureDrop * JouleThomsonCoefficient;
            // When OutletTemperatureUnits is Celsius the Celsius result passes through unchanged.
            OutletTemperature = ConvertUnits(Properties.Resources.TemperatureUnitC, OutletTemperatureUnits, JTCTempOutAbs);

            // Time Delay calculation
            // Convert flow to standard cubic feet per minute
            double timeDelayFlowRateSCFS = ConvertUnits(VolumetricFlowRateUnits, Properties.Resources.FlowUnitStandardCubicFeetPerMinute, VolumetricFlowRate);

            // Both flow and volume are brought to cubic feet, so the ratio is minutes. Multiplying
            // by 60 gives seconds.
            double timeDelayTotalVolumeSQFT = ConvertUnits(Properties.Resources.VolumeUnitCubicInches, Properties.Resources.VolumeUnitCubicFeet, TotalVolume);
            // For example, 1728 in³ is 1.0 ft³, and at 53.3 SCFM that gives 60 × 1 / 53.3 ≈ 1.13
            // s. A zero flow gives infinity, or NaN if the volume is also zero, under double
            // arithmetic.
            TimeDelay = 60 * timeDelayTotalVolumeSQFT / timeDelayFlowRateSCFS;
        }

        //Non-choked flow formula.
        //Function = 0 when flow-rate from cv formula is equal to given flow-rate
        private double CalculatePressureFunction(double nInletPressure, double nOutletPressure, double nInletTemperature, double nVolumetricFlowRate)
        {
            // Returns the formula's flow minus the target flow, so the secant loops look for the
            // pressure where this is zero. The inlet must exceed the outlet, otherwise the square
            // root gives NaN.
            return (((22.67 * TotalCv * nInletPressure) * (1 - 2 * (nInletPressure - nOutletPressure) / (3 * nInletPressure)) *
                        (Math.Sqrt((nInletPressure - nOutletPressure) / (nInletPressure * SpecificGravity * nInletTemperature)))) - nVolumetricFlowRate);
        }

        //Choked (sonic) flow formula.
        //Function = 0 when flow-rate from cv formula is equal to given flow-rate
        private double CalculatePressureFunctionChoked(double nInletPressure, double nInletTemperature, double nVolumetricFlowRate)
        {
            // Linear in nInletPressure and independent of outlet pressure, so its zero is found
            // exactly by a single secant step.
            return ((10.67757 * TotalCv * nInletPressure * (Math.Sqrt(1 / (SpecificGravity * (nInletTemperature))))) - nVolumetricFlowRate);
        }

        #endregion

        #region unit conversion
        /// <summary>
        /// Plain temperature scale conversions. Celsius and Rankine go through Fahrenheit, so 20 °C
        /// → 68 °F → 527.67 °R.
        /// </summary>
        public static double TemperatureFToC(double value) { return (value - 32.0) / 1.8; }
        public static double TemperatureFToR(double value) { return value + 459.67; }
        public static double TemperatureRToF(double value) { return value - 459.67; }
        public static double TemperatureCToR(double value) { return TemperatureFToR(1.8 * value + 32.0); }
        public static double TemperatureCToF(double value) { return 1.8 * value + 32.0; }
        public static double TemperatureRToC(double value) { return TemperatureFToC(TemperatureRToF(value)); }
        /// <summary>
        /// A fixed 14.7 psi atmosphere separates gauge from absolute pressure. Every gauge-absolute
        /// step in ConvertUnits goes through these two functions.
        /// </summary>
        public static double PSIAtoPSIG(double value) { return value - 14.7; }
        public static double PSIGtoPSIA(double value) { return value + 14.7; }
        /// <summary>
        /// Tests fromUnits against each known unit string, then toUnits inside that group, and
        /// multiplies by a constant or applies an offset. Any pair not listed, including null
        /// units, falls through to return the value unchanged. The flow, pressure, volume and
        /// temperature groups never mix, because the unit strings differ.
        /// </summary>
        public static double ConvertUnits(string fromUnits, string toUnits, double value)
        {
            // VolumetricFlowRate
            //Cubic feet per hour (60°F) (scfh)
            //Gallons per minute (GPM)
            //Standard Liters per minute @20°C
            //Standard cubic feet per hour (scfh)
            //Standard cubic feet per minute  (scfm)
            //GPM
            //Liters per minute @20°C
            //Gallons per hour
            if (fromUnits == Properties.Resources.FlowUnitCubicFeetPerHour || fromUnits == Properties.Resources.FlowUnitStandardCubicFeetPerHour)
            {
                // Actual and standard cubic feet per hour share factors. For example, 80.21 CFH ×
                // 0.124675 ≈ 10.0 GPM, and 3199 SCFH × 0.0166667 ≈ 53.3 SCFM.
                if (toUnits == Properties.Resources.FlowUnitGPM)
                    return value * FlowCubicFeetPerHourToGPM;
                else if (toUnits == Properties.Resources.FlowUnitStandardCubicFeetPerMinute)
                    return value * FlowCubicFeetPerHourToStandardCubicFeetPerMinute;
            }
            else if (fromUnits == Properties.Resources.FlowUnitLitersPerMinute || fromUnits == Properties.Resources.FlowUnitStandardLitersPerMinute)
            {
                // Actual and standard liters per minute share factors. For example, 100 SLPM ×
                // 0.035315 ≈ 3.53 SCFM.
                if (toUnits == Properties.Resources.FlowUnitGPM)
                    return value * FlowLitersPerMinuteToGPM;
                else if (toUnits == Properties.Resources.FlowUnitStandardCubicFeetPerMinute)
                    return value * FlowLitersPerMinuteToStandardCubicFeetPerMinute;
            }
            else if (fromUnits == Properties.Resources.FlowUnitGPM)
            {
                // GPM is the liquid solve unit, so it converts back to every liquid display unit.
                // For example, 10 GPM becomes 80.21 CFH, 37.85 LPM or 600 GPH.
                if (toUnits == Properties.Resources.FlowUnitGPM)
                    return value;
                else if (toUnits == Properties.Resources.FlowUnitCubicFeetPerHour || toUnits == Properties.Resources.FlowUnitStandardCubicFeetPerHour)
                    return value * FlowGPMToCubicFeetPerHour;
                else if (toUnits == Properties.Resources.FlowUnitLitersPerMinute || toUnits == Properties.Resources.FlowUnitStandardLitersPerMinute)
                    return value * FlowGPMToLitersPerMinute;
                else if (toUnits == Properties.Resources.FlowUnitGallonsPerHour)
                    return value * FlowGPMToGallonsPerHour;
            }
            else if (fromUnits == Properties.Resources.FlowUnitStandardCubicFeetPerMinute)
            {
                // SCFM is the gas solve unit and converts back to every gas display unit, and also
                // to liquid units for the time delay. For example, 53.3 SCFM is 3199 SCFH or about
                // 1509 SLPM.
                if (toUnits == Properties.Resources.FlowUnitCubicFeetPerHour || toUnits == Properties.Resources.FlowUnitStandardCubicFeetPerHour)
                    return value * FlowStandardCubicFeetPerMinuteToCubicFeetPerHour;
                else if (toUnits == Properties.Resources.FlowUnitLitersPerMinute || toUnits == Properties.Resources.FlowUnitStandardLitersPerMinute)
                    return value * FlowStandardCubicFeetPerMinuteToLitersPerMinute;
                else if (toUnits == Properties.Resources.FlowUnitGallonsPerHour)
                  return value * FlowStandardCubicFeetPerMinuteToGallonsPerHour;
            }
            else if (fromUnits == Properties.Resources.FlowUnitGallonsPerHour)
            {
                // A gallon-per-hour value becomes GPM by dividing by 60, so 600 GPH is 10 GPM.
                if (toUnits == Properties.Resources.FlowUnitGPM)
                    return value * FlowGallonsPerHourToGPM;
                else if (toUnits == Properties.Resources.FlowUnitStandardCubicFeetPerMinute)
                    return value * FlowGallonsPerHourToStandardCubicFeetPerMinute;
            }

            // Pressure
            else if (fromUnits == Properties.Resources.PressureUnitBARG)
            {
                // Gauge bar is scaled to psi and then made absolute. For example, 1 barg is
                // 14.5038 + 14.7 = 29.20 psia.
                if (toUnits == Properties.Resources.PressureUnitPSIA)
                    return PSIGtoPSIA(value * PressureBARToPSI);
                else if (toUnits == Properties.Resources.PressureUnitBARG)
                    return value;
            }
            else if (fromUnits == Properties.Resources.PressureUnitMPaG)
            {
                // Gauge MPa to absolute psi: 1 MPaG is 145.04 + 14.7 = 159.74 psia. To BARG it is
                // a plain ×10 because both are gauge.
                if (toUnits == Properties.Resources.PressureUnitPSIA)
                    return PSIGtoPSIA(value * PressureMPaToPSI);
                else if (toUnits == Properties.Resources.PressureUnitBARG)
                    return value * PressureMPaToBAR;
            }
            else if (fromUnits == Properties.Resources.PressureUnitPSIG)
            {
                // For example, 100 psig is 114.7 psia or 6.895 barg.
                if (toUnits == Properties.Resources.PressureUnitPSIA)
                    return PSIGtoPSIA(value);
                else if (toUnits == Properties.Resources.PressureUnitBARG)
                    return value * PressurePSIToBAR;
            }
            else if (fromUnits == Properties.Resources.PressureUnitPSIA)
            {
                // PSIA is the internal result unit of every pressure solve, so it converts back to
                // each gauge display unit. For example, 114.7 psia is 100 psig, 6.895 barg or
                // 0.6895 MPaG.
                if (toUnits == Properties.Resources.PressureUnitPSIA)
                    return value;
                if (toUnits == Properties.Resources.PressureUnitBARG)
                    return PSIAtoPSIG(value) * PressurePSIToBAR;
                if (toUnits == Properties.Resources.PressureUnitMPaG)
                    return PSIAtoPSIG(value) * PressurePSIToMPa;
                if (toUnits == Properties.Resources.PressureUnitPSIG)
                    return PSIAtoPSIG(value);
            }


            // Volume
            else if (fromUnits == Properties.Resources.VolumeUnitCubicFeet)
            {
                // The cubic-feet and liters branches are separate from the cubic-inch branch that
                // TotalVolume uses. For example, 1 ft³ is 28.317 L.
                if (toUnits == Properties.Resources.VolumeUnitCubicFeet)
                    return value;
                else if (toUnits == Properties.Resources.VolumeUnitLiters)
                    return value * VolumeCubicFeetToLiters;
            }
            else if (fromUnits == Properties.Resources.VolumeUnitLiters)
            {
                if (toUnits == Properties.Resources.VolumeUnitCubicFeet)
                    return value * VolumeLitersToCubicFeet;
            }
            else if (fromUnits == Properties.Resources.VolumeUnitCubicInches)
            {
                // TotalVolume is always converted from here, both for display and for the time
                // delay. For example, 1728 in³ is 1.0 ft³, 28316.8 cc or 28.317 L.
                if (toUnits == Properties.Resources.VolumeUnitCubicFeet)
                    return value * VolumeCubicInchesToCubicFeet;
                else if (toUnits == Properties.Resources.VolumeUnitCubicInches)
                    return value;
                else if (toUnits == Properties.Resources.VolumeUnitCC)
                    return value * VolumeCubicInchesToCubicCentimeters;
                else if (toUnits == Properties.Resources.VolumeUnitLiters)
                    return value * VolumeCubicInchesToLiters;
            }

            // Temperature
            else if (fromUnits == Properties.Resources.TemperatureUnitC)
            {
                // Each temperature unit converts to the other two and to itself. Rankine is
                // reached only through Fahrenheit, using the functions above.
                if (toUnits == Properties.Resources.TemperatureUnitC)
                    return value;
                else if (toUnits == Properties.Resources.TemperatureUnitR)
                    return TemperatureCToR(value);
                else if (toUnits == Properties.Resources.TemperatureUnitF)
                    return TemperatureCToF(value);
            }
            else if (fromUnits == Properties.Resources.TemperatureUnitF)
            {
                if (toUnits == Properties.Resources.TemperatureUnitC)
                    return TemperatureFToC(value);
                else if (toUnits == Properties.Resources.TemperatureUnitR)
                    return TemperatureFToR(value);
                else if (toUnits == Properties.Resources.TemperatureUnitF)
                    return value;
            }
            else if (fromUnits == Properties.Resources.TemperatureUnitR)
            {
                if (toUnits == Properties.Resources.TemperatureUnitC)
                    return TemperatureRToC(value);
                else if (toUnits == Properties.Resources.TemperatureUnitF)
                    return TemperatureRToF(value);
                else if (toUnits == Properties.Resources.TemperatureUnitR)
                    return value;
            }

            // Reached by any unlisted pair, so a unit missing from every branch gives its input
            // back unchanged instead of an error.
            return value;       //no change
        }
        #endregion
    }
}
