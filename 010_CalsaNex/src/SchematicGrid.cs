/*
 * Holds one panel's grid of schematic cells, with its row and column headers, selection, view mode
 * and engineering-analysis totals, all as WPF dependency properties and observable collections.
 * Setting Rows or Columns rebuilds the cell list in row-major order through UpdateSize, and Cell
 * and the indexer depend on that order. Selection changes go through one event that moves
 * ActiveCell to the first selected cell, and a suspend flag lets bulk operations raise that event
 * once. Entering RealView or EngineeringAnalysis first runs a parts determination and falls back
 * to SchematicDesign if it fails. Whenever the analysis chain changes, TotalCv and TotalVolume are
 * recomputed from it.
 */
using System;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Windows;
using System.Xml.Serialization;
using System.IO;
using System.Collections.Generic;
using CalsaNexInterfaces;
using System.Linq;
using System.Collections.Specialized;

namespace CalsaNex
{
    [Serializable()]
    public class SchematicGrid : DependencyObject, INotifyPropertyChanged
    {
        #region Constructors
        /// <summary>
        /// Sets ParentProject before Initialize runs, so name-uniqueness checks against the project
        /// apply from the start.
        /// </summary>
        public SchematicGrid(MPCProject parentProject)
        {
            this.ParentProject = parentProject;
            this.Initialize();
        }

        /// <summary>
        /// With no parent project, NamePropertyCoerce accepts any name, and GetPathToResults cannot
        /// be used until ParentProject is set.
        /// </summary>
        public SchematicGrid()
        {
            this.Initialize();
        }
        #endregion

        #region NotifyPropertyChanged Event
        public event PropertyChangedEventHandler PropertyChanged;
        /// <summary>
        /// Raises PropertyChanged for the given name; coercion callbacks call it so bound editors
        /// re-read a value that was rejected or replaced.
        /// </summary>
        public void NotifyPropertyChanged(string propertyName)
        {
            if (PropertyChanged != null)
            {
                this.PropertyChanged(this, new PropertyChangedEventArgs(propertyName));
            }
        }

        public void NotifyPropertyChanged(DependencyProperty property)
        {
            this.NotifyPropertyChanged(property.Name);
        }
        #endregion

        #region SelectedCellsChanged Event
        public event EventHandler SelectedCellsChanged;
        /// <summary>
        /// Does nothing while m_suspendSelectionChanged is set, which lets bulk selection methods
        /// raise the event just once at the end.
        /// </summary>
        public void OnSelectedCellsChanged()
        {
            if (!this.m_suspendSelectionChanged && this.SelectedCellsChanged != null)
            {
                this.SelectedCellsChanged(this, new EventArgs());
            }
        }
        #endregion

        #region Private Fields
        /// <summary>
        /// Grid cells in row-major order, one per position from (1,1) to (Rows, Columns); Cell and
        /// the indexer compute flat indexes from this order.
        /// </summary>
        ObservableCollection<SchematicCell> m_schematicCells = new ObservableCollection<SchematicCell>();
        ObservableCollection<SchematicCell> m_selectedCells = new ObservableCollection<SchematicCell>();
        /// <summary>
        /// Cells chosen for engineering analysis; every change to this collection recalculates
        /// TotalCv and TotalVolume.
        /// </summary>
        ObservableCollection<SchematicCell> m_engAnlysisChain = new ObservableCollection<SchematicCell>();
        ObservableCollection<RowHeaderCell> m_rowHeaders = new ObservableCollection<RowHeaderCell>();
        ObservableCollection<ColumnHeaderCell> m_columnHeaders = new ObservableCollection<ColumnHeaderCell>();
        /// <summary>
        /// The single corner header at row 0, column 0, returned by Cell(0, 0).
        /// </summary>
        OriginHeaderCell m_originCell = new OriginHeaderCell() { Row = 0, Column = 0 };
        /// <summary>
        /// When true, OnSelectedCellsChanged returns without raising SelectedCellsChanged.
        /// </summary>
        private bool m_suspendSelectionChanged = false;
        #endregion

