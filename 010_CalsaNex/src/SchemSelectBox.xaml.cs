/*
 * Offers a drop-down picker of schematic cell functionalities. Fourteen collections of sample
 * SchematicCell objects are each built on first read. The DataContext set to the control itself
 * binds them to ItemsControls stacked in a Popup, whose IsOpen follows the ToggleButton's
 * IsChecked. Clicking an entry takes the Functionality of the cell behind it, raises
 * SelectionChanged with that Schem value and unchecks the toggle, which closes the popup. A Thumb
 * in the popup's corner changes the size of the grid that holds the list.
 */
using System;
using System.Collections.ObjectModel;
using System.Windows.Controls;
using System.Windows.Controls.Primitives;
using System.Windows.Input;
using CalsaNexInterfaces;

namespace CalsaNex
{
    public partial class SchemSelectBox : UserControl
    {
        //***** EVENTS *********
        public event SchemBoxSelectionChangedEventHandler SelectionChanged;
        /// <summary>
        /// Raises SelectionChanged with the chosen Schem value. The null check skips the call when
        /// no handler is attached, since invoking a null delegate throws a NullReferenceException.
        /// </summary>
        void OnSelectionChanged(Schem selectedFunctionality)
        {
            if (SelectionChanged != null)
            {
                SelectionChanged(selectedFunctionality);
            }
        }
        //********* END EVENTS ********

        private ObservableCollection<SchematicCell> m_TTops;
        /// <summary>
        /// Built on first read and then cached in m_TTops, so every later read, including the
        /// popup's binding, gets the same collection instance. The cells exist only to carry a
        /// Functionality: the popup template shows it and the click handler returns it. The order
        /// they are added is the order they appear in the list.
        /// </summary>
        public ObservableCollection<SchematicCell> TTops
        {
            get
            {
                if (m_TTops == null)
                {
                    m_TTops = new ObservableCollection<SchematicCell>();
                    // Each sample cell is built with 0, 0 and null and has only Functionality set;
                    // nothing in this control reads any other member of the cell.
                    m_TTops.Add(new SchematicCell(0, 0, null) {Functionality = Schem.TTopThru});
                    m_TTops.Add(new SchematicCell(0, 0, null) {Functionality = Schem.TTopLeft});
                    m_TTops.Add(new SchematicCell(0, 0, null) {Functionality = Schem.TTopRight});
                }
                return m_TTops;
            }
        }

        private ObservableCollection<SchematicCell> m_TBots;
        /// <summary>
        /// Same build-once pattern as TTops. The XAML stacks this group directly under the TTops
        /// group, and the later groups follow in the same order as the properties here.
        /// </summary>
        public ObservableCollection<SchematicCell> TBots
        {
            get
            {
                if (m_TBots == null)
                {
                    m_TBots = new ObservableCollection<SchematicCell>();
                    m_TBots.Add(new SchematicCell(0, 0, null) {Functionality = Schem.TBotThru});
                    m_TBots.Add(new SchematicCell(0, 0, null) {Functionality = Schem.TBotLeft});
                    m_TBots.Add(new SchematicCell(0, 0, null) {Functionality = Schem.TBotRight});
                }
                return m_TBots;
            }
        }

        private ObservableCollection<SchematicCell> m_ISOs;
        /// <summary>
        /// Unlike the three-entry groups, this one has four entries: forward, left, ISOOff and
        /// ISONo.
        /// </summary>
        public ObservableCollection<SchematicCell> ISOs
        {
            get
            {
                if (m_ISOs == null)
                {
                    m_ISOs = new ObservableCollection<SchematicCell>();
                    m_ISOs.Add(new SchematicCell(0, 0, null) {Functionality = Schem.IsoThru});
                    m_ISOs.Add(new SchematicCell(0, 0, null) {Functionality = Schem.Iso});
                    m_ISOs.Add(new SchematicCell(0, 0, null) {Functionality = Schem.ISOOff});
                    m_ISOs.Add(new SchematicCell(0, 0, null) {Functionality = Schem.ISONo});
                }
                return m_ISOs;
            }
        }
        private ObservableCollection<SchematicCell> m_Ends;
        /// <summary>
        /// EndNo is added first, so it heads this group in the popup.
        /// </summary>
        public ObservableCollection<SchematicCell> Ends
        {
            get
            {
                if (m_Ends == null)
                {
                    m_Ends = new ObservableCollection<SchematicCell>();
                    m_Ends.Add(new SchematicCell(0, 0, null) {Functionality = Schem.EndNo});
                    m_Ends.Add(new SchematicCell(0, 0, null) {Functionality = Schem.EndUp});
                    m_Ends.Add(new SchematicCell(0, 0, null) {Functionality = Schem.EndDown});
                }
                return m_Ends;
            }
        }

