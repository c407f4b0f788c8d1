/*
 * Represents one cell of a schematic grid as a WPF dependency object, with almost all of its state
 * held in dependency properties whose change callbacks set App.Shared.IsDirty. Coerce callbacks
 * enforce grid-fit and compatibility rules. Changed callbacks spread the effects: a new
 * Functionality re-coerces ComponentName, Positions and IsManifoldSpool, and a multi-cell root
 * pushes its MCRoot, selection and Functionality onto its tail cells through UpdateMC or
 * UpdateSSV. Coercions that need the grid return the value untouched until ParentGrid is set, and
 * the ParentGrid setter then re-runs the Functionality coercion. Reset, DeleteInlineManifold,
 * CloneTo and Clone clear, unlink or copy cells, and App.ComponentManager's configurator is
 * refreshed whenever the active cell changes shape.
 */
using System;
using System.Windows;
using System.Windows.Controls;
using CalsaNexInterfaces;
using CalsaNex.Properties;
using System.Windows.Media;
using System.Collections.ObjectModel;
using System.Xml.Serialization;
using System.Collections.Generic;
using System.ComponentModel;

namespace CalsaNex
{
    /// <summary>
    /// Members marked XmlIgnore (focus, hover, colours, flow links, validity, chain flags) are
    /// runtime-only and come back at their registered defaults after XML deserialization; the
    /// remaining public read-write properties, including Fields, are the ones written to XML.
    /// </summary>
    [Serializable]
    public class SchematicCell : Cell
    {
        #region DependencyProperties

        #region EngineeringAnalysis
        // --- Engineering Analysis ---

        /// <summary>
        /// Property that determines if this cell is the currently active
        /// cell being analyzed
        /// </summary>
        public static readonly DependencyProperty IsEngAnalysisActiveCellProperty =
            DependencyProperty.Register("IsEngAnalysisActiveCell", typeof(bool), typeof(SchematicCell),
            new PropertyMetadata(false, IsEngAnalysisActiveCellPropertyChanged));

        /// <summary>
        /// Property that determines if this cell is the currently active
        /// cell being analyzed
        /// </summary>
        [XmlIgnore]
        public bool IsEngAnalysisActiveCell
        {
            // Because of XmlIgnore this flag is never written to a saved project and starts false
            // on every new or loaded cell; its change callback is empty, so setting it triggers
            // nothing in this class beyond ordinary property-change notification.
            get { return (bool)GetValue(IsEngAnalysisActiveCellProperty); }
            set { SetValue(IsEngAnalysisActiveCellProperty, value); }
        }