        #region Private Methods
        /// <summary>
        /// Shared by both constructors; it hooks every collection handler before UpdateSize adds
        /// anything, so cells created here already get their ParentGrid set.
        /// </summary>
        private void Initialize()
        {
            this.SelectedCells.CollectionChanged += this.SelectedCells_CollectionChanged;
            // The grid subscribes to its own event so ActiveCell follows the selection whenever
            // the event fires.
            this.SelectedCellsChanged += this.SchematicGrid_SelectedCellsChanged;
            this.EngAnalysisChain.CollectionChanged += this.EngAnalysisChain_CollectionChanged;
            this.SchematicCells.CollectionChanged += this.SchematicCells_CollectionChanged;
            this.RowHeaders.CollectionChanged += this.RowHeaders_CollectionChanged;
            this.ColumnHeaders.CollectionChanged += this.ColumnHeaders_CollectionChanged;
            this.PartsList = new ObservableCollection<Part>();
            this.BOM = new ObservableCollectionSortable<BOMItem>();
            // Rows and Columns still hold their default of 0 here, so this builds no cells or
            // headers until they are set.
            this.UpdateSize();
        }
        #endregion

        #region Public Properties
        /// <summary>
        /// Also true when the grid has no cells at all, because the loop then never finds a
        /// non-empty cell.
        /// </summary>
        public bool IsEmpty
        {
            get
            {
                foreach (SchematicCell cell in this.SchematicCells)
                {
                    if (!cell.IsEmpty)
                        return false;
                }
                return true;
            }
        }

        #endregion

        #region Public DependencyProperties

        [XmlElement(Order = 1)]
        public int Rows
        {
            get { return (int)GetValue(RowsProperty); }
            set { SetValue(RowsProperty, value); }
        }
        public static readonly DependencyProperty RowsProperty =
            DependencyProperty.Register("Rows", typeof(int), typeof(SchematicGrid),
                new PropertyMetadata(0, new PropertyChangedCallback(RowsPropertyChanged), new CoerceValueCallback(RowsPropertyCoerce)));

        /// <summary>
        /// Any accepted change to Rows rebuilds the cell list and headers and marks the project as
        /// changed.
        /// </summary>
        private static void RowsPropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {
            SchematicGrid schematicGrid = (SchematicGrid)obj;
            schematicGrid.UpdateSize();
            App.Shared.IsDirty = true;
        }

        /// <summary>
        /// Clamps Rows to 1 through 100, so setting 0 gives 1 and 250 gives 100; a value that is
        /// not an int returns UnsetValue, which makes WPF keep the current value.
        /// </summary>
        private static object RowsPropertyCoerce(DependencyObject sender, object value)
        {            
            if (!(value is int))
            {
                return DependencyProperty.UnsetValue;
            }
            int val = System.Convert.ToInt32(value);
            if (val < 1)
            {
                return 1;
            }
            if (val > 100)
            {
                return 100;
            }

            return value;
        }

        [XmlElement(Order = 2)]
        public int Columns
        {
            get { return (int)GetValue(ColumnsProperty); }
            set { SetValue(ColumnsProperty, value); }
        }
        public static readonly DependencyProperty ColumnsProperty =
            DependencyProperty.Register("Columns", typeof(int), typeof(SchematicGrid),
                new PropertyMetadata(0, new PropertyChangedCallback(ColumnsPropertyChanged), new CoerceValueCallback(ColumnsPropertyCoerce)));

        /// <summary>
        /// Works like RowsPropertyChanged: rebuilds cells and headers for the new width and marks
        /// the project as changed.
        /// </summary>
        private static void ColumnsPropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {
            SchematicGrid schematicGrid = (SchematicGrid)obj;
            schematicGrid.UpdateSize();
            App.Shared.IsDirty = true;
        }

        /// <summary>
        /// Same rule as RowsPropertyCoerce: Columns is clamped to 1 through 100, and values that
        /// are not ints are rejected.
        /// </summary>
        private static object ColumnsPropertyCoerce(DependencyObject sender, object value)
        {
            if (!(value is int))
            {
                return DependencyProperty.UnsetValue;
            }
            int val = System.Convert.ToInt32(value);
            if (val < 1)
            {
                return 1;
            }
            if (val > 100)
            {
                return 100;
            }

            return value;
        }

        [XmlElement(Order = 3)]
        public ObservableCollection<SchematicCell> SchematicCells
        {
            get
            {
                return this.m_schematicCells;
            }
            set
            {
                bool needsNotifyPropertyChanged = !object.Equals(this.m_schematicCells = new ObservableCollection<SchematicCell>(), value);
                this.m_schematicCells = value;
                if (needsNotifyPropertyChanged)
                {
                    this.NotifyPropertyChanged("SchematicCells");
                }
                App.Shared.IsDirty = true;
            }
        }