        private ObservableCollection<SchematicCell> m_IOs;
        /// <summary>
        /// Four entries; IOBasepackTube is added after the left, forward and right variants, so it
        /// ends the group.
        /// </summary>
        public ObservableCollection<SchematicCell> IOs
        {
            get
            {
                if (m_IOs == null)
                {
                    m_IOs = new ObservableCollection<SchematicCell>();
                    m_IOs.Add(new SchematicCell(0, 0, null) {Functionality = Schem.IOLeft});
                    m_IOs.Add(new SchematicCell(0, 0, null) {Functionality = Schem.IOForward});
                    m_IOs.Add(new SchematicCell(0, 0, null) {Functionality = Schem.IORight});
                    m_IOs.Add(new SchematicCell(0, 0, null) {Functionality = Schem.IOBasepackTube});
                }
                return m_IOs;
            }
        }

        private ObservableCollection<SchematicCell> m_BOWTops;
        public ObservableCollection<SchematicCell> BOWTops
        {
            get
            {
                if (m_BOWTops == null)
                {
                    m_BOWTops = new ObservableCollection<SchematicCell>();
                    m_BOWTops.Add(new SchematicCell(0, 0, null) {Functionality = Schem.BowTopThru});
                    m_BOWTops.Add(new SchematicCell(0, 0, null) {Functionality = Schem.BowTopLeft});
                    m_BOWTops.Add(new SchematicCell(0, 0, null) {Functionality = Schem.BowTopRight});
                }
                return m_BOWTops;
            }
        }

        private ObservableCollection<SchematicCell> m_BOWBots;
        public ObservableCollection<SchematicCell> BOWBots
        {
            get
            {
                if (m_BOWBots == null)
                {
                    m_BOWBots = new ObservableCollection<SchematicCell>();
                    m_BOWBots.Add(new SchematicCell(0, 0, null) {Functionality = Schem.BowBotThru});
                    m_BOWBots.Add(new SchematicCell(0, 0, null) {Functionality = Schem.BowBotLeft});
                    m_BOWBots.Add(new SchematicCell(0, 0, null) {Functionality = Schem.BowBotRight});
                }
                return m_BOWBots;
            }
        }

        private ObservableCollection<SchematicCell> m_PURGEs;
        public ObservableCollection<SchematicCell> PURGEs
        {
            get
            {
                if (m_PURGEs == null)
                {
                    m_PURGEs = new ObservableCollection<SchematicCell>();
                    m_PURGEs.Add(new SchematicCell(0, 0, null) {Functionality = Schem.PurgeThru});
                    m_PURGEs.Add(new SchematicCell(0, 0, null) {Functionality = Schem.PurgeLeft});
                    m_PURGEs.Add(new SchematicCell(0, 0, null) {Functionality = Schem.PurgeRight});
                }
                return m_PURGEs;
            }
        }

        private ObservableCollection<SchematicCell> m_THREEWAYs;
        public ObservableCollection<SchematicCell> THREEWAYs
        {
            get
            {
                if (m_THREEWAYs == null)
                {
                    m_THREEWAYs = new ObservableCollection<SchematicCell>();
                    m_THREEWAYs.Add(new SchematicCell(0, 0, null) {Functionality = Schem.ThreeWayThru});
                    m_THREEWAYs.Add(new SchematicCell(0, 0, null) {Functionality = Schem.ThreeWayLeft});
                    m_THREEWAYs.Add(new SchematicCell(0, 0, null) {Functionality = Schem.ThreeWayRight});
                }
                return m_THREEWAYs;
            }
        }

        private ObservableCollection<SchematicCell> m_MULTIs;
        /// <summary>
        /// The only two-entry group, with MULTIBotInline listed above MULTITopInline.
        /// </summary>
        public ObservableCollection<SchematicCell> MULTIs
        {
            get
            {
                if (m_MULTIs == null)
                {
                    m_MULTIs = new ObservableCollection<SchematicCell>();
                    m_MULTIs.Add(new SchematicCell(0, 0, null) {Functionality = Schem.MULTIBotInline});
                    m_MULTIs.Add(new SchematicCell(0, 0, null) {Functionality = Schem.MULTITopInline});
                }
                return m_MULTIs;
            }
        }