        /// <summary>
        /// Callback function for the IsEngAnalysisActiveCell dependency property
        /// </summary>
        /// <param name="obj"></param>
        /// <param name="e"></param>
        private static void IsEngAnalysisActiveCellPropertyChanged(
            DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {
        }
        #endregion

        #region Schematic
        // --- Schematic ---

        /// <summary>
        /// Defines the Functionality property
        /// </summary>
        public static readonly DependencyProperty FunctionalityProperty =
            DependencyProperty.Register("Functionality", typeof(Schem), typeof(SchematicCell),
                new PropertyMetadata(Schem.NotSet, 
                    FunctionalityPropertyChanged, 
                    FunctionalityPropertyCoerce));

        /// <summary>
        /// Functionality of the cell
        /// </summary>
        public Schem Functionality
        {
            // Assignment first passes through FunctionalityPropertyCoerce, which can refuse the
            // new value and keep the old one; FunctionalityPropertyChanged runs only when the
            // coerced result differs from the previous value, so a refused change has no side
            // effects at all.
            get { return (Schem)GetValue(FunctionalityProperty); }
            set { SetValue(FunctionalityProperty, value); }
        }

        // Event handler for Functionality property change
        public void OnFunctionalityChanged()
        {
            // Raised from the static change callback before any dependent property is re-coerced,
            // so subscribers see the new Functionality while ComponentName, Positions and the
            // inline flags still hold their earlier values. With no subscribers the null check
            // makes this a no-op.
            if(FunctionalityChanged != null)
            {
                FunctionalityChanged(this, new EventArgs());
            }
        }

        /// <summary>
        /// Lets code holding a cell reference react to Functionality changes without registering
        /// against the dependency property; the arguments carry no data, so handlers read the new
        /// value from the sender.
        /// </summary>
        public event EventHandler FunctionalityChanged;

        private static void FunctionalityPropertyChanged(
            DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {
            // The callback is registered with SchematicCell as owner type, so the sender is always
            // a SchematicCell and the cast cannot fail.
            var cell = (SchematicCell)obj;
            cell.OnFunctionalityChanged();

            // Which component names are allowed depends on Functionality, so ComponentName is
            // re-coerced here; if the current name is no longer allowed, the coercion swaps in the
            // first compatible component and ComponentNamePropertyChanged then clears Fields and
            // loads that component's data.
            obj.CoerceValue(ComponentNameProperty);

            // For the active cell, the component configurator is refreshed from
            // App.Shared.ActiveCell and the current selection so its panel matches the new
            // functionality straight away.
            if (cell.IsActiveCell)
            {
                App.ComponentManager.SetDataCellToCompConfig(App.Shared.ActiveCell, App.Shared.ActiveGrid.SelectedCells, true);
            }

            // Positions is re-coerced because its allowed range depends on Functionality: it is
            // forced to 1 unless this cell is a MultiComponent root, where it is raised to at
            // least 2 and checked against the grid height.
            obj.CoerceValue(PositionsProperty);

            // Switching a root to NffMixer spreads the mixer over Streams + 2 cells to the right
            // (Streams + 4 with SSVARV), writing MCRoot, selection and Functionality into each;
            // UpdateSSV returns without effect on non-root cells.
            if (cell.Functionality == Schem.NffMixer)
            {
                cell.UpdateSSV();
            }

            // ValidateInlineManifold checks whether an inline start, end or through cell still
            // qualifies under its new functionality, and may warn and call DeleteInlineManifold;
            // it runs after the configurator refresh, so a prompt can appear while the panel
            // already shows the new functionality.
            cell.ValidateInlineManifold();

            // IsManifoldSpool is re-coerced last, so a cell whose new functionality is connected
            // to a manifold reads false even though its stored local value stays true, and it
            // reads true again if a later functionality passes the check.
            obj.CoerceValue(IsManifoldSpoolProperty);

            // Marking dirty last means the flag is set even when every preceding step found
            // nothing to do.
            App.Shared.IsDirty = true;
        }

        private static object FunctionalityPropertyCoerce(DependencyObject sender, object value)
        {
            var cell = (SchematicCell)sender;
         
            // Prevent coerce when in the Cell object create stage
            if (cell.ParentGrid == null)
                return value;

            // The incoming value is the requested functionality, not yet stored; returning
            // cell.Functionality below keeps the old one.
            var funcSelected = (Schem)value;

            // Grid-bound checks apply only to the root of a multi-cell group; tail cells accept
            // any functionality, which is how UpdateMC and UpdateSSV copy the root's Functionality
            // onto them without repeating these checks. A cell with no MCRoot is not a root, so a
            // plain cell skips the checks as well.
            if (cell.IsMCRoot)
            {
                // make sure the multi-cell doesn't go outside the grid bounds
                if (funcSelected == Schem.MultiComponent)
                {
                    // Treating Rows as the last valid row, a MultiComponent needs at least the row
                    // below the root: a root at row 10 of a 10-row grid gives 10 + 1 > 10 and is
                    // refused. The full stack height is checked separately by
                    // PositionsPropertyCoerce.
                    if (cell.Row + 1 > cell.ParentGrid.Rows)
                    {
                        // The warning is shown from inside coercion, so it appears before the
                        // caller's assignment returns.
                        MPCMessageBox.Show(Resources.WarningFunctionalityOutsideGrid, Resources.AppName);
                        // Returning the current value makes the assignment a no-op: WPF sees no
                        // change, the changed callback does not run and the project is not marked
                        // dirty.
                        return cell.Functionality;
                    }
                }
                else if (funcSelected == Schem.NffMixer)
                {
                    // 2 = dummies; 1 = digital start
                    int dummies = cell.SSVARV ? 2 : 0;
                    // The mixer spans Streams + 2 cells, plus 2 more with SSVARV, starting at the
                    // root's column. Example: Column 3, Streams 4 and SSVARV set gives 3 + 2 + 2 +
                    // 4 - 1 = 10, so the change is refused on a grid with fewer than 10 columns.
                    if (cell.Column + 2 + dummies + cell.Streams - 1 > cell.ParentGrid.Columns)
                    {
                        MPCMessageBox.Show(Resources.WarningFunctionalityOutsideGrid, Resources.AppName);
                        return cell.Functionality;
                    }
                }
            }

            // Requests that pass, or that were never checked because the cell is not a root, are
            // stored unchanged.
            return value;

        }

        /// <summary>
        /// Defines the ComponentName property
        /// </summary>
        public static readonly DependencyProperty ComponentNameProperty =
            DependencyProperty.Register("ComponentName", typeof(string), typeof(SchematicCell),
                new PropertyMetadata(
                    Resources.compIDEmpty,
                    ComponentNamePropertyChanged,
                    ComponentNamePropertyCoerce));

        /// <summary>
        /// Name of the component in this cell
        /// </summary>
        public string ComponentName
        {
            // Once the cell has a grid, ComponentName is coerced against Functionality and the
            // component library, so a value read back here may differ from the one just assigned.
            get { return (string)GetValue(ComponentNameProperty); }
            set { SetValue(ComponentNameProperty, value); }
        }

        private static void ComponentNamePropertyChanged(
            DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {
            // A new component wipes the cell's component-specific data before the new component's
            // values are applied, so nothing of the old component survives; while the cell has no
            // grid the callback returns at once and leaves existing data alone.
            var cell = (SchematicCell)obj;
            
            // Prevent coercion when still in the Cell object isn't fully constructed
            if (cell.ParentGrid == null)
                return;

            // Clear the fields
            cell.Fields.Clear();

            // Clear the component values
            foreach (var field in App.ComponentManager.InterfaceFields.Values)
            {
                // Only interface fields that have a dependency property and are marked
                // CompConfigToCell are reset; ClearValue drops the local value back to that
                // property's registered default and, when the value changes, fires that property's
                // own change callback.
                if (field.DP != null && field.CompConfigToCell)
                {
                    cell.ClearValue(field.DP);
                }
            }

            // Set component values from the grid to the
            // Component Configurator
            if (cell.IsActiveCell)
            {
                // The active cell is pushed into the component configurator together with the
                // current selection; any other cell instead receives the library component's
                // stored data, wrapped in a one-item collection to fit the collection parameter.
                App.ComponentManager.SetDataCellToCompConfig
                    (App.Shared.ActiveCell, App.Shared.ActiveGrid.SelectedCells, true);
            }
            // Set component values from Shared.Components
            else
            {
                // The lookup uses the coerced ComponentName, which ComponentNamePropertyCoerce has
                // already narrowed to a library key or Resources.compIDEmpty.
                App.ComponentManager.SetDataCompConfigToCells(
                    App.ComponentManager.Components[cell.ComponentName],
                    new ObservableCollection<SchematicCell>() { cell });
            }

            // Set last, after both the clearing and the reload, so a name change always leaves the
            // project unsaved.
            App.Shared.IsDirty = true;
        }

        private static object ComponentNamePropertyCoerce(
            DependencyObject sender, object value)
        {
            var cell = (SchematicCell)sender;
            // Convert.ToString turns a null value into an empty string, so null and empty names
            // both take the default path below.
            var val = Convert.ToString(value);

            // Prevent coercion when still in the Cell object isn't fully constructed
            if (cell.ParentGrid == null)
                return val;

            // If the component isn't valid or has no name, set it to the default
            if (String.IsNullOrEmpty(val) ||
                !App.ComponentManager.Components.ContainsKey(val))
            {
                // Unknown names fall back to Resources.compIDEmpty before the functionality test,
                // so the default itself is then tested against Functionality.
                val = Resources.compIDEmpty;
            }

            // A name allowed for the current Functionality is kept; otherwise the library is
            // searched for a replacement.
            if (App.ComponentManager.AllowFunctionality(cell.Functionality, val))
            {
                return val;
            }
            else
            {
                // Find the first compatible component
                foreach (var comp in App.ComponentManager.Components.Keys)
                {
                    // The first key, in the enumeration order of Components, that
                    // AllowFunctionality accepts is returned; with no match at all the defaulted
                    // value from above is returned even though it is not allowed.
                    if (App.ComponentManager.AllowFunctionality(cell.Functionality, comp))
                    {
                        return comp;
                    }
                }

                // If no compatible component was found,
                // return the passed in value
                return val;
            }
        }

        /// <summary>
        /// Defines the ComponentPathName property
        /// </summary>
        public static readonly DependencyProperty ComponentPathNameProperty =
            DependencyProperty.Register("ComponentPathName", typeof(string), typeof(SchematicCell),
                new PropertyMetadata("", ComponentPathNamePropertyChanged));

        /// <summary>
        /// ComponentPathName, ComponentSWName and ComponentACADName are free strings with empty
        /// defaults and no coercion; their change callbacks only mark the project dirty and never
        /// affect other cells.
        /// </summary>
        public string ComponentPathName
        {
            get { return (string)GetValue(ComponentPathNameProperty); }
            set { SetValue(ComponentPathNameProperty, value); }
        }

        private static void ComponentPathNamePropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {
            App.Shared.IsDirty = true;
        }

        /// <summary>
        /// Defines the ComponentSWName property
        /// </summary>
        public static readonly DependencyProperty ComponentSWNameProperty =
            DependencyProperty.Register("ComponentSWName", typeof(string), typeof(SchematicCell),
                new PropertyMetadata("", ComponentSWNamePropertyChanged));

        public string ComponentSWName
        {
            get { return (string)GetValue(ComponentSWNameProperty); }
            set { SetValue(ComponentSWNameProperty, value); }
        }

        private static void ComponentSWNamePropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {
            App.Shared.IsDirty = true;
        }
       
        /// <summary>
        /// Defines the ComponentACADName property
        /// </summary>
        public static readonly DependencyProperty ComponentACADNameProperty =
            DependencyProperty.Register("ComponentACADName", typeof(string), typeof(SchematicCell),
                new PropertyMetadata("", ComponentACADNamePropertyChanged));

        public string ComponentACADName
        {
            get { return (string)GetValue(ComponentACADNameProperty); }
            set { SetValue(ComponentACADNameProperty, value); }
        }

        private static void ComponentACADNamePropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {
            App.Shared.IsDirty = true;
        }

        /// <summary>
        /// A string that records the parts used as adapters for this component
        /// </summary>
        public static readonly DependencyProperty ComponentAdapterIDProperty =
            DependencyProperty.Register("ComponentAdapterID", typeof(string), typeof(SchematicCell),
                new PropertyMetadata("", ComponentAdapterIDPropertyChanged));

        /// <summary>
        /// The four adapter ID slots are independent strings with empty defaults and no validation;
        /// any change, including clearing one, marks the project dirty.
        /// </summary>
        public string ComponentAdapterID
        {
            get { return (string)GetValue(ComponentAdapterIDProperty); }
            set { SetValue(ComponentAdapterIDProperty, value); }
        }

        private static void ComponentAdapterIDPropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {
            App.Shared.IsDirty = true;
        }

        /// <summary>
        /// A string that records the 2nd part used as adapters for this component
        /// </summary>
        public static readonly DependencyProperty ComponentAdapterID2Property =
            DependencyProperty.Register("ComponentAdapterID2", typeof(string), typeof(SchematicCell),
                new PropertyMetadata("", ComponentAdapterID2PropertyChanged));

        public string ComponentAdapterID2
        {
            get { return (string)GetValue(ComponentAdapterID2Property); }
            set { SetValue(ComponentAdapterID2Property, value); }
        }

        private static void ComponentAdapterID2PropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {
            App.Shared.IsDirty = true;
        }

        /// <summary>
        /// A string that records the 3rd part used as adapters for this component
        /// </summary>
        public static readonly DependencyProperty ComponentAdapterID3Property =
            DependencyProperty.Register("ComponentAdapterID3", typeof(string), typeof(SchematicCell),
                new PropertyMetadata("", ComponentAdapterID3PropertyChanged));

        public string ComponentAdapterID3
        {
            get { return (string)GetValue(ComponentAdapterID3Property); }
            set { SetValue(ComponentAdapterID3Property, value); }
        }

        private static void ComponentAdapterID3PropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {
            App.Shared.IsDirty = true;
        }

        /// <summary>
        /// A string that records the 4th part used as adapters for this component
        /// </summary>
        public static readonly DependencyProperty ComponentAdapterID4Property =
            DependencyProperty.Register("ComponentAdapterID4", typeof(string), typeof(SchematicCell),
                new PropertyMetadata("", ComponentAdapterID4PropertyChanged));

        public string ComponentAdapterID4
        {
            get { return (string)GetValue(ComponentAdapterID4Property); }
            set { SetValue(ComponentAdapterID4Property, value); }
        }

        private static void ComponentAdapterID4PropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {
            App.Shared.IsDirty = true;
        }

        /// <summary>
        /// A string that records the 3rd part number used as adapters for this component
        /// </summary>
        public static readonly DependencyProperty ComponentAdapterPNProperty =
            DependencyProperty.Register("ComponentAdapterPN", typeof(string), typeof(SchematicCell),
                new PropertyMetadata("", ComponentAdapterPNPropertyChanged));

        /// <summary>
        /// XmlIgnore keeps this value out of saved projects and Browsable(false) hides it from
        /// property grids that honour that attribute; a change still marks the project dirty.
        /// </summary>
        [XmlIgnore]
        [Browsable(false)]
        public string ComponentAdapterPN
        {
            get
            {
                return (string)GetValue(ComponentAdapterPNProperty);
            }
            set
            {
                SetValue(ComponentAdapterPNProperty, value);
            }
        }
        private static void ComponentAdapterPNPropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {
            App.Shared.IsDirty = true;
        }

        /// <summary>
        /// Defines the IsInlineStart property
        /// </summary>
        public static readonly DependencyProperty IsInlineStartProperty =
            DependencyProperty.Register("IsInlineStart", typeof(bool), typeof(SchematicCell),
                new PropertyMetadata(false, IsInlineStartPropertyChanged));

        /// <summary>
        /// Determines if the cell is the Start of an In-line Manifold Spool.
        /// An In-line Manifold Spool has more restrictions on usage which is
        /// why this isn't a normal property.
        /// </summary>
        public bool IsInlineStart
        {
            // Start, end and through flags mark the rows of a vertical in-line spool in one
            // column: DeleteInlineManifold walks down from a start and up from an end, clearing
            // through flags until it meets the opposite end.
            get { return (bool)GetValue(IsInlineStartProperty); }
            set { SetValue(IsInlineStartProperty, value); }
        }

        /// <summary>
        /// IsInlineStart property changed event handler
        /// </summary>
        /// <param name="obj"></param>
        /// <param name="e"></param>
        private static void IsInlineStartPropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {
            // Reset the value that has a custom setter
            var cell = (SchematicCell)obj;
            // RefreshUIBindings re-raises change notifications for Functionality and
            // CompSymbolName so their custom bindings re-evaluate with the new flag, even though
            // neither value changed.
            cell.RefreshUIBindings();
            App.Shared.IsDirty = true;
        }

        /// <summary>
        /// Defines the IsInlineEnd property
        /// </summary>
        public static readonly DependencyProperty IsInlineEndProperty =
            DependencyProperty.Register("IsInlineEnd", typeof(bool), typeof(SchematicCell),
                new PropertyMetadata(false, IsInlineEndPropertyChanged));

        /// <summary>
        /// Determines if the cell is the End of an In-line Manifold Spool.
        /// An In-line Manifold Spool has more restrictions on usage which is
        /// why this isn't a normal property.
        /// </summary>
        public bool IsInlineEnd
        {
            get { return (bool)GetValue(IsInlineEndProperty); }
            set { SetValue(IsInlineEndProperty, value); }
        }

        // IsInlineEnd property changed event handler
        private static void IsInlineEndPropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {
            // Reset the value that has a custom setter
            var cell = (SchematicCell)obj;
            // Same refresh as for IsInlineStart, so the end cell's Functionality and
            // CompSymbolName bindings re-evaluate when the flag changes.
            cell.RefreshUIBindings();
            App.Shared.IsDirty = true;
        }

        /// <summary>
        /// Defines the IsInlineThru property
        /// </summary>
        public static readonly DependencyProperty IsInlineThruProperty =
            DependencyProperty.Register("IsInlineThru", typeof(bool), typeof(SchematicCell),
                new PropertyMetadata(false, IsInlineThruPropertyChanged));

        /// <summary>
        /// Determines if the cell is part of an In-line Manifold Spool.
        /// An In-line Manifold Spool has more restrictions on usage which is
        /// why this isn't a normal property.
        /// </summary>
        public bool IsInlineThru
        {
            // Unlike the start and end flags, a through flag change does not refresh the custom
            // bindings; it only marks the project dirty.
            get { return (bool)GetValue(IsInlineThruProperty); }
            set { SetValue(IsInlineThruProperty, value); }
        }

        private static void IsInlineThruPropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {
            App.Shared.IsDirty = true;
        }

        /// <summary>
        /// Defines the IsManifoldSpool property
        /// </summary>
        public static readonly DependencyProperty IsManifoldSpoolProperty =
            DependencyProperty.Register("IsManifoldSpool", typeof(bool), typeof(SchematicCell),
                new PropertyMetadata(false, IsManifoldSpoolPropertyChanged, IsManifoldSpoolPropertyCoerce));

        /// <summary>
        /// Determines if the cell is the start of a Manifold Spool
        /// </summary>
        public bool IsManifoldSpool
        {
            // The stored value is filtered by IsManifoldSpoolPropertyCoerce, and
            // FunctionalityPropertyChanged re-runs that coercion, so reading true here means the
            // current functionality is not connected to a manifold.
            get { return (bool)GetValue(IsManifoldSpoolProperty); }
            set { SetValue(IsManifoldSpoolProperty, value); }
        }

        private static void IsManifoldSpoolPropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {
            App.Shared.IsDirty = true;
        }

        private static object IsManifoldSpoolPropertyCoerce(DependencyObject sender, object value)
        {
            SchematicCell cell = (SchematicCell)sender;

            // A request for false is never altered; only a request for true is tested against the
            // functionality.
            if (!(bool)value)
                return false;

            // An In-line Manifold Spool isn't connected to another Manifold Spool
            if (cell.Functionality.IsConnectedToManifold())
                return false;

            // True survives only when Functionality.IsConnectedToManifold() is false; a cell whose
            // functionality reports a manifold connection reads false even right after
            // IsManifoldSpool = true.
            return true;
        }

        /// <summary>
        /// Defines the ComponentLabel property
        /// </summary>
        public static readonly DependencyProperty ComponentLabelProperty =
            DependencyProperty.Register("ComponentLabel", typeof(string), typeof(SchematicCell),
                new PropertyMetadata("", ComponentLabelPropertyChanged));

        /// <summary>
        /// String with the name of the symbol that represents this cell.
        /// This string is automatically set when a valid ComponentName
        /// is set and the cell has the functionality set.
        /// </summary>
        public string ComponentLabel
        {
            // Together with Functionality and ComponentName this label decides IsEmpty: any
            // non-empty label makes the cell count as occupied.
            get { return (string)GetValue(ComponentLabelProperty); }
            set { SetValue(ComponentLabelProperty, value); }
        }

        private static void ComponentLabelPropertyChanged(
            DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {
            App.Shared.IsDirty = true;
        }

        /// <summary>
        /// Defines the InsideColor property
        /// </summary>
        public static readonly DependencyProperty InsideColorProperty =
            DependencyProperty.Register("InsideColor", typeof(Color), typeof(SchematicCell),
                new PropertyMetadata(Colors.White, InsideColorPropertyChanged, InsideColorPropertyCoerce));

        [XmlIgnore]
        public Color InsideColor
        {
            // Both colours are coerced so that a mixing cell shows the MixingInsideColor and
            // MixingOutsideColor resources; the assigned colour is kept as the base value and
            // reappears once IsMixing turns false. XmlIgnore means colours are not saved.
            get { return (Color)GetValue(InsideColorProperty); }
            set { SetValue(InsideColorProperty, value); }
        }

        static void InsideColorPropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {
        }

        private static object InsideColorPropertyCoerce(
            DependencyObject sender, object value)
        {
            var cell = (SchematicCell)sender;
            if (cell.IsMixing)
            {
                // The resource is fetched through UtilityFunctions.FindResource each time coercion
                // runs and cast directly, so the resource must hold a Color.
                return (Color)(UtilityFunctions.FindResource("MixingInsideColor"));
            }

            
            // When the cell is not mixing, the assigned colour passes through untouched.
            return value;
        }

        /// <summary>
        /// Defines the OutsideColor property
        /// </summary>
        public static readonly DependencyProperty OutsideColorProperty =
            DependencyProperty.Register("OutsideColor", typeof(Color), typeof(SchematicCell),
                new PropertyMetadata(Colors.Black, OutsideColorPropertyChanged, OutsideColorPropertyCoerce));

        [XmlIgnore]
        public Color OutsideColor
        {
            get { return (Color)GetValue(OutsideColorProperty); }
            set { SetValue(OutsideColorProperty, value); }
        }

        static void OutsideColorPropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {
        }

        private static object OutsideColorPropertyCoerce(
            DependencyObject sender, object value)
        {
            var cell = (SchematicCell)sender;
            if (cell.IsMixing)
            {
                return (Color)(UtilityFunctions.FindResource("MixingOutsideColor"));
            }

            return value;
        }

        /// <summary>
        /// Defines the IsMixing property
        /// </summary>
        public static readonly DependencyProperty IsMixingProperty =
            DependencyProperty.Register("IsMixing", typeof(bool), typeof(SchematicCell),
                new PropertyMetadata(false, IsMixingPropertyChanged));

        [XmlIgnore]
        public bool IsMixing
        {
            get { return (bool)GetValue(IsMixingProperty); }
            // IsMixing is runtime-only state; changing it re-coerces both colours so the mixing
            // override is applied or lifted at once.
            set { SetValue(IsMixingProperty, value); }
        }

        private static void IsMixingPropertyChanged(
            DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {
            var cell = (SchematicCell)obj;
            // Both colours are re-coerced explicitly because their coercion reads IsMixing, and
            // WPF does not re-run a coerce callback when some other property it reads changes.
            cell.CoerceValue(InsideColorProperty);
            cell.CoerceValue(OutsideColorProperty);
        }

        /// <summary>
        /// Defines the InletFlowSource property
        /// </summary>
        public static readonly DependencyProperty InletFlowSourceProperty =
            DependencyProperty.Register("InletFlowSource", typeof(SchematicCell), typeof(SchematicCell),
                new PropertyMetadata(null, InletFlowSourcePropertyChanged));

        [XmlIgnore]
        public SchematicCell InletFlowSource
        {
            // The five flow-source links hold direct references to other SchematicCell objects;
            // they default to null, are excluded from XML, are all cleared by Reset, and their
            // change callbacks do nothing.
            get { return (SchematicCell)GetValue(InletFlowSourceProperty); }
            set { SetValue(InletFlowSourceProperty, value); }
        }

        static void InletFlowSourcePropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {
        }

        /// <summary>
        /// Defines the OutletFlowSource property
        /// </summary>
        public static readonly DependencyProperty OutletFlowSourceProperty =
            DependencyProperty.Register("OutletFlowSource", typeof(SchematicCell), typeof(SchematicCell),
                new PropertyMetadata(null, OutletFlowSourcePropertyChanged));

        [XmlIgnore]
        public SchematicCell OutletFlowSource
        {
            get { return (SchematicCell)GetValue(OutletFlowSourceProperty); }
            set { SetValue(OutletFlowSourceProperty, value); }
        }

        static void OutletFlowSourcePropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {
        }

        /// <summary>
        /// Defines the ManifoldFlowSource property
        /// </summary>
        public static readonly DependencyProperty ManifoldFlowSourceProperty =
            DependencyProperty.Register("ManifoldFlowSource", typeof(SchematicCell), typeof(SchematicCell),
                new PropertyMetadata(null, ManifoldFlowSourcePropertyChanged));

        [XmlIgnore]
        public SchematicCell ManifoldFlowSource
        {
            get { return (SchematicCell)GetValue(ManifoldFlowSourceProperty); }
            set { SetValue(ManifoldFlowSourceProperty, value); }
        }

        static void ManifoldFlowSourcePropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {
        }

        /// <summary>
        /// Defines the InlineFlowSource property
        /// </summary>
        public static readonly DependencyProperty InlineFlowSourceProperty =
            DependencyProperty.Register("InlineFlowSource", typeof(SchematicCell), typeof(SchematicCell),
                new PropertyMetadata(null, InlineFlowSourcePropertyChanged));

        [XmlIgnore]
        public SchematicCell InlineFlowSource
        {
            get { return (SchematicCell)GetValue(InlineFlowSourceProperty); }
            set { SetValue(InlineFlowSourceProperty, value); }
        }

        static void InlineFlowSourcePropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {
        }

        /// <summary>
        /// Defines the ComponentFlowSource property
        /// </summary>
        public static readonly DependencyProperty ComponentFlowSourceProperty =
            DependencyProperty.Register("ComponentFlowSource", typeof(SchematicCell), typeof(SchematicCell),
                new PropertyMetadata(null, ComponentFlowSourcePropertyChanged));

        [XmlIgnore]
        public SchematicCell ComponentFlowSource
        {
            get { return (SchematicCell)GetValue(ComponentFlowSourceProperty); }
            set { SetValue(ComponentFlowSourceProperty, value); }
        }

        static void ComponentFlowSourcePropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {
        }

        /// <summary>
        /// Defines the IsMouseOver dependency property
        /// </summary>
        public static readonly DependencyProperty IsMouseOverProperty =
            DependencyProperty.Register("IsMouseOver", typeof(bool), typeof(SchematicCell),
            new PropertyMetadata(false, IsMouseOverPropertyChanged));

        /// <summary>
        /// Property that determines is the mouse is over this cell
        /// </summary>
        [XmlIgnore]
        public bool IsMouseOver
        {
            // Hover state is runtime-only with an empty change callback, so moving the mouse never
            // marks the project dirty or triggers flow calculation.
            get { return (bool)GetValue(IsMouseOverProperty); }
            set { SetValue(IsMouseOverProperty, value); }
        }

        /// <summary>
        /// Callback function for the IsMouseOver dependency property
        /// </summary>
        /// <param name="obj"></param>
        /// <param name="e"></param>
        private static void IsMouseOverPropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {
        }

        /// <summary>
        /// Defines the Open dependency property
        /// </summary>
        public static readonly DependencyProperty OpenProperty =
            DependencyProperty.Register("Open", typeof(bool), typeof(SchematicCell),
            new PropertyMetadata(true, OpenPropertyChanged));

        /// <summary>
        /// The open/closed state of a valve
        /// </summary>
        public bool Open
        {
            // Valves start open, the registered default being true. Toggling Open changes the
            // fluid path, so its callback recalculates flow for the whole grid and marks the
            // project dirty.
            get { return (bool)GetValue(OpenProperty); }
            set { SetValue(OpenProperty, value); }
        }

        /// <summary>
        /// Callback function for the Open dependency property
        /// </summary>
        /// <param name="obj"></param>
        /// <param name="e"></param>
        private static void OpenPropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {
            // Flow is recalculated only when the cell belongs to a grid with LiveFlow enabled; a
            // cell with no grid, or a grid with LiveFlow off, skips the calculation but the
            // project is still marked dirty.
            var cell = (SchematicCell)obj;

            // Only perform flow calculation when something more significant
            // than a mouse move changes.
            //
            // Don't update flow if we are loading the grid/project. This causes
            // a huge slowdown on projects/grids
            if (cell.ParentGrid != null && cell.ParentGrid.LiveFlow)
                cell.ParentGrid.CalculateFlow();

            App.Shared.IsDirty = true;
        }

        /// <summary>
        /// A flag which indicates if this component should be displayed
        /// only in the component library.
        /// </summary>
        public static readonly DependencyProperty IsControlComponentProperty =
            DependencyProperty.Register("IsControlComponent", typeof(bool), typeof(SchematicCell),
                new PropertyMetadata(false, IsControlComponentPropertyChanged));

        /// <summary>
        /// IsControlComponent is stored per cell, cleared by Reset and copied by CloneTo; within
        /// this class it has no effect besides marking the project dirty.
        /// </summary>
        public bool IsControlComponent
        {
            get { return (bool)GetValue(IsControlComponentProperty); }
            set { SetValue(IsControlComponentProperty, value); }
        }

        private static void IsControlComponentPropertyChanged(
            DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {
            App.Shared.IsDirty = true;
        }


        /// <summary>
        /// Flag that indicates this cell is a Flow Source
        /// </summary>
        public static readonly DependencyProperty IsFlowSourceProperty =
            DependencyProperty.Register("IsFlowSource", typeof(bool), typeof(SchematicCell),
            new PropertyMetadata(false, IsFlowSourcePropertyChanged));

        /// <summary>
        /// Property that indicates this cell is a Flow Source
        /// </summary>
        public bool IsFlowSource
        {
            // Becoming or ceasing to be a flow source changes the grid's flow, so this follows the
            // same LiveFlow-guarded recalculation as Open.
            get { return (bool)GetValue(IsFlowSourceProperty); }
            set { SetValue(IsFlowSourceProperty, value); }
        }

        /// <summary>
        /// Callback to update anything when the IsFlowSource flag changes
        /// </summary>
        /// <param name="obj"></param>
        /// <param name="e"></param>
        static void IsFlowSourcePropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {
            // Only perform flow calculation when something more significant than a mouse move changes
            var cell = (SchematicCell)obj;

            // Don't update flow if we are loading the grid/project. This causes
            // a huge slowdown on projects/grids
            if (cell.ParentGrid != null && cell.ParentGrid.LiveFlow)
                cell.ParentGrid.CalculateFlow();

            App.Shared.IsDirty = true;
        }

        /// <summary>
        /// Flag that indicates this cell is the current active cell (in focus)
        /// </summary>
        public static readonly DependencyProperty IsActiveCellProperty =
            DependencyProperty.Register("IsActiveCell", typeof(bool), typeof(SchematicCell),
            new PropertyMetadata(false, IsActiveCellPropertyChanged));

        /// <summary>
        /// Flag that indicates this cell is the current active cell (in focus)
        /// </summary>
        [XmlIgnore]
        public bool IsActiveCell
        {
            // Runtime-only focus flag; several callbacks test it to decide whether to refresh the
            // component configurator from App.Shared.ActiveCell.
            get { return (bool)GetValue(IsActiveCellProperty); }
            set { SetValue(IsActiveCellProperty, value); }
        }

        /// <summary>
        /// Callback function for the IsActiveCell dependency property
        /// </summary>
        /// <param name="obj"></param>
        /// <param name="e"></param>
        private static void IsActiveCellPropertyChanged(
            DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {
            var cell = (SchematicCell)obj;

            // A cell with no grid has nowhere to redirect focus, so the callback stops here.
            if (cell.ParentGrid == null)
                return;

            // Force the MCE Root cell to be the active cell if
            // this cell isn't the MCE Root
            if (Convert.ToBoolean(e.NewValue))
            {
                // Focus landing on any non-root cell of a MultiComponent stack or NffMixer is
                // redirected so the grid's active cell is the group's root; only the change to
                // true is handled, and losing focus does nothing here.
                if ((cell.Functionality == Schem.MultiComponent | 
                     cell.Functionality == Schem.NffMixer) &&
                     !cell.IsMCRoot)
                {
                    // Example: focusing the mixer cell at (4, 6) whose MCRoot is (4, 3) sets the
                    // grid's ActiveCell to the cell at (4, 3).
                    cell.ParentGrid.ActiveCell = (cell.ParentGrid.Cell(cell.MCRoot.Row, cell.MCRoot.Column))
                        as SchematicCell;
                }
            }
        }

        /// <summary>
        /// Defines the Valid property
        /// </summary>
        public static readonly DependencyProperty ValidProperty =
            DependencyProperty.Register("Valid", typeof(bool), typeof(SchematicCell),
                new PropertyMetadata(true, ValidPropertyChanged));

        [XmlIgnore]
        public bool Valid
        {
            // Runtime-only validity flag with default true and an empty callback; it is not saved,
            // so a loaded project starts with every cell valid, and Reset returns it to true.
            get { return (bool)GetValue(ValidProperty); }
            set { SetValue(ValidProperty, value); }
        }

        static void ValidPropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {
        }


        
        /// <summary>
        /// Defines InvalidReasons property
        /// </summary>
        internal static readonly DependencyPropertyKey InvalidReasonsKey =
            DependencyProperty.RegisterReadOnly("InvalidReasons", typeof(ObservableCollection<String>),
                typeof(SchematicCell), new PropertyMetadata(null, InvalidReasonsPropertyChanged));

        /// <summary>
        /// The property is registered read-only, so only code holding InvalidReasonsKey can replace
        /// the collection; Initialize does so once per cell so every instance gets its own list
        /// rather than sharing one default object.
        /// </summary>
        public static readonly DependencyProperty InvalidReasonsProperty = InvalidReasonsKey.DependencyProperty;

        [XmlIgnore]
        public ObservableCollection<String> InvalidReasons
        {
            // Callers add and remove reasons on the returned collection in place; Reset empties it
            // with Clear rather than replacing it, so bindings to the collection stay attached.
            get { return (ObservableCollection<String>)GetValue(InvalidReasonsProperty); }
        }

        static void InvalidReasonsPropertyChanged
            (DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {
        }

        #region Chain Linking
        // --- Cell Chain ---

        /// <summary>
        /// Defines the IsInChain property
        /// </summary>
        public static readonly DependencyProperty IsInChainProperty =
            DependencyProperty.Register("IsInChain", typeof(bool), typeof(SchematicCell),
                new PropertyMetadata(false, IsInChainPropertyChanged));

        [XmlIgnore]
        public bool IsInChain
        {
            // The chain flags (IsInChain and the four CanGo directions) are runtime-only booleans
            // with empty callbacks; this class neither saves, resets nor clones them, and they
            // never mark the project dirty.
            get { return (bool)GetValue(IsInChainProperty); }
            set { SetValue(IsInChainProperty, value); }
        }

        static void IsInChainPropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {
        }

        /// <summary>
        /// Defines the CanGoUp property
        /// </summary> 
        public static readonly DependencyProperty CanGoUpProperty =
            DependencyProperty.Register("CanGoUp", typeof(bool), typeof(SchematicCell),
                new PropertyMetadata(false, CanGoUpPropertyChanged));

        [XmlIgnore]
        public bool CanGoUp
        {
            get { return (bool)GetValue(CanGoUpProperty); }
            set { SetValue(CanGoUpProperty, value); }
        }

        static void CanGoUpPropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {
        }

        /// <summary>
        /// Defines the CanGoDown property
        /// </summary> 
        public static readonly DependencyProperty CanGoDownProperty =
            DependencyProperty.Register("CanGoDown", typeof(bool), typeof(SchematicCell),
                new PropertyMetadata(false, CanGoDownPropertyChanged));

        [XmlIgnore]
        public bool CanGoDown
        {
            get { return (bool)GetValue(CanGoDownProperty); }
            set { SetValue(CanGoDownProperty, value); }
        }

        static void CanGoDownPropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {
        }

        /// <summary>
        /// Defines the CanGoLeft property
        /// </summary> 
        public static readonly DependencyProperty CanGoLeftProperty = 
            DependencyProperty.Register("CanGoLeft", typeof(bool), typeof(SchematicCell),
                new PropertyMetadata(false, CanGoLeftPropertyChanged));

        [XmlIgnore]
        public bool CanGoLeft
        {
            get { return (bool)GetValue(CanGoLeftProperty); }
            set { SetValue(CanGoLeftProperty, value); }
        }

        static void CanGoLeftPropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {
        }

        /// <summary>
        /// Defines the CanGoRight property
        /// </summary> 
        public static readonly DependencyProperty CanGoRightProperty =
            DependencyProperty.Register("CanGoRight", typeof(bool), typeof(SchematicCell),
                new PropertyMetadata(false, CanGoRightPropertyChanged));

        [XmlIgnore]
        public bool CanGoRight
        {
            get { return (bool)GetValue(CanGoRightProperty); }
            set { SetValue(CanGoRightProperty, value); }
        }

        static void CanGoRightPropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {
        }
        #endregion

        /// <summary>
        /// Returns if the cell is empty. Only empty cells can be overwritten
        /// </summary>
        public bool IsEmpty
        {
            // Example: Functionality NotSet, ComponentName "Empty" and an empty ComponentLabel
            // gives true; the same cell with any label text, or with any functionality other than
            // NotSet, gives false. The name test accepts both a blank name and the literal
            // "Empty".
            get
            {
                // Empty cells are ones that have a functionality of none selected,
                // its component name is not set, and the component label is not set.
                if (Functionality == Schem.NotSet &&
                    (String.IsNullOrEmpty(ComponentName) | ComponentName == "Empty") &&
                    String.IsNullOrEmpty(ComponentLabel))
                        return true;
                return false;
            }
        }

        /// <summary>
        /// Defines the CompSymbolName property
        /// </summary>
        public static readonly DependencyProperty CompSymbolNameProperty =
            DependencyProperty.Register("CompSymbolName", typeof(string), typeof(SchematicCell),
                new PropertyMetadata(Resources.compIDEmpty, CompSymbolNamePropertyChanged));

        /// <summary>
        /// String with the name of the symbol that represents this cell.
        /// This string is automatically set when a valid ComponentName
        /// is set and the cell has the functionality set.
        /// </summary>
        public string CompSymbolName
        {
            // The symbol name is copied by CloneTo and reset to Resources.compIDEmpty by Reset;
            // every change re-runs UpdateMC.
            get { return (string)GetValue(CompSymbolNameProperty); }
            set { SetValue(CompSymbolNameProperty, value); }
        }

        private static void CompSymbolNamePropertyChanged(
            DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {
            // Changing the symbol of a MultiComponent root re-runs UpdateMC, which rewrites
            // MCRoot, selection and Functionality on every cell of the stack; for any other cell
            // UpdateMC returns at once.
            var cell = (SchematicCell)obj;
            cell.UpdateMC();
            App.Shared.IsDirty = true;
        }

        /// <summary>
        /// Defines the ComponentDescription property
        /// </summary>
        public static readonly DependencyProperty ComponentDescriptionProperty =
            DependencyProperty.Register("ComponentDescription", typeof(string), typeof(SchematicCell),
                new PropertyMetadata("", ComponentDescriptionPropertyChanged));

        /// <summary>
        /// Description of the Component
        /// </summary>
        public string ComponentDescription
        {
            // Free-text description, cleared by Reset and copied by CloneTo; its change only marks
            // the project dirty.
            get { return (string)GetValue(ComponentDescriptionProperty); }
            set { SetValue(ComponentDescriptionProperty, value); }
        }

        private static void ComponentDescriptionPropertyChanged(
            DependencyObject d, DependencyPropertyChangedEventArgs e)
        {
            App.Shared.IsDirty = true;
        }

        /// <summary>
        /// Defines the ComponentSupplier property
        /// </summary>
        public static readonly DependencyProperty ComponentSupplierProperty =
            DependencyProperty.Register("ComponentSupplier", typeof(string), typeof(SchematicCell),
                new PropertyMetadata("", ComponentSupplierPropertyChanged));

        /// <summary>
        /// Name of the supplier of the component
        /// </summary>
        public string ComponentSupplier
        {
            get { return (string)GetValue(ComponentSupplierProperty); }
            set { SetValue(ComponentSupplierProperty, value); }
        }

        private static void ComponentSupplierPropertyChanged(
            DependencyObject d, DependencyPropertyChangedEventArgs e)
        {
            App.Shared.IsDirty = true;
        }

        /// <summary>
        /// Defines the FlowDirection property
        /// </summary>
        public static readonly DependencyProperty MPCFlowDirectionProperty =
            DependencyProperty.Register("MPCFlowDirection", typeof(MPCFlowDirection), typeof(SchematicCell),
                new PropertyMetadata(MPCFlowDirection.Empty, MPCFlowDirectionPropertyChanged));

        /// <summary>
        /// The direction the flow of fluid goes in a cell.
        /// </summary>
        public MPCFlowDirection MPCFlowDirection
        {
            // Nothing in this class reads this value; Reset clears it back to Empty and CloneTo
            // copies it.
            get { return (MPCFlowDirection)GetValue(MPCFlowDirectionProperty); }
            set { SetValue(MPCFlowDirectionProperty, value); }
        }

        private static void MPCFlowDirectionPropertyChanged(
            DependencyObject d, DependencyPropertyChangedEventArgs e)
        {
            App.Shared.IsDirty = true;
        }

        /// <summary>
        /// Defines the Actuator property
        /// </summary>
        public static readonly DependencyProperty ActuatorProperty =
            DependencyProperty.Register("Actuator", typeof(Actuator), typeof(SchematicCell),
                new PropertyMetadata(Actuator.NotSet, ActuatorPropertyChanged));

        public Actuator Actuator
        {
            // Actuator, NormallyOpen, CommonPort, ControlPort, IOFitting, TopPort, Volume, Cv and
            // Weight are plain part attributes: no coercion, no effect on other cells, and every
            // change marks the project dirty.
            get { return (Actuator)GetValue(ActuatorProperty); }
            set { SetValue(ActuatorProperty, value); }
        }

        private static void ActuatorPropertyChanged(DependencyObject d, DependencyPropertyChangedEventArgs e)
        {
            App.Shared.IsDirty = true;
        }

        /// <summary>
        /// Defines the NormallyOpen property
        /// </summary>
        public static readonly DependencyProperty NormallyOpenProperty =
            DependencyProperty.Register("NormallyOpen", typeof(bool), typeof(SchematicCell),
                new PropertyMetadata(false, NormallyOpenPropertyChanged));

        public bool NormallyOpen
        {
            // NormallyOpen is a stored part attribute with no link to the Open state used for
            // flow; changing it does not recalculate flow.
            get { return (bool)GetValue(NormallyOpenProperty); }
            set { SetValue(NormallyOpenProperty, value); }
        }

        private static void NormallyOpenPropertyChanged(DependencyObject d, DependencyPropertyChangedEventArgs e)
        {
            App.Shared.IsDirty = true;
        }

        /// <summary>
        /// Defines the Port property
        /// </summary>
        public static readonly DependencyProperty CommonPortProperty =
            DependencyProperty.Register("CommonPort", typeof(Port), typeof(SchematicCell),
                new PropertyMetadata(Port.NotSet, CommonPortPropertyChanged));

        /// <summary>
        /// Port property used with 3 Port VA/VAS only
        /// </summary>
        public Port CommonPort
        {
            get { return (Port)GetValue(CommonPortProperty); }
            set { SetValue(CommonPortProperty, value); }
        }

        private static void CommonPortPropertyChanged(DependencyObject d, DependencyPropertyChangedEventArgs e)
        {
            App.Shared.IsDirty = true;
        }

        /// <summary>
        /// Defines the Port property
        /// </summary>
        public static readonly DependencyProperty ControlPortProperty =
            DependencyProperty.Register("ControlPort", typeof(Port), typeof(SchematicCell),
                new PropertyMetadata(Port.NotSet, ControlPortPropertyChanged));

        /// <summary>
        /// Port property used with 3 Port VA only
        /// </summary>
        public Port ControlPort
        {
            get { return (Port)GetValue(ControlPortProperty); }
            set { SetValue(ControlPortProperty, value); }
        }

        private static void ControlPortPropertyChanged(DependencyObject d, DependencyPropertyChangedEventArgs e)
        {
            App.Shared.IsDirty = true;
        }

        /// <summary>
        /// Defines the PN property
        /// </summary>
        public static readonly DependencyProperty PNProperty =
            DependencyProperty.Register("PN", typeof(string), typeof(SchematicCell),
                new PropertyMetadata("", PNPropertyChanged));

        /// <summary>
        /// PN of the Component
        /// </summary>
        public string PN
        {
            get { return (string)GetValue(PNProperty); }
            set { SetValue(PNProperty, value); }
        }

        private static void PNPropertyChanged(DependencyObject d, DependencyPropertyChangedEventArgs e)
        {
            App.Shared.IsDirty = true;
        }

        /// <summary>
        /// Holds dynamically allocated fields for a Component. Using a
        /// Dictionary so it can be serialized since ExpandoObject can't be
        /// </summary>
        SerializableDictionary<string, object> m_fields = new SerializableDictionary<string, object>();

        /// <summary>
        /// Holds dynamically allocated fields for a Component
        /// </summary>
        public SerializableDictionary<string, object> Fields
        {
            // Returns the live dictionary, not a copy, so callers that modify it change this cell
            // directly; CloneTo therefore copies entries one by one.
            get { return m_fields; }
            set
            {
                // object.Equals returns true for the same instance, so re-assigning the current
                // dictionary raises no Fields notification, while the project is marked dirty on
                // every assignment; edits made through Clear or Add on the existing dictionary go
                // through neither step.
                bool change = !object.Equals(m_fields, value);
                m_fields = value;

                if (change)
                    NotifyPropertyChanged("Fields");
                App.Shared.IsDirty = true;
            }
        }

        /// <summary>
        /// Defines the IOFitting property
        /// </summary>
        public static readonly DependencyProperty IOFittingProperty =
            DependencyProperty.Register("IOFitting", typeof(IOFittingType), typeof(SchematicCell),
                new PropertyMetadata(IOFittingType.NotSet, IOFittingPropertyChanged));

        /// <summary>
        /// IO Fitting type
        /// </summary>
        public IOFittingType IOFitting
        {
            get { return (IOFittingType)GetValue(IOFittingProperty); }
            set { SetValue(IOFittingProperty, value); }
        }

        private static void IOFittingPropertyChanged(DependencyObject d, DependencyPropertyChangedEventArgs e)
        {
            App.Shared.IsDirty = true;
        }

        /// <summary>
        /// Defines the TopPort property
        /// </summary>
        public static readonly DependencyProperty TopPortProperty =
            DependencyProperty.Register("TopPort", typeof(TopPortType), typeof(SchematicCell),
                new PropertyMetadata(TopPortType.NotSet, TopPortPropertyChanged));

        /// <summary>
        /// Top Port type for PRV
        /// </summary>
        public TopPortType TopPort
        {
            get { return (TopPortType)GetValue(TopPortProperty); }
            set { SetValue(TopPortProperty, value); }
        }

        private static void TopPortPropertyChanged(DependencyObject d, DependencyPropertyChangedEventArgs e)
        {
            App.Shared.IsDirty = true;
        }

        /// <summary>
        /// Defines the Volume property
        /// </summary>
        public static readonly DependencyProperty VolumeProperty =
            DependencyProperty.Register("Volume", typeof(double), typeof(SchematicCell),
                new PropertyMetadata(0.0, VolumePropertyChanged));

        /// <summary>
        /// Volume property for accumulator (in)
        /// </summary>
        public double Volume
        {
            // Volume and Weight start at 0 and Cv at 0.1; no range is enforced here, so any
            // double, including negative values, is stored as given.
            get { return (double)GetValue(VolumeProperty); }
            set { SetValue(VolumeProperty, value); }
        }

        private static void VolumePropertyChanged(DependencyObject d, DependencyPropertyChangedEventArgs e)
        {
            App.Shared.IsDirty = true;
        }

        /// <summary>
        /// Defines the CV property
        /// </summary>
        public static readonly DependencyProperty CvProperty =
            DependencyProperty.Register("Cv", typeof(double), typeof(SchematicCell),
                new PropertyMetadata(0.1, CvPropertyChanged));

        /// <summary>
        /// CV property for flow ctrl val
        /// </summary>
        public double Cv
        {
            get { return (double)GetValue(CvProperty); }
            set { SetValue(CvProperty, value); }
        }

        private static void CvPropertyChanged(DependencyObject d, DependencyPropertyChangedEventArgs e)
        {
            App.Shared.IsDirty = true;
        }

        /// <summary>
        /// Defines the Weight property
        /// </summary>
        public static readonly DependencyProperty WeightProperty =
            DependencyProperty.Register("Weight", typeof(double), typeof(SchematicCell),
                new PropertyMetadata(0.0, WeightPropertyChanged));

        /// <summary>
        /// Weight property for accumulator (g/psi)
        /// </summary>
        public double Weight
        {
            get { return (double)GetValue(WeightProperty); }
            set { SetValue(WeightProperty, value); }
        }

        private static void WeightPropertyChanged(DependencyObject d, DependencyPropertyChangedEventArgs e)
        {
            App.Shared.IsDirty = true;
        }

        /// <summary>
        /// Defines the MCRoot property
        /// </summary>
        public static readonly DependencyProperty MCRootProperty =
            DependencyProperty.Register("MCRoot", typeof(RowCol), typeof(SchematicCell),
                new PropertyMetadata(MCRootPropertyChanged));

        /// <summary>
        /// Set if the cell is linked to a master cell
        /// </summary>
        public RowCol MCRoot
        {
            // MCRoot has no default in its metadata, so it is null for a cell outside any
            // multi-cell group; UpdateMC and UpdateSSV fill it with the root's row and column, and
            // Reset clears it.
            get { return (RowCol)GetValue(MCRootProperty); }
            set { SetValue(MCRootProperty, value); }
        }

        private static void MCRootPropertyChanged(DependencyObject d, DependencyPropertyChangedEventArgs e)
        {
            App.Shared.IsDirty = true;
        }

        /// <summary>
        /// Helper to determine if the cell is a MCRoot
        /// </summary>
        public bool IsMCRoot
        {
            get
            {
                // Without an MCRoot the cell cannot be a root.
                if (MCRoot == null)
                    return false;

                // Example: a cell at (3, 2) with MCRoot (3, 2) is the root; the cell at (4, 2)
                // with the same MCRoot is a tail cell.
                return (MCRoot.Row == Row) && (MCRoot.Column == Column);
            }
        }

        /// <summary>
        /// Defines the MCFunctionality property
        /// </summary>
        public Schem MCFunctionality
        {
            get
            {
                // Root cells report their upstream functionality, a cell whose row lies exactly
                // Positions rows below the root reports its downstream functionality, and all
                // other rows read as Closed; Positions and both functionalities are read from this
                // cell itself.
                if (IsMCRoot)
                {
                    return MCUpstreamFunctionality;
                }
                else if (Row - MCRoot.Row == Positions)
                {
                    return MCDownstreamFunctionality;
                }
                else
                {
                    return Schem.Closed;
                }
            }
        }

        /// <summary>
        /// Defines the MCUpstreamPort property
        /// </summary>
        public static readonly DependencyProperty MCUpstreamPortProperty =
            DependencyProperty.Register("MCUpstreamPort", typeof(Port), typeof(SchematicCell),
                new PropertyMetadata(Port.Open, MCUpstreamPortPropertyChanged));

        /// <summary>
        /// Upstream port type for MC
        /// </summary>
        public Port MCUpstreamPort
        {
            // Upstream port and functionality are linked: a port other than Open forces
            // MCUpstreamFunctionality to Closed through its coercion.
            get { return (Port)GetValue(MCUpstreamPortProperty); }
            set { SetValue(MCUpstreamPortProperty, value); }
        }

        private static void MCUpstreamPortPropertyChanged(DependencyObject d, DependencyPropertyChangedEventArgs e)
        {
            var cell = (SchematicCell)d;

            // The functionality is re-coerced because its coercion reads MCUpstreamPort; switching
            // the port back to Open restores the previously requested functionality if it is in
            // the allowed list.
            cell.CoerceValue(MCUpstreamFunctionalityProperty);
            // UpdateMC then re-applies the stack so tail cells follow the new port state; it does
            // nothing unless this cell is a MultiComponent root.
            cell.UpdateMC();

            App.Shared.IsDirty = true;
        }

        /// <summary>
        /// Defines the MCDownstreamPort property
        /// </summary>
        public static readonly DependencyProperty MCDownstreamPortProperty =
            DependencyProperty.Register("MCDownstreamPort", typeof(Port), typeof(SchematicCell),
                new PropertyMetadata(Port.Open, MCDownstreamPortPropertyChanged));

        /// <summary>
        /// Downstream port type for MC
        /// </summary>
        public Port MCDownstreamPort
        {
            get { return (Port)GetValue(MCDownstreamPortProperty); }
            set { SetValue(MCDownstreamPortProperty, value); }
        }

        private static void MCDownstreamPortPropertyChanged(
            DependencyObject d, DependencyPropertyChangedEventArgs e)
        {
            var cell = (SchematicCell)d;

            // Same pairing as upstream: the downstream functionality is re-coerced against the new
            // port, then the stack is refreshed.
            cell.CoerceValue(MCDownstreamFunctionalityProperty);
            cell.UpdateMC();

            App.Shared.IsDirty = true;
        }

        /// <summary>
        /// Defines the MCUpstreamFunctionality used for property
        /// </summary>
        public static readonly DependencyProperty MCUpstreamFunctionalityProperty =
            DependencyProperty.Register("MCUpstreamFunctionality", typeof(Schem), typeof(SchematicCell),
                new PropertyMetadata(Schem.Closed, MCUpstreamFunctionalityPropertyChanged, MCUpstreamFunctionalityPropertyCoerce));

        /// <summary>
        /// Valid upstream functionality type for MC
        /// </summary>
        public Schem MCUpstreamFunctionality
        {
            get { return (Schem)GetValue(MCUpstreamFunctionalityProperty); }
            set { SetValue(MCUpstreamFunctionalityProperty, value); }
        }

        private static void MCUpstreamFunctionalityPropertyChanged(
            DependencyObject d, DependencyPropertyChangedEventArgs e)
        {
            var cell = (SchematicCell)d;
            // Any accepted change to the upstream functionality refreshes the stack through
            // UpdateMC.
            cell.UpdateMC();
            App.Shared.IsDirty = true;
        }

        private static object MCUpstreamFunctionalityPropertyCoerce(
            DependencyObject sender, object value)
        {
            var cell = (SchematicCell)sender;
            var val = (Schem)value;

            // With an Open upstream port only Closed, High, Low, OS, XS, XZ and UFF are accepted;
            // anything else, and every value when the port is not Open, becomes Closed. Example:
            // requesting High with the port Open keeps High, while the same request with any other
            // port stores Closed.
            if (cell.MCUpstreamPort == Port.Open)
            {
                switch (val)
                {
                    case CalsaNexInterfaces.Schem.Closed:
                    case CalsaNexInterfaces.Schem.High:
                    case CalsaNexInterfaces.Schem.Low:
                    case CalsaNexInterfaces.Schem.OS:
                    case CalsaNexInterfaces.Schem.XS:
                    case CalsaNexInterfaces.Schem.XZ:
                    case CalsaNexInterfaces.Schem.UFF: 
                        break;
                    default:
                        value = Schem.Closed;
                        break;
                }
            }
            else
            {
                value = Schem.Closed;
            }

            return value;
        }

        /// <summary>
        /// Defines the MCDownstreamFunctionality used for property
        /// </summary>
        public static readonly DependencyProperty MCDownstreamFunctionalityProperty =
            DependencyProperty.Register("MCDownstreamFunctionality", typeof(Schem), typeof(SchematicCell),
                new PropertyMetadata(Schem.Closed, MCDownstreamFunctionalityPropertyChanged, MCDownstreamFunctionalityPropertyCoerce));

        /// <summary>
        /// Valid downstream functionality type for MC
        /// </summary>
        public Schem MCDownstreamFunctionality
        {
            get { return (Schem)GetValue(MCDownstreamFunctionalityProperty); }
            set { SetValue(MCDownstreamFunctionalityProperty, value); }
        }

        private static void MCDownstreamFunctionalityPropertyChanged(
            DependencyObject d, DependencyPropertyChangedEventArgs e)
        {
            var cell = (SchematicCell)d;
            cell.UpdateMC();
            App.Shared.IsDirty = true;
        }

        private static object MCDownstreamFunctionalityPropertyCoerce(
            DependencyObject sender, object value)
        {
            var cell = (SchematicCell)sender;
            var val = (Schem)value;

            // The downstream list differs from the upstream one: with an Open port Closed,
            // Open_1Way, PQuick, NQuick, XS, XZ and UFF are accepted, so High, Low and OS become
            // Closed here.
            if (cell.MCDownstreamPort == Port.Open)
            {
                switch (val)
                {
                    case CalsaNexInterfaces.Schem.Closed:
                    case CalsaNexInterfaces.Schem.Open_1Way:
                    case CalsaNexInterfaces.Schem.PQuick:
                    case CalsaNexInterfaces.Schem.NQuick:
                    case CalsaNexInterfaces.Schem.XS:
                    case CalsaNexInterfaces.Schem.XZ:
                    case CalsaNexInterfaces.Schem.UFF: 
                        break;
                    default:
                        value = Schem.Closed;
                        break;
                }
            }
            else
            {
                value = Schem.Closed;
            }

            return value;
        }

        /// <summary>
        /// Defines the Positions property
        /// </summary>
        public static readonly DependencyProperty PositionsProperty =
            DependencyProperty.Register("Positions", typeof(int), typeof(SchematicCell),
                new PropertyMetadata(1,
                    PositionsPropertyChanged, PositionsPropertyCoerce));

        /// <summary>
        /// Dependency property that stores how many positions a stack
        /// for a MC will have. This value is only valid for the root of a MC.
        /// </summary>
        public int Positions
        {
            // Meaningful only on a MultiComponent root, where the stack covers rows Row through
            // Row + Positions - 1; PositionsPropertyCoerce returns 1 for every other cell that has
            // a grid.
            get { return (int)GetValue(PositionsProperty); }
            set { SetValue(PositionsProperty, value); }
        }

        private static void PositionsPropertyChanged(DependencyObject d, DependencyPropertyChangedEventArgs e)
        {
            var thisCell = (SchematicCell)d;

            // A cell with no grid, a non-root cell or a root that is not a MultiComponent leaves
            // the stack untouched, and the project is not marked dirty for those cases.
            if (thisCell.ParentGrid==null)
                return; //called before ParentGrid initialization

            if (!thisCell.IsMCRoot)
                return;

            if (thisCell.Functionality != Schem.MultiComponent)
                return;

            int oldPositions = (int)e.OldValue;
            int newPositions = (int)e.NewValue;

            // Shrinking first resets the rows that fall off the end, then UpdateMC rewrites the
            // rows still in the stack. Example: Positions 5 to 3 with the root at row 4 resets
            // rows 7 and 8, then refreshes rows 4 to 6.
            thisCell.TrimForMC(oldPositions, newPositions);
            thisCell.UpdateMC();
            // update the config window
            App.ComponentManager.SetDataCellToCompConfig(App.Shared.ActiveCell, App.Shared.ActiveGrid.SelectedCells, true);

            App.Shared.IsDirty = true;
        }

        private static object PositionsPropertyCoerce(DependencyObject sender, object value)
        {
            var cell = (SchematicCell)sender;

            // Prevent coercion when still in the Cell object isn't fully constructed
            if (cell.ParentGrid == null)
                return value;

            // val keeps the request for the minimum test, while ret is the value that will be
            // stored.
            int val = Convert.ToInt32(value);
            int ret = Convert.ToInt32(value);

            if (cell.Functionality==Schem.MultiComponent && cell.IsMCRoot)
            {
                // A request of 0 or 1 on a MultiComponent root is raised to 2.
                if (val < 2)
                    ret = 2;  // 2 positions must be sufficient for any NQUICK/LOW application

                // Example: root at row 9 in a 10-row grid with a request of 3 gives 9 + 3 - 1 = 11
                // > 10, so a warning is shown and the current Positions is kept; Positions is
                // announced again so listeners hear about it after the refused change.
                if (cell.Row + ret - 1 > cell.ParentGrid.Rows)
                {
                    MPCMessageBox.Show(Resources.WarningMCOutsideGrid, Resources.AppName);
                    cell.NotifyPropertyChanged(PositionsProperty);
                    return cell.Positions;
                }
            }
            else
            {
                // Every non-root or non-MultiComponent cell is held at 1, which is why
                // FunctionalityPropertyChanged re-coerces Positions after a functionality change.
                ret = 1;
            }


            return ret;
        }

        /// <summary>
        /// Defines the Streams property
        /// </summary>
        public static readonly DependencyProperty StreamsProperty =
            DependencyProperty.Register("Streams", typeof(int), typeof(SchematicCell),
                new PropertyMetadata(1, StreamsPropertyChanged, StreamsPropertyCoerce));

        /// <summary>
        /// Dependency property that stores how many streams a NFF MIXER uses.
        /// This value is only valid for the root of a MCE.
        /// </summary>
        public int Streams
        {
            // Stream count of an NffMixer root; unlike Positions, the coercion does not force it
            // to 1 on other cells.
            get { return (int)GetValue(StreamsProperty); }
            set { SetValue(StreamsProperty, value); }
        }

        private static void StreamsPropertyChanged(DependencyObject d, DependencyPropertyChangedEventArgs e)
        {
            var thisCell = (SchematicCell)d;

            // A cell with no grid, a non-root cell or a root that is not an NffMixer leaves the
            // mixer untouched and does not mark the project dirty.
            if (thisCell.ParentGrid == null)
                return; //called before ParentGrid initialization

            if (!thisCell.IsMCRoot)
                return;

            if (thisCell.Functionality != Schem.NffMixer)
                return;

            int oldStreams = (int)e.OldValue;
            int newStreams = (int)e.NewValue;

            // The trim and update widths include the 2 extra cells. Example with SSVARV off:
            // Streams 4 to 2 calls TrimForSSV(6, 4), resetting Column + 4 and Column + 5, then
            // UpdateSSV rewrites Column through Column + 3.
            thisCell.TrimForSSV(oldStreams + 2, newStreams + 2);
            thisCell.UpdateSSV();
            // update the config window
            App.ComponentManager.SetDataCellToCompConfig(App.Shared.ActiveCell, App.Shared.ActiveGrid.SelectedCells, true);

            App.Shared.IsDirty = true;
        }

        private static object StreamsPropertyCoerce(DependencyObject sender, object value)
        {
            var cell = (SchematicCell)sender;

            // Prevent coerce when in the Cell object create stage
            if (cell.ParentGrid == null)
                return value;

            // Only an NffMixer root is checked; other cells store any value.
            if (cell.Functionality == Schem.NffMixer && cell.IsMCRoot)
            {
                // 2 = dummies; 1 = digital start
                int streams = Convert.ToInt32(value);
                int dummies = cell.SSVARV ? 2 : 0;

                // Example: Column 5, a request of 3 streams and SSVARV set gives 5 + 3 + 2 + 2 - 1
                // = 11, so on a 10-column grid the request is refused with a warning and the
                // current Streams is returned.
                if (cell.Column + streams + 2 + dummies - 1> cell.ParentGrid.Columns)
                {
                    MPCMessageBox.Show(Resources.WarningMCOutsideGrid, Resources.AppName);
                    cell.NotifyPropertyChanged(StreamsProperty);
                    return cell.Streams;
                }
            }

            return value;
        }

        /// <summary>
        /// Defines the SSVFlip property
        /// </summary>
        public static readonly DependencyProperty SSVFlipProperty =
            DependencyProperty.Register("SSVFlip", typeof(bool), typeof(SchematicCell),
                new PropertyMetadata(false, SSVFlipPropertyChanged));

        /// <summary>
        /// SSV property used to indicate the SSV digital start is on the bottom
        /// </summary>
        public bool SSVFlip
        {
            // Flipping only reapplies UpdateSSV; it does not change the mixer's width, so no cells
            // are trimmed.
            get { return (bool)GetValue(SSVFlipProperty); }
            set { SetValue(SSVFlipProperty, value); }
        }

        private static void SSVFlipPropertyChanged(DependencyObject d, DependencyPropertyChangedEventArgs e)
        {
            // Update SSV when the flag changes
            var cell = (SchematicCell)d;
            cell.UpdateSSV();

            App.Shared.IsDirty = true;
        }

        /// <summary>
        /// Defines the SSVARV property
        /// </summary>
        public static readonly DependencyProperty SSVARVProperty =
            DependencyProperty.Register("SSVARV", typeof(bool), typeof(SchematicCell),
                new PropertyMetadata(false, SSVARVPropertyChanged, SSVARVPropertyCoerce));

        /// <summary>
        /// SSV property used to indicate the SSV uses
        /// two additional Cells
        /// </summary>
        public bool SSVARV
        {
            // Toggling SSVARV changes the mixer width by 2 cells, so turning it off trims the
            // freed cells just as a smaller Streams does.
            get { return (bool)GetValue(SSVARVProperty); }
            set { SetValue(SSVARVProperty, value); }
        }

        private static void SSVARVPropertyChanged(DependencyObject d, DependencyPropertyChangedEventArgs e)
        {
            // Update SSV when the SSV flag changes
            var cell = (SchematicCell)d;

            // Widths are Streams + 4 with the flag and Streams + 2 without. Example: Streams 3,
            // switching off gives TrimForSSV(7, 5), resetting Column + 5 and Column + 6; switching
            // on gives (5, 7) and trims nothing.
            int oldArv = Convert.ToBoolean(e.OldValue) ? (cell.Streams + 4) : (cell.Streams + 2);
            int newArv = Convert.ToBoolean(e.NewValue) ? (cell.Streams + 4) : (cell.Streams + 2);

            cell.TrimForSSV(oldArv, newArv);
            cell.UpdateSSV();
            
            // update the config window if there is an active cell
            if (App.Shared.ActiveCell != null && App.Shared.ActiveGrid != null)
                App.ComponentManager.SetDataCellToCompConfig(App.Shared.ActiveCell, App.Shared.ActiveGrid.SelectedCells, true);

            // Marks the project dirty whether or not a configurator refresh took place.
            App.Shared.IsDirty = true;
        }

        private static object SSVARVPropertyCoerce(DependencyObject sender, object value)
        {
            var cell = (SchematicCell)sender;

            // Prevent coerce when in the Cell object create stage
            if (cell.ParentGrid == null)
                return value;

            if (cell.Functionality == Schem.NffMixer && cell.IsMCRoot)
            {
                // 2 = ARV dummies
                bool arv = Convert.ToBoolean(value);
                // The check uses the requested flag with the current Streams. Example: Column 4,
                // Streams 3, turning SSVARV on gives 4 + 3 + 2 + 2 - 1 = 10, accepted on a
                // 10-column grid but refused on a 9-column one.
                int arvVal = arv ? 2 : 0;

                if (cell.Column + cell.Streams + 2 + arvVal - 1 > cell.ParentGrid.Columns)
                {
                    MPCMessageBox.Show(Resources.WarningMCOutsideGrid, Resources.AppName);
                    cell.NotifyPropertyChanged(SSVARVProperty);
                    return cell.SSVARV;
                }
            }

            return value;
        }

        /// <summary>
        /// Defines the SSVOutletPortType property
        /// </summary>
        public static readonly DependencyProperty SSVOutletPortTypeProperty =
            DependencyProperty.Register("SSVOutletPortType", typeof(SSVOutletTypeEnum), typeof(SchematicCell),
                new PropertyMetadata(SSVOutletTypeEnum.Open, SSVOutletPortTypePropertyChanged));

        /// <summary>
        /// SSV Outlet port type used for mixer SSV only
        /// </summary>
        public SSVOutletTypeEnum SSVOutletPortType
        {
            // An outlet type change leaves the width alone, so the mixer is re-applied without
            // trimming and the configurator is refreshed when an active cell and grid exist.
            get { return (SSVOutletTypeEnum)GetValue(SSVOutletPortTypeProperty); }
            set { SetValue(SSVOutletPortTypeProperty, value); }
        }

        private static void SSVOutletPortTypePropertyChanged(
            DependencyObject d, DependencyPropertyChangedEventArgs e)
        {
            // Update SSV when the outlet port type changes
            var cell = (SchematicCell)d;
            cell.UpdateSSV();
            
            // update the config window if there is an active cell
            if (App.Shared.ActiveCell != null && App.Shared.ActiveGrid != null)
                App.ComponentManager.SetDataCellToCompConfig(App.Shared.ActiveCell, App.Shared.ActiveGrid.SelectedCells, true);

            App.Shared.IsDirty = true;
        }

        /// <summary>
        /// Defines the SSVJumperTubeVent1 property
        /// </summary>
        public static readonly DependencyProperty SSVJumperTubeVent1Property =
            DependencyProperty.Register("SSVJumperTubeVent1", typeof(bool), typeof(SchematicCell),
                new PropertyMetadata(false, SSVJumperTubeVent1PropertyChanged));

        /// <summary>
        /// SSV Jumper Vent 1 included
        /// </summary>
        public bool SSVJumperTubeVent1
        {
            // Both jumper-tube flags only reapply UpdateSSV, which has no effect unless this cell
            // is an NffMixer root.
            get { return (bool)GetValue(SSVJumperTubeVent1Property); }
            set { SetValue(SSVJumperTubeVent1Property, value); }
        }

        private static void SSVJumperTubeVent1PropertyChanged(
            DependencyObject d, DependencyPropertyChangedEventArgs e)
        {
            // Update SSV when the SSV flag changes
            var cell = (SchematicCell)d;
            cell.UpdateSSV();
            App.Shared.IsDirty = true;
        }

        /// <summary>
        /// Defines the SSVJumperTubeVent2 property
        /// </summary>
        public static readonly DependencyProperty SSVJumperTubeVent2Property =
            DependencyProperty.Register("SSVJumperTubeVent2", typeof(bool), typeof(SchematicCell),
                new PropertyMetadata(false, SSVJumperTubeVent2PropertyChanged));

        /// <summary>
        /// SSV Jumper Vent 2 included
        /// </summary>
        public bool SSVJumperTubeVent2
        {
            get { return (bool)GetValue(SSVJumperTubeVent2Property); }
            set { SetValue(SSVJumperTubeVent2Property, value); }
        }

        private static void SSVJumperTubeVent2PropertyChanged(
            DependencyObject d, DependencyPropertyChangedEventArgs e)
        {
            // Update SSV when the SSV flag changes
            var cell = (SchematicCell)d;
            cell.UpdateSSV();
            App.Shared.IsDirty = true;
        }

        #endregion

        #endregion   // dependency properties

        #region revisit DependencyObject
        /// <summary>
        /// Overrides default ParentGrid to make sure cell value is coerced when the parent gets changed
        /// This requires the ParentGrid to know about the project via the ParentProject value
        /// </summary>
        [XmlIgnore]
        public override SchematicGrid ParentGrid
        {
            get
            {
                return base.ParentGrid;
            }
            set
            {
                base.ParentGrid = value;
                // Functionality coercion is skipped while ParentGrid is null, so a value assigned
                // before the grid is known is first checked here; if it does not fit the new grid,
                // the warning appears now and the coercion keeps the previously effective value.
                CoerceValue(FunctionalityProperty);  // force coerce when parent is changed
            }
        }
        #endregion

        #region Member Functions

        /// <summary>
        /// Updates the UI properties that use a custom binding
        /// </summary>
        public void RefreshUIBindings()
        {
            // Raises change notifications for both properties without changing either value;
            // TrimForMC, TrimForSSV, UpdateMC, UpdateSSV, Reset and the inline start and end
            // callbacks call it after altering a cell.
            NotifyPropertyChanged(SchematicCell.FunctionalityProperty);
            NotifyPropertyChanged(SchematicCell.CompSymbolNameProperty);
        }


        /// <summary>
        /// Cleanup function to reset the MCE when the size changes. This is done to
        /// prevent an MCE overlapping another MCE and uncouple it.
        /// If you are reducing the size only
        /// </summary>
        /// <param name="oldValue">Old value for the Positions property</param>
        /// <param name="newValue">New value for the Positions property</param>
        private void TrimForMC(int oldValue, int newValue)
        {
            // Only shrinking needs work; rows added by growing are filled in by UpdateMC
            // afterwards.
            if (oldValue > newValue)
            {
                for (int pos = newValue; pos <= oldValue - 1; pos++)
                {
                    // Offset 0 is the root itself and is never reset from here; it would only be
                    // reached if newValue were 0.
                    if (pos != 0)
                    {
                        var cell = (ParentGrid.Cell(Row + pos, Column)) as SchematicCell;
                        // Reset(false) clears the row without redirecting to the root, and
                        // deselecting keeps the removed row out of the current selection.
                        cell.Reset(false);
                        cell.IsSelected = false;
                        cell.RefreshUIBindings();
                    }
                }
            }
        }

        /// <summary>
        /// Cleanup function to reset the SSV when the size changes. This is done to
        /// prevent a SSV overlapping another MCE and uncouple it.
        /// </summary>
        /// <param name="oldValue">Old value for the # of Streams property</param>
        /// <param name="newValue">New value for the # of Streams property</param>
        private void TrimForSSV(int oldValue, int newValue)
        {
            // Same as TrimForMC but along the row: offsets newValue to oldValue - 1 are the
            // columns to the right of the root that no longer belong to the mixer.
            if (oldValue > newValue)
            {
                for (int stream = newValue; stream <= oldValue - 1; stream++)
                {
                    if (stream != 0)
                    {
                        var cell = (ParentGrid.Cell(Row, Column + stream)) as SchematicCell;
                        cell.Reset(false);
                        cell.IsSelected = false;
                        cell.RefreshUIBindings();
                    }
                }
            }
        }
        /// <summary>
        /// Updates the cells containing a MCE schematic. This might be resized.
        /// </summary>
        private void UpdateMC()
        {
            if(this.ParentGrid==null)
                return;

            if (!IsMCRoot)
                return;

            if (Functionality != Schem.MultiComponent)
                return;

            // Offset 0 is the root itself, so it also receives a fresh MCRoot and its own
            // Functionality, which fires no change because the value is the same.
            for (int cellNum = 0; cellNum <= Positions - 1; cellNum++)
            {
                if (Row + cellNum > ParentGrid.Rows)
                    return;
                var cell = (ParentGrid.Cell(Row + cellNum, Column)) as SchematicCell;
                // MCRoot is set before Functionality so that, when the tail cell's functionality
                // coercion runs, the cell already knows it is not the root and skips the
                // grid-bounds checks.
                cell.MCRoot = new RowCol { Row = Row, Column = Column };
                // Tail cells copy the root's selection so the whole group is selected or
                // deselected as one.
                cell.IsSelected = IsSelected;
                cell.Functionality = Functionality;
                cell.RefreshUIBindings();
            }
        }

        /// <summary>
        /// Updates the cells containing a DM Mixer schematic. This might be resized.
        /// </summary>
        private void UpdateSSV()
        {
            if(this.ParentGrid==null)
                return;

            if (!IsMCRoot)
                return;

            if (Functionality != Schem.NffMixer)
                return;

            // Example: Streams 3 with SSVARV set covers 3 + 2 + 2 = 7 cells, Column through Column
            // + 6, each pointed at the root at (Row, Column).
            int arvPins = SSVARV ? 2 : 0;

            for (int cellNum = 0; cellNum <= Streams + 2 + arvPins - 1; cellNum++)
            {
                if (Column + cellNum > ParentGrid.Columns)
                    return;
                var cell = (ParentGrid.Cell(Row, Column + cellNum)) as SchematicCell;
                cell.MCRoot = new RowCol { Row = Row, Column = Column };
                cell.IsSelected = IsSelected;
                cell.Functionality = Functionality;
                cell.RefreshUIBindings();
            }
        }

        /// <summary>
        /// Intercept the IsSelected changed event so when the root of a MC/SSV is the one being selected
        /// all the cells in the MC/SSV get selected.
        /// </summary>
        /// <param name="sender">The SchematicCell that changed</param>
        /// <param name="e"></param>
        void SchematicCell_IsSelectedChanged(object sender, EventArgs e)
        {
            // Selection changes flow both ways: the root pushes its state to every tail cell, and
            // a tail cell pushes it to the root, whose own handler then passes it on to the whole
            // group.
            if (Functionality == Schem.MultiComponent)
            {
                if (this.IsMCRoot)
                {
                    // Starts at 1 because offset 0 is this root; the loop runs Positions - 1
                    // times, once per tail row.
                    for (int mcCell = 1; mcCell <= Positions - 1; mcCell++)
                    {
                        ParentGrid.Cell(Row + mcCell, Column).IsSelected = IsSelected;
                    }
                }
                else
                {
                    var cell = (ParentGrid.Cell(MCRoot.Row, MCRoot.Column)) as SchematicCell;
                    cell.IsSelected = IsSelected;
                }
            }
            else if (Functionality == Schem.NffMixer)
            {
                if (this.IsMCRoot)
                {
                    int arvPins = SSVARV ? 2 : 0;
                    // The mixer tail is Streams + 2 + arvPins - 1 cells to the right of the root,
                    // the same width UpdateSSV uses.
                    for (int mcCell = 1; mcCell <= Streams + 2 + arvPins - 1; mcCell++)
                    {
                        ParentGrid.Cell(Row, Column + mcCell).IsSelected = IsSelected;
                    }
                }
                else
                {
                    var cell = (ParentGrid.Cell(MCRoot.Row, MCRoot.Column)) as SchematicCell;
                    cell.IsSelected = IsSelected;
                }
            }
        }

        /// <summary>
        /// Validates if a cell is part of an Inline Manifold.
        /// If a cell has its functionality changed and it no longer matches the criteria for an Inline Manifold
        /// its part of the In-line manifold will be deleted
        /// </summary>
        private void ValidateInlineManifold()
        {
            //cell is start or end of a Inline Manifold Spool
            if (IsInlineEnd || IsInlineStart)
            {
                // If the Functionality doesn't allow it to be a part of a Inline Manifold, it will be deleted
                if (!this.Functionality.IsValidForInlineManifold())
                {
                    // Start and end cells are tested with IsValidForInlineManifold; the message
                    // offers only an OK button, so the user cannot cancel the removal.
                    MPCMessageBox.Show(
                        String.Format(Resources.InlineManifoldWillBeDeleted, Row.ToString(), Column.ToString()),
                        Resources.AppName, MessageBoxButton.OK);

                    // DeleteInlineManifold walks the column from this cell to the opposite end and
                    // clears the spool flags; component data on those cells stays as it is.
                    DeleteInlineManifold();
                }
            }
                // this cells might be a middle cell in a Inline Manifold
            else if (IsInlineThru)
            {
                // If the Functionality doesn't allow it to be a part of a Inline Manifold, it will be deleted
                if (this.Functionality.IsConnectedToManifold())
                {
                    // Through cells use a different test from the ends: they are treated as
                    // breaking the spool when their new functionality is connected to a manifold.
                    MPCMessageBox.Show(
                        String.Format(Resources.InlineManifoldWillBeDeleted, Row.ToString(), Column.ToString()),
                        Resources.AppName, MessageBoxButton.OK);

                    DeleteInlineManifold();
                }
            }
        }

        /// <summary>
        /// Deletes the Inline Manifold for the current cell. All Cells in an InlineManifold are deleted
        /// </summary>
        public void DeleteInlineManifold()
        {
            // Check if this cell is an Inline Manifold Start, End or Thru,
            // and clear the inline flags of all spool cells
            if (IsInlineStart)
            {
                // This cell's own flag is cleared first; its change callback refreshes bindings
                // and marks the project dirty before the walk starts.
                IsInlineStart = false;

                int NextCell = 1;

                // Walks down the column: through cells are cleared, and the first end cell is
                // cleared and ends the walk. Example: start at row 2, through at rows 3 and 4, end
                // at row 5 clears rows 3, 4 and 5 and returns. Any other cell on the way is passed
                // over, and the walk stops after the last grid row.
                while (Row + NextCell <= ParentGrid.Rows)
                {
                    var cell = (ParentGrid.Cell(Row + NextCell, Column) as SchematicCell);

                    if (cell.IsInlineThru)
                    {
                        cell.IsInlineThru = false;
                    }
                    else if (cell.IsInlineEnd)
                    {
                        cell.IsInlineEnd = false;

                        // End of inline manifold, break the loop
                        return;
                    }

                    NextCell++;
                }
            }
            else if (IsInlineEnd)
            {
                IsInlineEnd = false;

                int NextCell = 1;

                // Mirror of the downward walk: from an end cell it moves up, clearing through
                // cells until it meets the start, and stops after row 1.
                while (Row - NextCell >= 1)
                {
                    var cell = (ParentGrid.Cell(Row - NextCell, Column) as SchematicCell);

                    if (cell.IsInlineThru)
                    {
                        cell.IsInlineThru = false;
                    }
                    else if (cell.IsInlineStart)
                    {
                        cell.IsInlineStart = false;

                        // End of inline manifold, break the loop
                        return;
                    }

                    NextCell++;
                }
            }
            else if (IsInlineThru)
            {
                int NextCell = 1;

                // A through cell deletes the spool from its start, the first start above it,
                // whose downward walk also clears this cell.
                while (Row - NextCell >= 1)
                {
                    var cell = (ParentGrid.Cell(Row - NextCell, Column) as SchematicCell);

                    if (cell.IsInlineStart)
                    {
                        cell.DeleteInlineManifold();
                        return;
                    }

                    NextCell++;
                }
            }
        }

        /// <summary>
        /// Resets all the properties of a cell c
        /// </summary>
        /// <param name="fromUI">
        /// Bool that indicates the Reset() called came from the UI.
        /// Certain operations need to be performed if this flag is set.
        /// </param>
        public void Reset(bool fromUI)
        {
            // If this cell is part of a MC or SSV and is not MCRoot/SSVRoot
            // reset the Root first, which will then reset this cell if its from the UI
            if (MCRoot != null && this.IsMCRoot == false)
            {
                // A tail cell reset from the UI is redirected to its root so the whole group is
                // cleared together; Reset(false) calls from the trim and tail loops clear only
                // this cell.
                if (fromUI)
                {
                    var mcCell = (ParentGrid.Cell(MCRoot.Row, MCRoot.Column)) as SchematicCell;
                    mcCell.Reset(true);
                    return;
                }
            }

            // Save off some values so our loops get the right sizes
            bool isMCRoot = IsMCRoot;
            // These values are captured before ClearValue returns them to their defaults
            // (Positions and Streams 1, SSVARV false, Functionality NotSet), because the tail
            // loops below need the group's old size and kind.
            int Positions = this.Positions;
            int Streams = this.Streams;
            bool ssvArv = this.SSVARV;
            Schem prevFuncenality = this.Functionality;

            // Each ClearValue fires that property's change callback when the value actually
            // changes, so clearing ComponentName, Functionality and the MC properties can run
            // coercions and configurator updates partway through the reset.
            ClearValue(ActuatorProperty);
            ClearValue(CommonPortProperty);
            ClearValue(ComponentDescriptionProperty);
            ClearValue(ComponentFlowSourceProperty);
            ClearValue(ComponentLabelProperty);
            ClearValue(ComponentNameProperty);
            ClearValue(CompSymbolNameProperty);
            ClearValue(ControlPortProperty);
            ClearValue(CvProperty);
            Fields.Clear();     // need to do this independent of the properties
            // Functionality and MCRoot are cleared before Positions and Streams, so those
            // properties' change callbacks find a cell that is no longer a MultiComponent or
            // NffMixer root and do no trimming of their own.
            ClearValue(FunctionalityProperty);
            ClearValue(InletFlowSourceProperty);
            ClearValue(InlineFlowSourceProperty); 
            // Clear keeps the same collection instance, so anything bound to InvalidReasons stays
            // attached.
            InvalidReasons.Clear(); // need to do this independent of the properties
            ClearValue(InsideColorProperty);
            ClearValue(IOFittingProperty);
            ClearValue(IsControlComponentProperty);
            ClearValue(IsFlowSourceProperty);
            ClearValue(IsInlineEndProperty);
            ClearValue(IsInlineStartProperty);
            ClearValue(IsManifoldSpoolProperty);
            ClearValue(IsMixingProperty); 
            ClearValue(ManifoldFlowSourceProperty); 
            ClearValue(MCDownstreamFunctionalityProperty);
            ClearValue(MCDownstreamPortProperty);
            ClearValue(MCRootProperty);
            ClearValue(MCUpstreamFunctionalityProperty);
            ClearValue(MCUpstreamPortProperty);
            ClearValue(MPCFlowDirectionProperty); 
            ClearValue(NormallyOpenProperty); 
            ClearValue(OpenProperty);
            ClearValue(OutletFlowSourceProperty);
            ClearValue(OutsideColorProperty);
            ClearValue(PNProperty);
            ClearValue(PositionsProperty);
            ClearValue(SSVARVProperty);
            ClearValue(SSVFlipProperty);
            ClearValue(SSVOutletPortTypeProperty);
            ClearValue(SSVJumperTubeVent1Property);
            ClearValue(SSVJumperTubeVent2Property);
            ClearValue(StreamsProperty);
            ClearValue(ValidProperty);
            ClearValue(VolumeProperty);
            ClearValue(WeightProperty);

            // Bindings are refreshed once after every value is back at its default.
            RefreshUIBindings();

            // If this is a MC/SSV root and from the UI,
            // reset that tail of the MC/SSV 
            if (isMCRoot && fromUI)
            {

                // Uses the saved functionality, since Functionality itself is NotSet by now.
                if (prevFuncenality == Schem.MultiComponent)
                {
                    // Example: a 4-position stack rooted at row 2 resets rows 3, 4 and 5.
                    for (int posNum = 1; posNum <= Positions - 1; posNum++)
                    {
                        var cell = (ParentGrid.Cell(Row + posNum, Column)) as SchematicCell;
                        // MCRoot is cleared before the tail's reset so the tail no longer points
                        // at this root, and Reset(false) on it does not redirect back here.
                        cell.MCRoot = null;
                        cell.Reset(false);
                    }
                }
                else if (prevFuncenality == Schem.NffMixer)
                {
                    // Mixer tails use the saved SSVARV and Streams: Streams 2 with SSVARV set
                    // covers Column through Column + 5.
                    int arvPins = ssvArv ? 2 : 0;
                    for (int posNum = 0; posNum <= Streams + 2 + arvPins - 1; posNum++)
                    {
                        var cell = (ParentGrid.Cell(Row, Column + posNum)) as SchematicCell;
                        cell.MCRoot = null;
                        cell.Reset(false);
                    }
                }
            }
        }

        /// <summary>
        /// Clones this cell over to the target cell
        /// </summary>
        /// <param name="target">The cell that will receive everything in this cell</param>
        public void CloneTo(SchematicCell target, RowCol mcRoot)
        {
            // Functionality and ComponentName are copied first because their change callbacks
            // clear and reload component data on the target; Fields is copied further down so
            // those callbacks cannot wipe the copied entries.
            target.Functionality = this.Functionality;
            target.ComponentName = this.ComponentName;
            // MCRoot is set before Positions, Streams and SSVARV, so the target's IsMCRoot,
            // computed from its own Row and Column against mcRoot, decides whether their coercions
            // apply grid bounds and whether the group is spread on the target grid.
            target.MCRoot = mcRoot;
            target.ComponentLabel = this.ComponentLabel;
            target.InsideColor = this.InsideColor;
            target.IsFlowSource = this.IsFlowSource;
            target.IsInlineEnd = this.IsInlineEnd;
            target.IsInlineStart = this.IsInlineStart;
            target.IsInlineThru = this.IsInlineThru;
            target.MCDownstreamFunctionality = this.MCDownstreamFunctionality;
            target.MCDownstreamPort = this.MCDownstreamPort;
            target.MCUpstreamFunctionality = this.MCUpstreamFunctionality;
            target.MCUpstreamPort = this.MCUpstreamPort;
            target.MPCFlowDirection = this.MPCFlowDirection;
            target.Open = this.Open;
            target.OutletFlowSource = this.OutletFlowSource;
            target.OutsideColor = this.OutsideColor;
            target.Positions = this.Positions;
            target.SSVARV = this.SSVARV;
            target.SSVFlip = this.SSVFlip;
            target.SSVOutletPortType = this.SSVOutletPortType;
            target.SSVJumperTubeVent1 = this.SSVJumperTubeVent1;
            target.SSVJumperTubeVent2 = this.SSVJumperTubeVent2;
            target.Streams = this.Streams;

            // Copy the fields over instead of using the reference because
            // they will be the same object and change when either change
            target.Fields.Clear();
            // Entries are added by reference, so a value that is itself a mutable object is still
            // shared between the two cells.
            foreach (KeyValuePair<string, object> dObject in this.Fields)
            {
                target.Fields.Add(dObject.Key, dObject.Value);
            }

            target.Actuator = this.Actuator;
            target.CommonPort = this.CommonPort;
            target.ComponentDescription = this.ComponentDescription;
            target.ComponentSupplier = this.ComponentSupplier;
            // Copying CompSymbolName runs UpdateMC on the target, which spreads a MultiComponent
            // root across its Positions rows in the target grid.
            target.CompSymbolName = this.CompSymbolName;
            target.ControlPort = this.ControlPort;
            target.IOFitting = this.IOFitting;
            target.IsControlComponent = this.IsControlComponent;
            target.NormallyOpen = this.NormallyOpen;
            target.PN = this.PN;
            target.Volume = this.Volume;
            target.Cv = this.Cv;
            target.Weight = this.Weight;
        }

        /// <summary>
        /// Clone this cell and return it
        /// </summary>
        /// <param name="row">Cell's row value in the clone</param>
        /// <param name="column">Cell's column value in the clone</param>
        /// <param name="parentGrid">The new parent grid of the cell clone</param>
        /// <returns></returns>
        public SchematicCell Clone(int row, int column,
            SchematicGrid parentGrid, RowCol mcRoot)
        {
            // The cell is constructed with the target row, column and grid, then receives every
            // copied value through CloneTo.
            var clone = new SchematicCell(row, column, parentGrid);

            this.CloneTo(clone, mcRoot);

            return clone;
        }

        /// <summary>
        /// Clone this cell to a new parent grid
        /// </summary>
        /// <param name="target">The cell that will be the target for the clone</param>
        /// <param name="parentGrid">The new parent grid of the cell clone</param>
        /// <returns></returns>
        public SchematicCell CloneTo(SchematicCell target,
            SchematicGrid parentGrid, RowCol mcRoot)
        {
            // ParentGrid is set before copying so the target's coercions check against the new
            // grid; the setter also re-coerces the target's existing Functionality.
            target.ParentGrid = parentGrid;
            this.CloneTo(target, mcRoot);
            return target;
        }

        #endregion Member Functions

        #region Constructor

        /// <summary>
        /// Constructs a SchematicCell with the given row, column and parent grid
        /// </summary>
        /// <param name="row">Row of the cell</param>
        /// <param name="column">Column of the cell</param>
        /// <param name="parentGrid">Parent grid of type SchematicGrid</param>
        public SchematicCell(Int32 row, Int32 column, SchematicGrid parentGrid)
            : base(row, column, parentGrid)
        {
            // Both constructors share Initialize, so cells created through the parameterless
            // constructor, as XmlSerializer requires, also get the selection handler and their own
            // InvalidReasons list.
            Initialize();
        }

        /// <summary>
        /// Default constructor.
        /// </summary>
        public SchematicCell()
            : base()
        {
            Initialize();
        }

        private void Initialize()
        {
            // The cell listens to its own IsSelectedChanged event, which is how selecting any cell
            // of a group selects the whole group.
            this.IsSelectedChanged += new EventHandler(SchematicCell_IsSelectedChanged);
            // Set through the key because the property is read-only; without this call
            // InvalidReasons would be null and Reset's Clear call would throw.
            SetValue(InvalidReasonsKey, new ObservableCollection<String>());
        }
        #endregion   
        public string Name
        {
            get
            {
                // Example: the cell at row 5, column 7 in the grid at index 2 of its project's
                // Grids gives "2_5_7", and a cell with no grid gives "5_7"; being get-only, Name
                // is left out of XML serialization.
                var res = "";
                if (ParentGrid != null)
                {
                    var id = ParentGrid.ParentProject.Grids.IndexOf(ParentGrid);
                    res = id.ToString() + "_";
                }
                res += Row.ToString() + "_" + Column.ToString();
                return res;
            }
        }

    }

}