        /// <summary>
        /// Flat row-major access into SchematicCells; use Cell(row, col) for one-based grid
        /// coordinates.
        /// </summary>
        public SchematicCell this[int index]
        {
            get { return this.SchematicCells[index]; }
            set { this.SchematicCells[index] = value; }
        }

        [XmlElement(Order = 4)]
        public string Name
        {
            get { return (string)GetValue(NameProperty); }
            set { SetValue(NameProperty, value); }
        }
        public static readonly DependencyProperty NameProperty =
            DependencyProperty.Register("Name", typeof(string), typeof(SchematicGrid),
                new PropertyMetadata("Panel", new PropertyChangedCallback(NamePropertyChanged), new CoerceValueCallback(NamePropertyCoerce)));

        private static void NamePropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {
            App.Shared.IsDirty = true;
        }

        /// <summary>
        /// Rejects a name another grid in the parent project already uses: it warns the user,
        /// notifies bindings so the edit box shows the old name again, and returns the current
        /// name, which leaves the property unchanged.
        /// </summary>
        private static object NamePropertyCoerce(DependencyObject sender, object value)
        {
            SchematicGrid schematicGrid = sender as SchematicGrid;
            string newName = System.Convert.ToString(value);
            // With no parent project, no uniqueness check is possible, so every name is accepted.
            if (schematicGrid.ParentProject != null)
            {
                if (!(schematicGrid.ParentProject.IsGridNameUnique(newName, schematicGrid)))
                {
                    MPCMessageBox.Show(string.Format(Properties.Resources.GridNameAlreadyExistsFORMAT, value),Properties.Resources.AppName,  
                        MessageBoxButton.OK, MessageBoxImage.Warning);
                    schematicGrid.NotifyPropertyChanged(NameProperty);
                    return schematicGrid.Name;
                }
            }
            return value;
        }

        [XmlIgnore]
        public MPCProject ParentProject
        {
            get { return (MPCProject)GetValue(ParentProjectProperty); }
            set { SetValue(ParentProjectProperty, value); }
        }
        public static readonly DependencyProperty ParentProjectProperty =
            DependencyProperty.Register("ParentProject", typeof(MPCProject), typeof(SchematicGrid),
                new PropertyMetadata(new PropertyChangedCallback(ParentProjectPropertyChanged)));

        private static void ParentProjectPropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {
            SchematicGrid schematicGrid = (SchematicGrid)obj;
        }

        [XmlIgnore]
        public SchematicCell ActiveCell
        {
            get { return (SchematicCell)GetValue(ActiveCellProperty); }
            set { SetValue(ActiveCellProperty, value); }
        }
        public static readonly DependencyProperty ActiveCellProperty =
            DependencyProperty.Register("ActiveCell", typeof(SchematicCell), typeof(SchematicGrid),
                new PropertyMetadata(new PropertyChangedCallback(ActiveCellPropertyChanged)));

        /// <summary>
        /// Keeps the IsActiveCell flag on exactly the current ActiveCell by clearing it on the old
        /// cell and setting it on the new one; null on either side is skipped.
        /// </summary>
        private static void ActiveCellPropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {
            SchematicGrid schematicGrid = (SchematicGrid)obj;
            if (e.OldValue is SchematicCell)
            {
                (e.OldValue as SchematicCell).IsActiveCell = false;
            }
            if (e.NewValue is SchematicCell)
            {
                (e.NewValue as SchematicCell).IsActiveCell = true;
            }
        }

        
        [XmlIgnore]
        public bool EditingName
        {
            get { return (bool)GetValue(EditingNameProperty); }
            set { SetValue(EditingNameProperty, value); }
        }
        public static readonly DependencyProperty EditingNameProperty =
            DependencyProperty.Register("EditingName", typeof(bool), typeof(SchematicGrid),
                new PropertyMetadata(false, new PropertyChangedCallback(EditingNamePropertyChanged)));

        private static void EditingNamePropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {
            SchematicGrid schematicGrid = (SchematicGrid)obj;
        }