        private ObservableCollection<SchematicCell> m_ConnectorUps;
        public ObservableCollection<SchematicCell> ConnectorUps
        {
            get
            {
                if (m_ConnectorUps == null)
                {
                    m_ConnectorUps = new ObservableCollection<SchematicCell>();
                    m_ConnectorUps.Add(new SchematicCell(0, 0, null) {Functionality = Schem.UpThru});
                    m_ConnectorUps.Add(new SchematicCell(0, 0, null) {Functionality = Schem.UpLeft});
                    m_ConnectorUps.Add(new SchematicCell(0, 0, null) {Functionality = Schem.UpRight});
                }
                return m_ConnectorUps;
            }
        }

        private ObservableCollection<SchematicCell> m_connectorDowns;
        public ObservableCollection<SchematicCell> ConnectorDowns
        {
            get
            {
                if (m_connectorDowns == null)
                {
                    m_connectorDowns = new ObservableCollection<SchematicCell>();
                    m_connectorDowns.Add(new SchematicCell(0, 0, null) {Functionality = Schem.DownThru});
                    m_connectorDowns.Add(new SchematicCell(0, 0, null) {Functionality = Schem.DownLeft});
                    m_connectorDowns.Add(new SchematicCell(0, 0, null) {Functionality = Schem.DownRight});
                }
                return m_connectorDowns;
            }
        }

        private ObservableCollection<SchematicCell> m_connectorThrus;
        public ObservableCollection<SchematicCell> ConnectorThrus
        {
            get
            {
                if (m_connectorThrus == null)
                {
                    m_connectorThrus = new ObservableCollection<SchematicCell>();
                    m_connectorThrus.Add(new SchematicCell(0, 0, null) {Functionality = Schem.ThruThru});
                    m_connectorThrus.Add(new SchematicCell(0, 0, null) {Functionality = Schem.ThruLeft});
                    m_connectorThrus.Add(new SchematicCell(0, 0, null) {Functionality = Schem.ThruRight});
                }
                return m_connectorThrus;
            }
        }

        private ObservableCollection<SchematicCell> m_connectors;
        /// <summary>
        /// Last group in the popup stack, holding ConnectorIn, ConnectorOut and ConnectorPurge
        /// rather than left and right variants.
        /// </summary>
        public ObservableCollection<SchematicCell> Connectors
        {
            get
            {
                if (m_connectors == null)
                {
                    m_connectors = new ObservableCollection<SchematicCell>();
                    m_connectors.Add(new SchematicCell(0, 0, null) {Functionality = Schem.ConnectorIn});
                    m_connectors.Add(new SchematicCell(0, 0, null) {Functionality = Schem.ConnectorOut});
                    m_connectors.Add(new SchematicCell(0, 0, null) {Functionality = Schem.ConnectorPurge});
                }
                return m_connectors;
            }
        }
        
        
        /// <summary>
        /// Setting DataContext to the control itself makes bindings such as {Binding TTops} in the
        /// XAML resolve against this class's properties. Because it is a local value, it also keeps
        /// a DataContext inherited from the hosting view from reaching the elements inside. It is
        /// set before InitializeComponent so the bindings already have their source when the XAML
        /// elements are built.
        /// </summary>
        public SchemSelectBox()
        {
            DataContext = this;
            this.InitializeComponent();
        }

        public void popup_Opened(object sender, EventArgs e)
        {
        }

        /// <summary>
        /// sender is the Grid at the root of PopupCellTemplate, and WPF sets its DataContext to the
        /// SchematicCell item that copy of the template renders, so the cast yields the clicked
        /// entry's cell.
        /// </summary>
        public void PopupCellTemplate_MouseDown(object sender, MouseButtonEventArgs e)
        {
            SchematicCell cell = (sender as System.Windows.FrameworkElement).DataContext as SchematicCell;
            OnSelectionChanged(cell.Functionality);
            // Cleared only after the event is raised, so handlers run while the popup is still
            // open. Setting IsChecked to false then closes the popup through its IsOpen binding to
            // the toggle.
            toggle.IsChecked = false;
        }

        /// <summary>
        /// Sets the Width and Height of gridResizer, the grid that holds both the scrolling list and
        /// the thumb itself, to its rendered size plus the thumb's drag offsets.
        /// </summary>
        public void Thumb_DragDelta(object sender, DragDeltaEventArgs e) {
            // Each axis is tested on its own against the current rendered size, and a change is
            // applied only if the result stays above 10. With ActualWidth 40 and HorizontalChange
            // -35 the sum is 5, so Width is left alone, while the height may still change in the
            // same drag.
            if (gridResizer.ActualWidth + e.HorizontalChange > 10) {
                gridResizer.Width = gridResizer.ActualWidth + e.HorizontalChange;
            }
            if (gridResizer.ActualHeight + e.VerticalChange > 10) {
                gridResizer.Height = gridResizer.ActualHeight + e.VerticalChange;
            }
        }

    }
}