        /// <summary>
        /// Maps one-based grid coordinates, with row 0 and column 0 as headers, to a cell: (0,0) is
        /// the origin, row 0 gives column headers and column 0 gives row headers, each at index
        /// minus one.
        /// </summary>
        public ICell Cell(int row, int col)
        {
            if (row == 0 && col == 0)
            {
                return this.OriginCell;
            }
            if (row == 0 && col != 0)
            {
                return this.ColumnHeaders[col - 1];
            }
            if (col == 0 && row != 0)
            {
                return this.RowHeaders[row - 1];
            }

            // Row-major offset; with 3 columns, (row 2, col 3) gives 3 * 1 + 2 = 5, the sixth
            // cell.
            int index = this.Columns * (row - 1) + (col - 1);
            return this[index];
        }


        /// <summary>
        /// Gets or sets TotalCv.  This dependency property is calculated by the engineering analysis chain.
        /// </summary>
        [XmlIgnore]
        public double TotalCv
        {
            get { return (double)GetValue(TotalCvProperty); }
            set { SetValue(TotalCvProperty, value); }
        }
        public static readonly DependencyProperty TotalCvProperty =
            DependencyProperty.Register("TotalCv", typeof(double), typeof(SchematicGrid),
                new PropertyMetadata(0.0, new PropertyChangedCallback(TotalCvPropertyChanged)));

        private static void TotalCvPropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {
        }


        /// <summary>
        /// Gets or sets TotalVolume.  This dependency property is calculated by the engineering analysis chain.
        /// </summary>
        [XmlIgnore]
        public double TotalVolume
        {
            get { return (double)GetValue(TotalVolumeProperty); }
            set { SetValue(TotalVolumeProperty, value); }
        }
        public static readonly DependencyProperty TotalVolumeProperty =
            DependencyProperty.Register("TotalVolume", typeof(double), typeof(SchematicGrid),
                new PropertyMetadata(0.0, new PropertyChangedCallback(TotalVolumePropertyChanged)));

        private static void TotalVolumePropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {
        }
        #endregion

        #region Public Properties To Be Serialized
        [XmlIgnore]
        public ObservableCollection<SchematicCell> SelectedCells
        {
            get
            {
                return this.m_selectedCells;
            }
        }

        [XmlIgnore]
        public ObservableCollection<SchematicCell> EngAnalysisChain
        {
            get
            {
                return this.m_engAnlysisChain;
            }
        }

        [XmlElement(Order = 5)]
        public ObservableCollection<RowHeaderCell> RowHeaders
        {
            get { return this.m_rowHeaders; }
        }

        [XmlElement(Order = 6)]
        public ObservableCollection<ColumnHeaderCell> ColumnHeaders
        {
            get { return this.m_columnHeaders; }
        }

        [XmlIgnore]
        public OriginHeaderCell OriginCell
        {
            get { return this.m_originCell; }
        }

        [XmlIgnore]
        public ObservableCollection<Part> PartsList
        {
            get { return (ObservableCollection<Part>)GetValue(PartsListProperty); }
            set { SetValue(PartsListProperty, value); }
        }
        public static readonly DependencyProperty PartsListProperty =
            DependencyProperty.Register("PartsList", typeof(ObservableCollection<Part>), typeof(SchematicGrid),
                new PropertyMetadata(new PropertyChangedCallback(PartsListPropertyChanged)));

        private static void PartsListPropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {
        }

        [XmlIgnore]
        public ObservableCollectionSortable<BOMItem> BOM
        {
            get { return (ObservableCollectionSortable<BOMItem>)GetValue(BOMProperty); }
            set { SetValue(BOMProperty, value); }
        }
        public static readonly DependencyProperty BOMProperty =
            DependencyProperty.Register("BOM", typeof(ObservableCollectionSortable<BOMItem>), typeof(SchematicGrid),
                new PropertyMetadata(new PropertyChangedCallback(BOMPropertyChanged)));

        private static void BOMPropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {
        }

        [XmlIgnore]
        public bool LiveFlow
        {
            get { return (bool)GetValue(LiveFlowProperty); }
            set { SetValue(LiveFlowProperty, value); }
        }
        public static readonly DependencyProperty LiveFlowProperty =
            DependencyProperty.Register("LiveFlow", typeof(bool), typeof(SchematicGrid),
                new PropertyMetadata(false, new PropertyChangedCallback(LiveFlowPropertyChanged)));

        /// <summary>
        /// Switching on builds a LiveFlow for this grid and computes flow at once; switching off
        /// clears every cell's flow-source fields and mixing flag.
        /// </summary>
        private static void LiveFlowPropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {
            SchematicGrid schematicGrid = (SchematicGrid)obj;
            if (System.Convert.ToBoolean(e.NewValue))
            {
                LiveFlow flow = new LiveFlow(schematicGrid);
                flow.CalculateFlow();
            }
            else
            {
                schematicGrid.ClearFlowSources();
            }
        }

        [XmlIgnore]
        public GridMode Mode
        {
            get { return (GridMode)GetValue(ModeProperty); }
            set { SetValue(ModeProperty, value); }
        }
        public static readonly DependencyProperty ModeProperty =
            DependencyProperty.Register("Mode", typeof(GridMode), typeof(SchematicGrid),
                new PropertyMetadata(GridMode.SchematicDesign, new PropertyChangedCallback(ModePropertyChanged), new CoerceValueCallback(ModePropertyCoerce)));

        private static void ModePropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {
            SchematicGrid schematicGrid = (SchematicGrid)obj;
            // Leaving engineering analysis drops its chain and the chain's highlight.
            if ((GridMode)e.OldValue == GridMode.EngineeringAnalysis)
                schematicGrid.ClearEngAnalysisChain();
            switch (schematicGrid.Mode)
            {
                case GridMode.SchematicDesign:
                    break;
                case GridMode.BillOfMaterials:
                    break;
                case GridMode.RealView:
                    break;
                case GridMode.EngineeringAnalysis:
                    break;
                default:
                    break;
            }
        }

        /// <summary>
        /// Guards entry into the views that need a resolved parts list.
        /// </summary>
        private static object ModePropertyCoerce(DependencyObject sender, object value)
        {
            GridMode mode = (GridMode)value;
            switch (mode)
            {
                case GridMode.SchematicDesign:
                    break;
                case GridMode.BillOfMaterials:
                    break;
                case GridMode.RealView:
                // RealView falls through to this case, so both views run DetermineParts first.
                case GridMode.EngineeringAnalysis:
                    if(!(sender as SchematicGrid).DetermineParts())
                    {
                        // If parts cannot be determined, the user is told, bindings are refreshed,
                        // and the mode is forced back to SchematicDesign instead of the mode that
                        // was asked for.
                        MPCMessageBox.Show(Properties.Resources.CorrectDesignErrorsBeforeContinuing, Properties.Resources.AppName);
                        (sender as SchematicGrid).NotifyPropertyChanged(SchematicGrid.ModeProperty);
                        return CalsaNex.GridMode.SchematicDesign;
                    }
                    break;
                default:
                    break;
            }
            return value;
        }

        [XmlIgnore]
        public bool Valid
        {
            get { return (bool)GetValue(ValidProperty); }
            set { SetValue(ValidProperty, value); }
        }
        public static readonly DependencyProperty ValidProperty =
            DependencyProperty.Register("Valid", typeof(bool), typeof(SchematicGrid),
                new PropertyMetadata(true, new PropertyChangedCallback(ValidPropertyChanged)));

        private static void ValidPropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {
        }

        [XmlElement(Order = 7)]
        public string SealMaterial
        {
            get { return (string)GetValue(SealMaterialProperty); }
            set { SetValue(SealMaterialProperty, value); }
        }
        public static readonly DependencyProperty SealMaterialProperty =
            DependencyProperty.Register("SealMaterial", typeof(string), typeof(SchematicGrid),
                new PropertyMetadata(Properties.Resources.ORingFKM, new PropertyChangedCallback(SealMaterialPropertyChanged), new CoerceValueCallback(SealMaterialPropertyCoerce)));

        /// <summary>
        /// Only the two seal-material resource strings are accepted; any other string returns
        /// UnsetValue, so the current material is kept.
        /// </summary>
        private static object SealMaterialPropertyCoerce(DependencyObject sender, object value)
        {
            if ((value.ToString() != Properties.Resources.ORingFKM) && (value.ToString() != Properties.Resources.ORingKalrez))
            {
                return DependencyProperty.UnsetValue;
            }
            return value;
        }
        private static void SealMaterialPropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {
        }
        #endregion

        /// <summary>
        /// Builds the path from the parent project's results path plus this grid's Name, so
        /// ParentProject must be set.
        /// </summary>
        public string GetPathToResults()
        {
            return Path.Combine(this.ParentProject.GetPathToResults(), this.Name);
        }

        /// <summary>
        /// Clears selection on cells and both header rows, then empties SelectedCells while events
        /// are suspended, and raises SelectedCellsChanged once so ActiveCell becomes null.
        /// </summary>
        public void UnselectAllCells()
        {
            this.m_suspendSelectionChanged = true;
            foreach (ICell cell in this.SchematicCells)
                cell.IsSelected = false;
            foreach (ICell cell in this.RowHeaders)
                cell.IsSelected = false;
            foreach (ICell cell in this.ColumnHeaders)
                cell.IsSelected = false;
            this.SelectedCells.Clear();
            this.m_suspendSelectionChanged = false;
            this.OnSelectedCellsChanged();
        }

        /// <summary>
        /// Clears IsSelected on the given cells only; it raises no SelectedCellsChanged at the end
        /// and does not touch SelectedCells itself.
        /// </summary>
        public void UnselectCells(List<ICell> cellsToUnselect)
        {
            this.m_suspendSelectionChanged = true;
            foreach (ICell cell in cellsToUnselect)
            {
                cell.IsSelected = false;
            }
            this.m_suspendSelectionChanged = false;
        }

        /// <summary>
        /// Selects the inclusive rectangle between two corners in either direction and returns the
        /// cells in visit order; rows or columns of 0 bring header cells into the range through
        /// Cell.
        /// </summary>
        public List<ICell> SelectRange(int startRow, int startCol, int targetRow, int targetCol)
        {
            this.m_suspendSelectionChanged = true;
            List<ICell> result = new List<ICell>();
            // Steps up or down toward the target; from row 3 to row 1 it visits 3, 2, 1, and with
            // equal start and target it visits that one row.
            for (int row = startRow; startRow <= targetRow ? row <= targetRow : row >= targetRow; row += (startRow <= targetRow ? 1 : -1))
            {
                for (int col = startCol; startCol <= targetCol ? col <= targetCol : col >= targetCol; col += (startCol <= targetCol ? 1 : -1))
                {
                    this.Cell(row, col).IsSelected = true;
                    result.Add(this.Cell(row, col));
                }
            }
            // The event is held back until the whole rectangle is selected, so handlers run once
            // instead of once per cell.
            this.m_suspendSelectionChanged = false;
            this.OnSelectedCellsChanged();
            return result;
        }       

        /// <summary>
        /// Clearing the chain fires its CollectionChanged handler, so in EngineeringAnalysis mode
        /// the totals are recomputed over an empty chain before the IsInChain and active-end flags
        /// and selection are cleared.
        /// </summary>
        public void ClearEngAnalysisChain()
        {
            this.EngAnalysisChain.Clear();
            foreach (SchematicCell cell in this.SchematicCells)
            {
                cell.IsInChain = false;
                cell.IsEngAnalysisActiveCell = false;
            }
            this.UnselectAllCells();
        }

        /// <summary>
        /// Rebuilds SchematicCells for the current Rows and Columns, keeping cells at positions
        /// that still exist. Shrinking from 3x3 to 2x2 keeps the 4 cells in the top-left corner and
        /// drops the other 5; growing adds fresh cells only at new positions.
        /// </summary>
        public void UpdateSize()
        {
            // Skipped while a file is being opened, so the deserialized cell list is not rebuilt
            // while Rows and Columns are restored one at a time.
            if (App.Shared.IsOpeningFile)
            {
                return;
            }

            //Create temporary dictionary
            Dictionary<string, SchematicCell> tempDictionary = new Dictionary<string, SchematicCell>();
            // Indexes existing cells by "row_col" so they can be matched to positions in the new
            // size.
            foreach (SchematicCell cell in this.SchematicCells)
            {
                tempDictionary[cell.Row.ToString() + "_" + cell.Column.ToString()] = cell;
            }

            //Clear Cells
            this.UnselectAllCells();
            // Selection is cleared first, so SelectedCells and ActiveCell can never point at a
            // cell that was removed here.
            this.SchematicCells.Clear();

            //Create Cells
            for (int row = 1; row < this.Rows + 1; row++)
            {
                for (int col = 1; col < this.Columns + 1; col++)
                {
                    if (tempDictionary.ContainsKey(row.ToString() + "_" + col.ToString()))
                    {
                        this.SchematicCells.Add(tempDictionary[row.ToString() + "_" + col.ToString()]);
                    }
                    else
                    {
                        this.SchematicCells.Add(new SchematicCell(row, col, this));
                    }
                }
            }
            // Headers hold no state worth keeping, so they are always recreated; each Add also
            // sets ParentGrid and marks the project as changed through the header handlers.
            this.RowHeaders.Clear();
            this.ColumnHeaders.Clear();
            //Row Headers
            for (int i = 1; i < this.Rows + 1; i++)
            {
                this.RowHeaders.Add(new RowHeaderCell() { Row = i, Column = 0 });
            }
            //Column Headers
            for (int i = 1; i < this.Columns + 1; i++)
            {
                this.ColumnHeaders.Add(new ColumnHeaderCell() { Row = 0, Column = i });
            }
            tempDictionary.Clear();
        }

        /// <summary>
        /// Resets each selected cell with Reset(true), working from the end so the index stays in
        /// range if SelectedCells shrinks during a reset.
        /// </summary>
        public void DeleteSelectedCells()
        {
            for (int i = this.SelectedCells.Count - 1; i >= 0; i--)
            {
                this.SelectedCells[i].Reset(true);
            }
        }

        #region MPC Related Functionality
        /// <summary>
        /// Validates parts and sets grid as valid or not.
        /// 
        /// By default grid is valid.  Otherwise we only want to infer that the grid is invalid or needs more information for the user.
        /// </summary>
        public void Validate()
        {
            // Valid follows DetermineParts, so it becomes false whenever parts cannot be resolved
            // for the current design.
            this.Valid = this.DetermineParts();
        }

        /// <summary>
        /// This is the method that calls out to the external MPCConfig module to get the results of a determine parts.
        /// </summary>
        /// <returns>Returns the result of determine parts from the MPCConfig application.</returns>
        public bool DetermineParts()
        {
            // A new MPC instance is made for each call, and the result depends only on the grid
            // passed in.
            MPC mpc = new MPC();
            return mpc.DetermineParts(this);
        }

        /// <summary>
        /// This method calculates the flow of the entire grid.
        /// </summary>
        public void CalculateFlow()
        {
            // Does the same calculation as turning LiveFlow on, but leaves the LiveFlow flag as it
            // is.
            LiveFlow calc = new LiveFlow(this);
            calc.CalculateFlow();
        }

        /// <summary>
        /// Resets the fields that flow calculation fills in, leaving each cell's design unchanged.
        /// </summary>
        public void ClearFlowSources()
        {
            foreach (SchematicCell cell in this.SchematicCells)
            {
                cell.InletFlowSource = null;
                cell.OutletFlowSource = null;
                cell.ManifoldFlowSource = null;
                cell.InlineFlowSource = null;
                cell.ComponentFlowSource = null;
                cell.IsMixing = false;
            }
        }
        #endregion

        #region Event Handlers
        /// <summary>
        /// Any add, remove or reset on SelectedCells goes through the same suspend check as the
        /// bulk methods.
        /// </summary>
        private void SelectedCells_CollectionChanged(object sender, NotifyCollectionChangedEventArgs e)
        {
            this.OnSelectedCellsChanged();
        }

        /// <summary>
        /// Makes ActiveCell the first selected cell, or null when nothing is selected; the equality
        /// check avoids setting the value again when it has not changed.
        /// </summary>
        private void SchematicGrid_SelectedCellsChanged(object sender, EventArgs e)
        {
            if (this.SelectedCells.Count > 0)
            {
                if (!object.Equals(this.ActiveCell, this.SelectedCells[0]))
                    this.ActiveCell = this.SelectedCells[0];
            }
            else if (this.ActiveCell != null)
            {
                this.ActiveCell = null;
            }
        }

        /// <summary>
        /// Added headers are given this grid as their parent; the dirty flag is set for every
        /// change, removals included.
        /// </summary>
        private void ColumnHeaders_CollectionChanged(object sender, NotifyCollectionChangedEventArgs e)
        {
            App.Shared.IsDirty = true;
            if (e.NewItems != null)
            {
                foreach (ICell cell in e.NewItems)
                {
                    cell.ParentGrid = this;
                }
            }
        }

        private void RowHeaders_CollectionChanged(object sender, NotifyCollectionChangedEventArgs e)
        {
            App.Shared.IsDirty = true;
            if (e.NewItems != null)
            {
                foreach (ICell cell in e.NewItems)
                {
                    cell.ParentGrid = this;
                }
            }
        }

        /// <summary>
        /// Every cell added, whether on load, on resize or by assignment through the indexer, is
        /// given this grid as its parent.
        /// </summary>
        private void SchematicCells_CollectionChanged(object sender, NotifyCollectionChangedEventArgs e)
        {
            App.Shared.IsDirty = true;
            if (e.NewItems != null)
            {
                foreach (ICell cell in e.NewItems)
                {
                    cell.ParentGrid = this;
                }
            }
        }

        /// <summary>
        /// Computes chain-wide Cv and operating volume, but only in EngineeringAnalysis mode; in
        /// other modes changes to the chain leave both totals as they were.
        /// </summary>
        private void EngAnalysisChain_CollectionChanged(object sender, NotifyCollectionChangedEventArgs e)
        {
            const double standardComponenetCv = 0.16;
            const double standardComponenetOperatingVolume = 0.029;
            const double standardManifoldThruOperatingVolume = 0.034;
            List<RowCol> countedRoots = new List<RowCol>();

            if (this.Mode != GridMode.EngineeringAnalysis)
            {
                return;
            }
            //Calculate chain wide Cv
            double totalInverseSqCv = 0;
            foreach (SchematicCell cell in this.EngAnalysisChain)
            {
                // Manifold cells sharing one MCRoot count once: the first one met in the chain is
                // used, and later ones with the same root are skipped.
                if ((cell.Functionality == Schem.Manifold) | (cell.Functionality == Schem.ManifoldWithStandardPressureZone))
                {
                    if (countedRoots.Where(rc => rc.Row == cell.MCRoot.Row && rc.Column == cell.MCRoot.Column).Count() > 0)
                    {
                        continue;
                    }
                    else
                    {
                        countedRoots.Add(cell.MCRoot);
                    }
                }
                // A cell with Cv 0 makes this term infinite, which drives TotalCv to 0.
                totalInverseSqCv += Math.Pow(1 / cell.Cv, 2);
                // Component-ready cells also add a standard component of Cv 0.16 in series.
                if (Utils.IsComponentReady(cell.Functionality))
                {
                    totalInverseSqCv += Math.Pow(1 / standardComponenetCv, 2);
                }
            }

            // An empty chain, or one where every cell was skipped, leaves the sum at 0, so TotalCv
            // becomes positive infinity.
            this.TotalCv = 1 / Math.Sqrt(totalInverseSqCv);

            //Calculate chain wide Volume

            countedRoots.Clear();
            // The volume pass restarts manifold de-duplication with the same first-occurrence rule
            // as the Cv pass.
            double totalOperatingVolume = 0;
            foreach (SchematicCell cell in this.EngAnalysisChain)
            {
                if ((cell.Functionality == Schem.Manifold) | (cell.Functionality == Schem.ManifoldWithStandardPressureZone))
                {
                    if (countedRoots.Where(rc => rc.Row == cell.MCRoot.Row && rc.Column == cell.MCRoot.Column).Count() > 0)
                    {
                        continue;
                    }
                    else
                    {
                        countedRoots.Add(cell.MCRoot);
                    }
                }
                // Example: a component-ready cell of volume 0.1 adds 0.1 + 0.029 = 0.129.
                totalOperatingVolume += cell.Volume;

                if (Utils.IsComponentReady(cell.Functionality))
                {
                    totalOperatingVolume += standardComponenetOperatingVolume;
                }
                // Left or right manifold ends add half of the standard through-manifold volume
                // (0.017); a through manifold adds all 0.034.
                if (Utils.IsManifoldLeftOrRight(cell.Functionality))
                {
                    totalOperatingVolume += standardManifoldThruOperatingVolume / 2;
                }
                else if (Utils.IsManifoldThru(cell.Functionality))
                {
                    totalOperatingVolume += standardManifoldThruOperatingVolume;
                }
            }

            this.TotalVolume = totalOperatingVolume;
        }
        #endregion
    }
}
