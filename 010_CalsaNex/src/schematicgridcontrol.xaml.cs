/*
 * Hosts a zoomable, scrollable grid of schematic cells with row and column headers, turning mouse
 * and keyboard input into cell selections, flow-path chains and clipboard commands, and rendering
 * the grid into a paged report. Every mouse handler first converts the pointer position into a
 * 1-based row and column through GetRowAndColFromMousePos, then acts by the grid's Mode: rectangle
 * selection in schematic design, chain tracing in engineering analysis, and nothing in real view.
 * A press records origin and target corners and captures the mouse, moves redraw the selection or
 * extend the chain, and the release ends the drag, so the drag fields only hold meaning between a
 * press and its release. Panel management, renaming and clipboard actions work on
 * App.Shared.ActiveProject and its grids. The report path temporarily changes the shared active
 * grid, mode and layer settings, captures bitmaps after flushing the dispatcher, and restores the
 * saved settings at the end.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Controls.Primitives;
using System.Windows.Documents;
using System.Windows.Media;
using System.ComponentModel;
using System.Windows.Input;
using Engine;
using CalsaNexInterfaces;
namespace CalsaNex
{
    public partial class SchematicGridControl : UserControl, INotifyPropertyChanged
    {
        /// <summary>
        /// When set, a new click keeps the previous m_originRow/m_originCol (or one of them for
        /// header clicks), so the selection grows from the earlier anchor instead of starting over.
        /// </summary>
        private bool m_shiftKeyDown;
        /// <summary>
        /// Anchor corner of the current rectangle selection in 1-based grid coordinates, where 0
        /// stands for the header row or column; with the target corner it is passed to SelectRange.
        /// </summary>
        private int m_originRow;
        private int m_originCol;
        /// <summary>
        /// Moving corner of the selection, updated on Shift-click and while dragging; for whole-row
        /// or whole-column selection one of these is pinned to Columns or Rows.
        /// </summary>
        private int m_targetRow;
        private int m_targetCol;
        /// <summary>
        /// True between a left press that started a selection or chain and its release; mouse moves
        /// are ignored unless it is set and the left button is still down.
        /// </summary>
        private bool m_mouseDownAndValid;
        /// <summary>
        /// Decides which target coordinates a drag may change: both, only the row, only the column,
        /// or none.
        /// </summary>
        private SelectionModes m_selectionMode;
        /// <summary>
        /// Cells selected by the current drag alone, so each mouse move can clear this block before
        /// selecting the new rectangle.
        /// </summary>
        private List<ICell> m_tempSelectionBlock;
        /// <summary>
        /// Most recent cell added to the engineering analysis chain; it is the current end of the
        /// traced path and the cell that carries the active flag.
        /// </summary>
        private SchematicCell m_lastChainCell;
        /// <summary>
        /// Temporary text box that ComponentLabel_LostFocus removes from gridMain and releases.
        /// </summary>
        private TextBox m_activeComponentLabel;

        /// <summary>
        /// Kind of selection chosen by where the press landed: a cell, a row header, a column
        /// header or the top-left corner.
        /// </summary>
        private enum SelectionModes
        {
            Standard,
            Rows,
            Columns,
            All
        }

        #region registration

        public event PropertyChangedEventHandler PropertyChanged;


        /// <summary>
        /// Raises PropertyChanged for the given name; the default empty name tells WPF bindings
        /// that every property of this control may have changed.
        /// </summary>
        public void NotifyPropertyChanged(String propertyName = "")
        {
            if (PropertyChanged != null)
            {
                PropertyChanged(this, new PropertyChangedEventArgs(propertyName));
            }
        }

       
        /// <summary>
        /// Grid model shown and edited by this control; the mouse-down and mouse-move dispatchers
        /// return early while it is null.
        /// </summary>
        public static readonly DependencyProperty SchematicGridObjectProperty = DependencyProperty.Register(
                                        "SchematicGridObject", typeof(SchematicGrid),
                                        typeof(SchematicGridControl),
                                        new PropertyMetadata(SchematicGridObjectPropertyChanged));

        public SchematicGridControl()
        {
            // Makes the control its own data context so XAML bindings such as {Binding Zoom} and
            // {Binding HeaderWidth} resolve against these dependency properties.
            this.DataContext = this;
            InitializeComponent();
        }

        /// <summary>
        /// Get/set the SchematicGridObject object for this control.
        /// </summary>
        public SchematicGrid SchematicGridObject
        {
            get { return (SchematicGrid)GetValue(SchematicGridObjectProperty); }
            set
            {
                SetValue(SchematicGridObjectProperty, value);
            }
        }

        static void SchematicGridObjectPropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {
        }


        /// <summary>
        /// Unscaled cell height in device-independent units, 60 by default; the drawn size and the
        /// hit test in GetRowAndColFromMousePos both multiply it by Zoom.
        /// </summary>
        public static readonly DependencyProperty CellHeightProperty = DependencyProperty.Register(
                                       "CellHeight", typeof(double),
                                       typeof(SchematicGridControl),
                                       new PropertyMetadata(60.0, CellHeightPropertyChanged));

        /// <summary>
        /// Get/set the height of a cell
        /// </summary>
        public double CellHeight
        {
            get { return (double)GetValue(CellHeightProperty); }
            set 
            {
                SetValue(CellHeightProperty, value);
            }
        }

        static void CellHeightPropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {
        }

        /// <summary>
        /// Cell height for the real-view layout, 75 by default; its change callback does nothing,
        /// so any effect comes through bindings.
        /// </summary>
        public static readonly DependencyProperty RealViewCellHeightProperty = DependencyProperty.Register(
                                      "RealViewCellHeight", typeof(double),
                                      typeof(SchematicGridControl),
                                      new PropertyMetadata(75.0, RealViewCellHeightPropertyChanged));

        /// <summary>
        /// Get/set the height of a cell
        /// </summary>
        public double RealViewCellHeight
        {
            get { return (double)GetValue(RealViewCellHeightProperty); }
            set
            {
                SetValue(RealViewCellHeightProperty, value);
            }
        }

        static void RealViewCellHeightPropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {
        }

        /// <summary>
        /// Unscaled cell width, 60 by default, used for hit testing and by ZoomToFit.
        /// </summary>
        public static readonly DependencyProperty CellWidthProperty = DependencyProperty.Register(
                                      "CellWidth", typeof(double),
                                      typeof(SchematicGridControl),
                                      new PropertyMetadata(60.0, CellWidthPropertyChanged));

        /// <summary>
        /// Get/set the width of a cell
        /// </summary>
        public double CellWidth
        {
            get { return (double)GetValue(CellWidthProperty); }
            set 
            {
                SetValue(CellWidthProperty, value);
            }
        }

        static void CellWidthPropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {
        }

        /// <summary>
        /// Size of the header strip: in the XAML it is both the column header height and the row
        /// header width, and GetRowAndColFromMousePos treats the first HeaderWidth*Zoom units on
        /// both axes as header area.
        /// </summary>
        public static readonly DependencyProperty HeaderWidthProperty = DependencyProperty.Register(
                                      "HeaderWidth", typeof(double),
                                      typeof(SchematicGridControl),
                                      new PropertyMetadata(25.0, HeaderWidthPropertyChanged));

        /// <summary>
        /// Get/set the width of the headers
        /// </summary>
        public double HeaderWidth
        {
            get { return (double)GetValue(HeaderWidthProperty); }
            set
            {
                SetValue(HeaderWidthProperty, value);
            }
        }

        static void HeaderWidthPropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {
        }

        public static readonly DependencyProperty RowHeaderBackgroundProperty = DependencyProperty.Register(
                                      "RowHeaderBackground", typeof(Brush),
                                      typeof(SchematicGridControl),
                                      new PropertyMetadata(new SolidColorBrush(Colors.Gray), RowHeaderBackgroundPropertyChanged));

        /// <summary>
        /// Get/set the background of the row headers
        /// </summary>
        public Brush RowHeaderBackground
        {
            get { return (Brush)GetValue(RowHeaderBackgroundProperty); }
            set 
            {
                SetValue(RowHeaderBackgroundProperty, value);
            }
        }

        static void RowHeaderBackgroundPropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {
        }

        public static readonly DependencyProperty ColumnHeaderBackgroundProperty = DependencyProperty.Register(
                                      "ColumnHeaderBackground", typeof(Brush),
                                      typeof(SchematicGridControl),
                                      new PropertyMetadata(new SolidColorBrush(Colors.Gray), ColumnHeaderBackgroundPropertyChanged));

        /// <summary>
        /// Get/set the background of the column headers
        /// </summary>
        public Brush ColumnHeaderBackground
        {
            get { return (Brush)GetValue(ColumnHeaderBackgroundProperty); }
            set
            {
                SetValue(ColumnHeaderBackgroundProperty, value);
            }
        }

        static void ColumnHeaderBackgroundPropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {
        }

        public static readonly DependencyProperty HeaderForegroundProperty = DependencyProperty.Register(
                                      "HeaderForeground", typeof(Brush),
                                      typeof(SchematicGridControl),
                                      new PropertyMetadata(new SolidColorBrush(Colors.Black), HeaderForegroundPropertyChanged));

        /// <summary>
        /// Get/set the foreground of the headers
        /// </summary>
        public Brush HeaderForeground
        {
            get { return (Brush)GetValue(HeaderForegroundProperty); }
            set 
            {
                SetValue(HeaderForegroundProperty, value);
            }
        }

        static void HeaderForegroundPropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {
        }


        public static readonly DependencyProperty SelectedCellBrushProperty = DependencyProperty.Register(
                                      "SelectedCellBrush", typeof(Brush),
                                      typeof(SchematicGridControl),
                                      new PropertyMetadata(new SolidColorBrush(Colors.Orange), SelectedCellBrushPropertyChanged));

        /// <summary>
        /// Get/set the background of a selected cell
        /// </summary>
        public Brush SelectedCellBrush
        {
            get { return (Brush)GetValue(SelectedCellBrushProperty); }
            set 
            {
                SetValue(SelectedCellBrushProperty, value);
            }
        }

        static void SelectedCellBrushPropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {
        }


        public static readonly DependencyProperty ActiveCellBrushProperty = DependencyProperty.Register(
                                      "ActiveCellBrush", typeof(Brush),
                                      typeof(SchematicGridControl),
                                      new PropertyMetadata(new SolidColorBrush(Colors.Blue), ActiveCellBrushPropertyChanged));

        /// <summary>
        /// Get/set the background of the active cell
        /// </summary>
        public Brush ActiveCellBrush
        {
            get { return (Brush)GetValue(ActiveCellBrushProperty); }
            set
            {
                SetValue(ActiveCellBrushProperty, value);
            }
        }

        static void ActiveCellBrushPropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {
        }

        /// <summary>
        /// Opacity of the selection overlay, 0.3 by default, so cell content stays visible under
        /// the highlight.
        /// </summary>
        public static readonly DependencyProperty SelectionOpacityProperty = DependencyProperty.Register(
                                      "SelectionOpacity", typeof(double),
                                      typeof(SchematicGridControl),
                                      new PropertyMetadata(0.3, SelectionOpacityPropertyChanged));

        /// <summary>
        /// Get/set the opacity of a selected cell
        /// </summary>
        public double SelectionOpacity
        {
            get { return (double)GetValue(SelectionOpacityProperty); }
            set
            {
                SetValue(SelectionOpacityProperty, value);
            }
        }

        static void SelectionOpacityPropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {
        }

        public static readonly DependencyProperty GridLineBrushProperty = DependencyProperty.Register(
                                      "GridLineBrush", typeof(Brush),
                                      typeof(SchematicGridControl),
                                      new PropertyMetadata(new SolidColorBrush((Color)ColorConverter.ConvertFromString("#FF565656")), GridLineBrushPropertyChanged));

        /// <summary>
        /// Get/set the grid line brush
        /// </summary>
        public Brush GridLineBrush
        {
            get { return (Brush)GetValue(GridLineBrushProperty); }
            set
            {
                SetValue(GridLineBrushProperty, value);
                
            }
        }

        static void GridLineBrushPropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {
        }

        public static readonly DependencyProperty HeaderGridLineBrushProperty = DependencyProperty.Register(
                                      "HeaderGridLineBrush", typeof(Brush),
                                      typeof(SchematicGridControl),
                                      new PropertyMetadata(new SolidColorBrush((Color)ColorConverter.ConvertFromString("#FF565656")), HeaderGridLineBrushPropertyChanged));

        /// <summary>
        /// Get/set the header grid line brush
        /// </summary>
        public Brush HeaderGridLineBrush
        {
            get { return (Brush)GetValue(HeaderGridLineBrushProperty); }
            set
            {
                SetValue(HeaderGridLineBrushProperty, value);
            }
        }

        static void HeaderGridLineBrushPropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {
        }

        public static readonly DependencyProperty GridLineThicknessProperty = DependencyProperty.Register(
                                      "GridLineThickness", typeof(double),
                                      typeof(SchematicGridControl),
                                      new PropertyMetadata(0.2, GridLineThicknessPropertyChanged));

        public Thickness GridLineThickness
        {
            get { return (Thickness)GetValue(GridLineThicknessProperty); }
            set
            {
                SetValue(GridLineThicknessProperty, value); 
        
            }
        }

        static void GridLineThicknessPropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {
        }

        /// <summary>
        /// Scale factor applied through the LayoutTransform of the headers and the cells; every
        /// set, including the mouse wheel and ZoomToFit, passes through ZoomPropertyCoerce.
        /// </summary>
        public static readonly DependencyProperty ZoomProperty = DependencyProperty.Register(
                                      "Zoom", typeof(double),
                                      typeof(SchematicGridControl),
                                      new PropertyMetadata((double)1, ZoomPropertyChanged, new CoerceValueCallback(ZoomPropertyCoerce)));

        public double Zoom
        {
            get { return (double)GetValue(ZoomProperty); }
            set
            {
                SetValue(ZoomProperty, value);
            }
        }

        static void ZoomPropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {
        }

        /// <summary>
        /// Clamps the requested zoom to 0.3 through 5.0: 0.1 becomes 0.3, 7.0 becomes 5.0, and 1.25
        /// passes unchanged.
        /// </summary>
        static object ZoomPropertyCoerce(DependencyObject sender, object value)
        {
            var number = (double)value;

            if (number < 0.3)
                number = 0.3;
            if (number > 5.0)
                number = 5.0;

            return number;
        }

        /// <summary>
        /// When true, rows run top to bottom and columns left to right; when false,
        /// GetRowAndColFromMousePos reads rows along X and columns along Y, counting columns from
        /// the bottom.
        /// </summary>
        public static readonly DependencyProperty IsGridVerticalProperty = DependencyProperty.Register(
                                      "IsGridVertical", typeof(bool),
                                      typeof(SchematicGridControl),
                                      new PropertyMetadata(true, IsGridVerticalPropertyChanged));

        public bool IsGridVertical
        {
            get { return (bool)GetValue(IsGridVerticalProperty); }
            set
            {
                SetValue(IsGridVerticalProperty, value);
            }
        }

        static void IsGridVerticalPropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {
            // Each header strip scrolls along its own axis, so the turned grid keeps the strips and
            // trades their lists: the row headers go to the top strip, the column headers to the side.
            SchematicGridControl ctrl = (SchematicGridControl)obj;
            ctrl.ccColHeaders.Children.Clear();
            ctrl.ccRowHeaders.Children.Clear();
            ctrl.ccColHeaders.Children.Add(ctrl.IsGridVertical ? ctrl.colHeaders : ctrl.rowHeaders);
            ctrl.ccRowHeaders.Children.Add(ctrl.IsGridVertical ? ctrl.rowHeaders : ctrl.colHeaders);
        }
        #endregion registration

        /// <summary>
        /// Routes a left press by grid mode: rectangle selection in schematic design, chain start
        /// in engineering analysis; other modes such as real view ignore it.
        /// </summary>
        public void schematicGridControl_MouseLeftButtonDown(object sender, MouseButtonEventArgs e)
        {

            // A press before a grid is bound does nothing.
            if (SchematicGridObject == null) return;

            if (SchematicGridObject.Mode == GridMode.SchematicDesign)
            {
                MouseLeftButtonDownSchematicMode(sender, e);
            }
            else if (SchematicGridObject.Mode == GridMode.EngineeringAnalysis)
            {
                MouseLeftButtonDownEngAnalysisMode(sender, e);
            }
        }

        /// <summary>
        /// Mouse down event handler, initiates drag selection
        /// </summary>
        private void MouseLeftButtonDownSchematicMode(object sender, MouseButtonEventArgs e)
        {
            // Takes keyboard focus so schematicGridControl_PreviewKeyDown, which acts only while
            // the control itself is focused, receives the following Delete, clipboard and arrow
            // keys.
            this.Focus();
            if (SchematicGridObject.Mode == GridMode.RealView) return;


            // Get the row and column that the mouse is at
            int rowStart = 0;
            // Row 0 or column 0 means the press landed on a header strip, which the branches below
            // turn into whole-row, whole-column or select-all modes.
            int colStart = 0;
            GetRowAndColFromMousePos(ref rowStart, ref colStart);

            // If the Ctrl button is down, we should not unselect the previously
            // selected cells
            if (Keyboard.Modifiers != ModifierKeys.Control)
                SchematicGridObject.UnselectAllCells();

            // If shift is down when the mouse down happens, then we just changed the
            // position of the target row/col, don't change the origin at all
            if (Keyboard.Modifiers == ModifierKeys.Shift)
            {
                // Modifiers must equal Shift exactly; the cells were already cleared above because
                // Shift is not Control, and the range from the unchanged origin to this cell is
                // reselected below, keeping the selection mode of the previous press.
                m_targetCol = colStart;
                m_targetRow = rowStart;
            }
            // Clicking on the upper left corner, select all the cells
            else if (rowStart == 0 && colStart == 0)
            {
                // Corner click selects from (0,0) to (Rows, Columns); with Rows=10 and Columns=8
                // SelectRange gets 0, 0, 10, 8. A later drag changes nothing because
                // MouseMoveSchematicMode returns at once in this mode.
                m_selectionMode = SelectionModes.All;
                if (!m_shiftKeyDown)
                {
                    m_originRow = 0;
                    m_originCol = 0;
                }
                m_targetRow = SchematicGridObject.Rows;
                m_targetCol = SchematicGridObject.Columns;
            }
            // Clicking on a column header (but not row header), select the entire column
            else if (rowStart == 0 && colStart != 0)
            {
                // Column header click pins the row span from 0 to Rows so a drag only moves
                // m_targetCol; with m_shiftKeyDown the previous origin column is kept and the
                // block spans from it to the clicked column.
                m_selectionMode = SelectionModes.Columns;
                if (!m_shiftKeyDown)
                {
                    m_originRow = 0;
                    m_originCol = colStart;
                }
                else
                {
                    m_originRow = 0;
                }
                m_targetRow = SchematicGridObject.Rows;
                m_targetCol = colStart;
            }
            // Clicking on a row header (but not column header), select the entire row
            else if (rowStart != 0 && colStart == 0)
            {
                // Row header click mirrors the column case: the column span is pinned from 0 to
                // Columns and a drag only moves m_targetRow.
                m_selectionMode = SelectionModes.Rows;
                if (!m_shiftKeyDown)
                {
                    m_originRow = rowStart;
                    m_originCol = 0;
                }
                else
                {
                    m_originCol = 0;
                }
                m_targetRow = rowStart;
                m_targetCol = SchematicGridObject.Columns;
            }
            // Standard selection mode, we should select the row and col clicked
            else
            {
                // Cell click: origin and target are the same cell, giving a one-cell range until
                // the mouse moves.
                m_selectionMode = SelectionModes.Standard;
                if (!m_shiftKeyDown)
                {
                    m_originRow = rowStart;
                    m_originCol = colStart;
                }

                m_targetRow = rowStart;
                m_targetCol = colStart;
            }

            // Remember which cells were selected for later unclicking
            m_tempSelectionBlock = SchematicGridObject.SelectRange(m_originRow, m_originCol, m_targetRow, m_targetCol);

            // Capture the mouse
            Mouse.Capture(gridCellsAndHeaders, CaptureMode.Element);
            // The mouse is captured on gridCellsAndHeaders so moves and the release still reach
            // this control when the pointer leaves the grid; the move handler depends on this flag
            // and on m_tempSelectionBlock set above.
            m_mouseDownAndValid = true;

            // The second click of a double click runs the whole selection path above first, then
            // opens the editing popup for the cell.
            if (e.ClickCount == 2)
                CellDoubleClick(rowStart, colStart);

        }

        /// <summary>
        /// Mouse down event handler, starts a new engineering analysis chain
        /// </summary>
        private void MouseLeftButtonDownEngAnalysisMode(object sender, MouseButtonEventArgs e)
        {
            this.Focus();

            // Each press starts a fresh chain; the previous path is cleared before the pressed
            // cell is checked.
            SchematicGridObject.ClearEngAnalysisChain();
            

            // Get the row and column that the mouse is at
            int rowStart = 0;
            int colStart = 0;
            GetRowAndColFromMousePos(ref rowStart, ref colStart);
            // The as-cast yields null where there is no SchematicCell, and then no chain is
            // started.
            SchematicCell cell = SchematicGridObject.Cell(rowStart, colStart) as SchematicCell;

            if (cell == null)
                return;

            // Cells whose Functionality is Schem.Off cannot begin a path.
            if (cell.Functionality == Schem.Off) return;

            // The first cell becomes the whole chain, and its direction arrows are computed with
            // no previous cell.
            SetEngAnalysisActiveCell(cell);
            m_mouseDownAndValid = true;
        }

        /// <summary>
        /// A right press selects only the clicked cell unless that cell is already selected, so
        /// opening the context menu on a multi-cell selection keeps it and Cut, Copy and Delete act
        /// on all of it.
        /// </summary>
        public void schematicGridControl_MouseRightButtonDown(object sender, MouseButtonEventArgs e)
        {
            // A press before a grid is bound does nothing.
            if (SchematicGridObject == null) return;

            this.Focus();


            // Real view has no selection, so right presses there are ignored.
            if (SchematicGridObject.Mode == GridMode.RealView) return;

            // Get the row and column that the mouse is at
            int rowStart = 0;
            int colStart = 0;
            GetRowAndColFromMousePos(ref rowStart, ref colStart);

            // Don't change any selections if this cell is selected
            if (SchematicGridObject.Cell(rowStart, colStart).IsSelected) return;

            // Actually select the cell
            SchematicGridObject.UnselectAllCells();
            SchematicGridObject.Cell(rowStart, colStart).IsSelected = true;

        }


        /// <summary>
        /// Opens one of two edit popups for a double-clicked cell, placed at the mouse position
        /// within gridMain with the cell as DataContext; the four IO layouts (IO, IODown, BranchIO,
        /// IORight), the flow sources, get the IO popup, every other cell gets the component popup.
        /// </summary>
        private void CellDoubleClick(int row, int col)
        {
            // The header row or column has no cell to edit.
            if (row == 0 || col == 0) return;

            var c = (SchematicCell)SchematicGridObject.Cell(row, col);


            if (c.Functionality == Schem.IO || c.Functionality == Schem.IODown || c.Functionality == Schem.BranchIO || c.Functionality == Schem.IORight)
            {
                popupIO.DataContext = c;
                popupIO.PlacementRectangle = new Rect(Mouse.GetPosition(gridMain).X, Mouse.GetPosition(gridMain).Y, 0, 0);
                popupIO.IsOpen = true;
                // The ID text is selected and focused so typing replaces it at once.
                tbPopupIOID.SelectAll();
                tbPopupIOID.Focus();
            }
            else
            {
                popupComponent.DataContext = c;
                popupComponent.PlacementRectangle = new Rect(Mouse.GetPosition(gridMain).X, Mouse.GetPosition(gridMain).Y, 0, 0);
                popupComponent.IsOpen = true;
                tbPopupCompID.SelectAll();
                tbPopupCompID.Focus();
            }
        }

        /// <summary>
        /// LostFocus bubbles up from the popup's inner controls, so the popup closes only when
        /// keyboard focus has left all of them, not when focus moves between its own text box and
        /// check boxes.
        /// </summary>
        public void popup_LostFocus(object sender, RoutedEventArgs e)
        {
            if (!(sender as Popup).IsKeyboardFocusWithin)               
            (sender as Popup).IsOpen = false;
        }

        /// <summary>
        /// Enter in a popup text box hands focus back to the grid control, ending the edit and
        /// letting the popup's focus handling close it.
        /// </summary>
        public void m_activeComponentLabel_KeyDown(object sender, KeyEventArgs e)
        {
            if (e.Key == Key.Return)
                this.Focus();
        }

        /// <summary>
        /// Removes the temporary label from gridMain if it is still there, detaches this handler
        /// and drops the reference, so a later label starts from a null field.
        /// </summary>
        public void ComponentLabel_LostFocus(object sender, RoutedEventArgs e)
        {
            if (gridMain.Children.Contains(m_activeComponentLabel))
                gridMain.Children.Remove(m_activeComponentLabel);

            m_activeComponentLabel.LostFocus -= ComponentLabel_LostFocus;
            m_activeComponentLabel = null;
            GC.Collect();
            GC.WaitForPendingFinalizers();
        }




        /// <summary>
        /// Mouse move event handler
        /// Used to continue a drag selection
        /// </summary>
        public void schematicGridControl_MouseMove(object sender, MouseEventArgs e)
        {
            // Moves are routed by mode like presses; the handler is attached both on
            // gridCellsAndHeaders and on the control, so one move can run it twice, and the second
            // run finds the target or last chain cell unchanged and does nothing.
            if (SchematicGridObject == null) return;

            if (SchematicGridObject.Mode == GridMode.SchematicDesign)
            {
                MouseMoveSchematicMode(sender, e);
            }

            else if (SchematicGridObject.Mode == GridMode.EngineeringAnalysis)
            {
                MouseMoveEngAnalysisMode(sender, e);
            }
        }

        /// <summary>
        /// Extends the drag selection: the pointer cell becomes the target corner within the limits
        /// of the selection mode, and the selection is redrawn only when the target really changed.
        /// </summary>
        private void MouseMoveSchematicMode(object sender, MouseEventArgs e)
        {
            if (SchematicGridObject == null) return;


            if (SchematicGridObject.Mode == GridMode.RealView) return;

            // No need to check anything if the mouse isn't down
            if (!(e.LeftButton == MouseButtonState.Pressed && m_mouseDownAndValid))
                return;



            // Check what row/col we are at
            int rowEnd = 0;
            int colEnd = 0;
            GetRowAndColFromMousePos(ref rowEnd, ref colEnd);

            // Previous target, compared below so selection work happens only when the pointer
            // crosses into another cell.
            int prevTargetCol = m_targetCol;
            int prevTargetRow = m_targetRow;

            switch (m_selectionMode)
            {
                // A select-all drag has nothing left to extend.
                case SelectionModes.All:
                    return;
                case SelectionModes.Columns:
                    // Dragging onto a header strip gives 0, which is raised to 1 so the range
                    // never extends into the header row or column; dragging past the last cell is
                    // already capped by GetRowAndColFromMousePos.
                    if (colEnd < 1) colEnd = 1;
                    m_targetCol = colEnd;
                    break;
                case SelectionModes.Rows:
                    if (rowEnd < 1) rowEnd = 1;
                    m_targetRow = rowEnd;
                    break;
                case SelectionModes.Standard:
                    if (rowEnd < 1) rowEnd = 1;
                    if (colEnd < 1) colEnd = 1;
                    m_targetRow = rowEnd;
                    m_targetCol = colEnd;
                    break;
            }

            // Only update if things actually changed
            if (prevTargetRow != m_targetRow || prevTargetCol != m_targetCol)
            {
                // Remove whatever we selected last time
                if (m_tempSelectionBlock != null)
                {
                    // The old block is cleared through the grid and each cell flag is also reset,
                    // then the rectangle from the fixed origin to the new target is selected and
                    // remembered for the next move; with origin (2,3) and the target moving from
                    // (4,5) to (5,5), the block from (2,3) to (4,5) is cleared and the one from
                    // (2,3) to (5,5) selected.
                    SchematicGridObject.UnselectCells(m_tempSelectionBlock);
                    foreach (var cell in m_tempSelectionBlock)
                        cell.IsSelected = false;
                }
                m_tempSelectionBlock = SchematicGridObject.SelectRange(m_originRow, m_originCol, m_targetRow, m_targetCol);
            }
        }

        /// <summary>
        /// Grows or shrinks the flow-path chain while the left button is held: moving back onto the
        /// previous cell drops the last one, and moving onto a new cell adds it if LiveFlow allows
        /// flow from the current end into it.
        /// </summary>
        private void MouseMoveEngAnalysisMode(object sender, MouseEventArgs e)
        {
            
            if (!(e.LeftButton == MouseButtonState.Pressed && m_mouseDownAndValid))
                return;

            int rowEnd = 0;
            int colEnd = 0;
            GetRowAndColFromMousePos(ref rowEnd, ref colEnd);
            SchematicCell cell = SchematicGridObject.Cell(rowEnd, colEnd) as SchematicCell;

            if (cell == null) return;
            // Staying inside the current end cell is not a change.
            if (Object.Equals(cell, m_lastChainCell))
                return;

            if (cell.Functionality == Schem.Off) return;

            // Back-off check. With chain A, B, C and the pointer entering B, chain[1] is B, so C
            // leaves the chain and loses IsInChain, and B becomes the active end again with its
            // arrows recomputed against A.
            int chainLength = SchematicGridObject.EngAnalysisChain.Count;

            // If we backed off, make the last cell not be in the chain
            if (chainLength > 1 && Object.Equals(SchematicGridObject.EngAnalysisChain[chainLength - 2],cell))
            {
                SchematicCell toRemove = SchematicGridObject.EngAnalysisChain[chainLength - 1];
                toRemove.IsInChain = false;
                SchematicGridObject.EngAnalysisChain.Remove(toRemove);
                SetEngAnalysisActiveCell(cell);
                return;
            }

            // If the cell is already in the chain, just don't do anything
            if (SchematicGridObject.EngAnalysisChain.Contains(cell))
                return;

            // Make sure we can actually go there
            if (chainLength == 1)
            {
                // With a single-cell chain there is no cell behind the end, so null is passed as
                // the previous cell; the move is rejected when flow cannot pass from the end cell
                // into the new one.
                if (!LiveFlow.CanGoDirection(null, m_lastChainCell, cell))
                   return;
            }

            else if (chainLength > 1)
            {
                // Otherwise the direction test uses the cell before the end, the end itself and
                // the candidate, so the allowed exits can depend on where flow entered the end
                // cell.
                if (!LiveFlow.CanGoDirection(SchematicGridObject.EngAnalysisChain[chainLength - 2], m_lastChainCell, cell))
                    return;
            }

            // An accepted cell is appended as the new end of the chain.
            SetEngAnalysisActiveCell(cell);

        }

        /// <summary>
        /// Makes a cell the end of the chain: flags it as in the chain, appends it once, moves the
        /// active flag from the previous end to it, and recomputes its four direction flags against
        /// the cell behind it, which is null when the chain holds only this cell.
        /// </summary>
        private void SetEngAnalysisActiveCell(SchematicCell cell)
        {
            // Make sure it's selected, and the previous one isn't
            cell.IsInChain = true;
            // Add it to the chain
            if (!SchematicGridObject.EngAnalysisChain.Contains(cell))
                SchematicGridObject.EngAnalysisChain.Add(cell);
            // Stop the last cell selected from being "active"
            if (m_lastChainCell != null)
                m_lastChainCell.IsEngAnalysisActiveCell = false;
            m_lastChainCell = cell;
            cell.IsEngAnalysisActiveCell = true;

            // Update arrows
            SchematicCell behindCell = null;
            // The cell behind is the second to last entry, read after the append above, so for
            // chain A, B it is A.
            if (SchematicGridObject.EngAnalysisChain.Count > 1)
            {
                behindCell = SchematicGridObject.EngAnalysisChain[SchematicGridObject.EngAnalysisChain.Count - 2];
            }
            // Each flag asks LiveFlow whether flow entering from behindCell can leave toward the
            // adjacent cell on that side.
            cell.CanGoDown = LiveFlow.CanGoDirection(behindCell, cell, LiveFlow.GetAdjacentCell(cell, Side.Bottom));
            cell.CanGoLeft = LiveFlow.CanGoDirection(behindCell, cell, LiveFlow.GetAdjacentCell(cell, Side.Left));
            cell.CanGoUp = LiveFlow.CanGoDirection(behindCell, cell, LiveFlow.GetAdjacentCell(cell, Side.Top));
            cell.CanGoRight = LiveFlow.CanGoDirection(behindCell, cell, LiveFlow.GetAdjacentCell(cell, Side.Right));
        }



        /// <summary>
        /// Translate the mouse position to a row/col index
        /// if the mouse is not on the table, the return values
        /// will be set to 0
        /// </summary>
        private void GetRowAndColFromMousePos(ref int row, ref int col)
        {
            // Uses the pointer position relative to the whole control, so the header strip of
            // HeaderWidth*Zoom units lies before the cells on both axes.
            Point p = Mouse.GetPosition(this);

            // Calulate the effect of zoom on the widths
            double cellWidth = this.CellWidth * this.Zoom;
            double cellHeight = this.CellHeight * this.Zoom;
            double headerWidth = this.HeaderWidth * this.Zoom;

            // Calcutate the offset due to scrolling
            double vertOffset = scrollCells.VerticalOffset;
            // Scroll offsets are already zoomed (the zoom is a LayoutTransform on the scrolled
            // content) and are added to the pointer position before dividing by the cell size.
            double horizOffset = scrollCells.HorizontalOffset;


            // If the mouse is not in the cells, there is no valid cell for the mouse
            row = 0;
            // Example, vertical grid, Zoom 1, HeaderWidth 25, CellHeight 60, no scroll: p.Y=100
            // gives floor(75/60)+1 = row 2, while p.Y=20 lies in the header and leaves row 0.
            col = 0;

            // If the grid is verticall oriented, we need the 
            // first dimensional index to be the column,
            // and the second dimensional index to be the row
            if (IsGridVertical)
            {
                // Find the row
                if (p.Y > headerWidth)
                    row = (int)Math.Floor((p.Y - headerWidth + vertOffset) / (cellHeight)) + 1;

                // Find the column
                if (p.X > headerWidth)
                    col = (int)(Math.Floor((p.X - headerWidth + horizOffset) / (cellWidth))) + 1;
            }
            // if the grid is horizontally oriented, we need to the 
            // first dimensional index to be the row
            // and the second dimensional index to be the column
            else
            {
                // Find the row
                if (p.Y > headerWidth)
                    col = SchematicGridObject.Columns - (int)(Math.Floor((p.Y - headerWidth + vertOffset) / (cellHeight)));

                // Find the column
                if (p.X > headerWidth)
                    row = (int)(Math.Floor((p.X - headerWidth + horizOffset) / (cellWidth))) + 1;

            }

            // Results past the last cell are capped to the last row or column and negative results
            // raised to 0. In the horizontal layout columns count from the bottom: with Columns=10
            // and the numbers above, p.Y=100 gives 10-1 = column 9, and far enough down the result
            // goes negative and becomes 0.
            if (row > SchematicGridObject.Rows)
                row = SchematicGridObject.Rows;
            if (col > SchematicGridObject.Columns)
                col = SchematicGridObject.Columns;
            if (row < 0) row = 0;
            if (col < 0) col = 0;
        }

        /// <summary>
        /// Ends a drag or chain trace by releasing the capture taken on press; the selection and
        /// chain stay as they are.
        /// </summary>
        public void schematicGridControl_MouseLeftButtonUp(object sender, MouseButtonEventArgs e)
        {
           

            Mouse.Capture(null);


            m_mouseDownAndValid = false;
        }


        /// <summary>
        /// Ctrl plus wheel zooms by Delta/1000, so one notch of 120 adds or removes 0.12, with the
        /// coercion holding the result in 0.3 to 5.0; marking the event handled stops the scroll
        /// viewer from also scrolling, and without Ctrl the wheel scrolls normally.
        /// </summary>
        public void schematicGridControl_PreviewMouseWheel(object sender, MouseWheelEventArgs e)
        {

            if (Keyboard.Modifiers == ModifierKeys.Control)
            {
                this.Zoom += e.Delta / 1000.0;
                e.Handled = true;
            }
        }

        /// <summary>
        /// The separate scroll bars drive scrollCells, which then updates the headers and feeds the
        /// offset back to the bars in scrollCells_ScrollChanged; the loop ends because setting a
        /// value equal to the current one raises no new change event.
        /// </summary>
        public void vertScrollBar_ValueChanged(object sender, RoutedPropertyChangedEventArgs<Double> e)
        {
            scrollCells.ScrollToVerticalOffset(e.NewValue);

        }

        public void horizScrollBar_ValueChanged(object sender, RoutedPropertyChangedEventArgs<Double> e)
        {
            scrollCells.ScrollToHorizontalOffset(e.NewValue);
        }

        /// <summary>
        /// scrollCells is the single source of the scroll position: both header viewers and both
        /// scroll bars follow it.
        /// </summary>
        public void scrollCells_ScrollChanged(object sender, ScrollChangedEventArgs e)
        {
            scrollRowHeaders.ScrollToVerticalOffset(e.VerticalOffset);
            scrollColHeaders.ScrollToHorizontalOffset(e.HorizontalOffset);

            vertScrollBar.Value = e.VerticalOffset;
            horizScrollBar.Value = e.HorizontalOffset;
        }

        /// <summary>
        /// Scrolling a header strip directly moves the cells too, which in turn pushes the offset
        /// to the other header and the bars.
        /// </summary>
        public void scrollColHeaders_ScrollChanged(object sender, ScrollChangedEventArgs e)
        {
            scrollCells.ScrollToHorizontalOffset(e.HorizontalOffset);
        }

        public void scrollRowHeaders_ScrollChanged(object sender, ScrollChangedEventArgs e)
        {
            scrollCells.ScrollToVerticalOffset(e.VerticalOffset);
        }

        /// <summary>
        /// Creates a 10 by 10 panel in the active project and makes it the active grid, which the
        /// panel list shows as selected through its SelectedItem binding.
        /// </summary>
        public void m_btnAddPanel_Click(object sender, RoutedEventArgs e)
        {
            var grid = new SchematicGrid(App.Shared.ActiveProject);
            grid.Rows = 10;
            grid.Columns = 10;
            App.Shared.ActiveProject.Grids.Add(grid);
            App.Shared.ActiveProject.ActiveGrid = grid;
        }

        /// <summary>
        /// Removes every panel selected in the panel list from the active project.
        /// </summary>
        public void m_btnDeletePanel_Click(object sender, RoutedEventArgs e)
        {
            // Loop from highest to lowest, since we'll be invalidating the existing indexes otherwise
            for (int i = m_lbProject.SelectedItems.Count - 1; i >= 0; i--)
                App.Shared.ActiveProject.Grids.Remove(m_lbProject.SelectedItems[i] as SchematicGrid);
        }



        /// <summary>
        /// Checks IsFocused rather than focus within, so keys typed into the rename box or a popup
        /// text box never delete or paste cells; clipboard shortcuts need Ctrl alone, so
        /// Ctrl+Shift+C does nothing here.
        /// </summary>
        public void schematicGridControl_PreviewKeyDown(object sender, KeyEventArgs e)
        {
            // Don't react if we don't have focus
            if (!this.IsFocused) return;
            if (e.Key == Key.Delete) SchematicGridObject.DeleteSelectedCells();
            if (e.Key == Key.C && Keyboard.Modifiers == ModifierKeys.Control) App.Shared.ActiveProject.Copy();
            if (e.Key == Key.X && Keyboard.Modifiers == ModifierKeys.Control) App.Shared.ActiveProject.Cut();
            if (e.Key == Key.V && Keyboard.Modifiers == ModifierKeys.Control) App.Shared.ActiveProject.Paste();

            // Arrow keys move the single selected cell and are marked handled so the scroll
            // viewers and focus navigation do not also react.
            if (e.Key == Key.Right)
            {
                Move(Dock.Right);
                e.Handled = true;
            }
            if (e.Key == Key.Left)
            {
                Move(Dock.Left);
                e.Handled = true;
            }
            if (e.Key == Key.Down)
            {
                Move(Dock.Bottom);
                e.Handled = true;
            }
            if (e.Key == Key.Up)
            {
                Move(Dock.Top);
                e.Handled = true;
            }
        }

        /// <summary>
        /// Moves the selection one step from App.Shared.ActiveCell in the given direction, using
        /// Dock values only as direction names. From row 1, column 4, Dock.Top gives row 0, which
        /// fails the range check, so nothing changes; a valid step leaves exactly the new cell
        /// selected.
        /// </summary>
        private void Move(Dock d)
        {


            if (App.Shared.ActiveCell == null) return;

            int row = App.Shared.ActiveCell.Row;
            int col = App.Shared.ActiveCell.Column;
            int newRow = -1;
            int newCol = -1;

            if (d == Dock.Bottom)
            {
                newRow = row + 1;
                newCol = col;
            }

            else if (d == Dock.Left)
            {
                newRow = row;
                newCol = col - 1;
            }

            else if (d == Dock.Right)
            {
                newRow = row;
                newCol = col + 1;
            }

            else if (d == Dock.Top)
            {
                newRow = row - 1;
                newCol = col;
            }

            // Cell rows and columns run from 1 to Rows and 1 to Columns; index 0 is the header.
            if (newRow < 1 || newRow > SchematicGridObject.Rows)
                return;

            if (newCol < 1 || newCol > SchematicGridObject.Columns)
                return;

            SchematicGridObject.UnselectAllCells();
            SchematicGridObject.Cell(newRow, newCol).IsSelected = true;
        }


        /// <summary>
        /// Chooses the zoom at which the whole grid fits the control, treating the header strip as
        /// one extra cell on each axis. ActualWidth 660 with 10 columns gives 60 per slot and 60/60
        /// = 1.0; ActualHeight 550 with 10 rows gives 50 and 50/60 ≈ 0.83; the smaller, 0.83, is
        /// used so both directions fit.
        /// </summary>
        public void ZoomToFit()
        {
            if (SchematicGridObject == null) return;

            double cellsWidth = this.ActualWidth/ (SchematicGridObject.Columns+1);
            double cellsHeight = this.ActualHeight / (SchematicGridObject.Rows + 1);

            double zoomWidth = cellsWidth / this.CellWidth;
            double zoomHeight = cellsHeight / this.CellHeight;

           
            this.Zoom = zoomWidth >= zoomHeight ? zoomHeight : zoomWidth;



        }

        /// <summary>
        /// Context menu actions share the clipboard and delete operations with the keyboard
        /// shortcuts.
        /// </summary>
        public void cmiCut_Click(object sender, RoutedEventArgs e)
        {
            App.Shared.ActiveProject.Cut();
        }

        public void cmiCopy_Click(object sender, RoutedEventArgs e)
        {
            App.Shared.ActiveProject.Copy();
        }

        public void cmiPaste_Click(object sender, RoutedEventArgs e)
        {
            App.Shared.ActiveProject.Paste();
        }

        public void cmiDelete_Click(object sender, RoutedEventArgs e)
        {
            SchematicGridObject.DeleteSelectedCells();
        }

        /// <summary>
        /// Keeps a panel selected: when the selection becomes empty while panels exist, the first
        /// panel is selected again, which the two-way SelectedItem binding passes on as
        /// ActiveProject.ActiveGrid.
        /// </summary>
        public void m_lbProject_SelectionChanged(object sender, SelectionChangedEventArgs e)
        {
            if (m_lbProject.SelectedItems.Count == 0 && m_lbProject.Items.Count > 0)
                m_lbProject.SelectedValue = m_lbProject.Items[0];
        }

        /// <summary>
        /// Rename turns on EditingName for the active grid; the template's text box becomes visible
        /// and tb_IsVisibleChanged focuses it and selects its text.
        /// </summary>
        public void cmiRename_Click(object sender, RoutedEventArgs e)
        {
            if (App.Shared.ActiveGrid != null)
                App.Shared.ActiveGrid.EditingName = true;
           
        }

        /// <summary>
        /// Editing ends when the name box loses focus; the Name binding updates on every keystroke,
        /// so there is nothing left to commit.
        /// </summary>
        public void tb_LostFocus(object sender, RoutedEventArgs e)
        {
            var grid = (sender as FrameworkElement).DataContext as SchematicGrid;
            grid.EditingName = false;
        }

        /// <summary>
        /// Runs both when the box appears and when it hides; it focuses the box with both Focus and
        /// Keyboard.Focus and selects all text so typing replaces the old name.
        /// </summary>
        public void tb_IsVisibleChanged(object sender, DependencyPropertyChangedEventArgs e)
        {
            if ((sender as TextBox).Focusable)
            {
                (sender as TextBox).Focus();
                Keyboard.Focus((sender as TextBox));
                (sender as TextBox).SelectAll();
            }
        }

        /// <summary>
        /// Keyboard focus can leave without logical focus changing, for example into a menu or
        /// another focus scope, so both events end the rename.
        /// </summary>
        public void tb_LostKeyboardFocus(object sender, KeyboardFocusChangedEventArgs e)
        {
            var grid = (sender as FrameworkElement).DataContext as SchematicGrid;
            grid.EditingName = false;
        }




        #region report


        /// <summary>
        /// Builds the printable report: an overview page, then for each non-empty grid a schematic
        /// page and three layer pages, plus a ReportPageGridBOM page per grid when the project has
        /// several grids. Building the pages changes the shared active grid, its mode and the layer
        /// settings, so they are saved first and restored after.
        /// </summary>
        public FixedDocument GetFixedDocumentProjectReport(MPCProject project)
        {

            // One grid gives 1+4 = 5 pages and three grids give 1+3*5 = 16; the fifth page per
            // grid is the ReportPageGridBOM page that AddGridReportPages adds only when there is
            // more than one grid.
            int totalPages = 1; // Project page

            // One for the project diagram, four layers per grid (includes BOMNumbers in mounting block layer)
            if (project.Grids.Count == 1)
                totalPages += 4;
            else
                totalPages += project.Grids.Count * 5;


            // Saves the states so we can restore them at the end of the report
            MPCProject activeProject = App.Shared.ActiveProject;
            SchematicGrid activeGrid = App.Shared.ActiveGrid;
            GridMode mode = activeGrid.Mode;

            // Save selection/layer visibility states
            List<SchematicCell> selectedCells = SchematicGridObject.SelectedCells.ToList();
            // Layer flags and opacities are the settings AddGridReportPages overwrites.
            bool mountingBlockLayer = App.Shared.IsMountingBlockLayerVisible;
            bool manifoldLayer = App.Shared.IsManifoldLayerVisible;
            bool substrateLayer = App.Shared.IsSubstrateLayerVisible;
            bool componentLayer = App.Shared.IsComponentLayerVisible;
            bool bomLayer = App.Shared.IsBOMNumberLayerVisible;
            bool gridLayer = App.Shared.IsGridLineLayerVisible;

            double mountingBlockOp = App.Shared.MountingBlockLayerOpacity;
            double manifoldOp = App.Shared.ManifoldLayerOpacity;
            double subOp = App.Shared.SubstrateLayerOpacity;
            double compOp = App.Shared.ComponentLayerOpacity;
            double bomOp = App.Shared.BOMNumberLayerOpacity;
            double gridOp = App.Shared.GridLineLayerOpacity;

            // Cells are unselected so the selection highlight does not appear in the captured
            // images; the saved list reselects them at the end.
            SchematicGridObject.UnselectAllCells();


            // Create the new document that will hold the report
            FixedDocument fixedDoc = new FixedDocument();




            // Make a project-level overview page
            var overviewPage = new ReportPageProjectOverview();
            overviewPage.ParentProject =  project;
            // Page numbers come from the current page count, so the overview is page 1 and each
            // later page numbers itself by its position.
            overviewPage.PageNumber = fixedDoc.Pages.Count() + 1;
            overviewPage.TotalPages = totalPages.ToString();
            overviewPage.ProjectName = project.Name + ".mpcx";

            FixedPage fixedPage = new FixedPage();
            fixedPage.Children.Add(overviewPage);
            PageContent pageContent = new PageContent();
            pageContent.Child = fixedPage;
            fixedDoc.Pages.Add(pageContent);


            // For every grid, generate the needed report pages
            foreach (var grid in project.Grids)
                // Only report non-empty grids
                if (!grid.IsEmpty)
                    AddGridReportPages(ref fixedDoc, grid, totalPages);


            // Put everything back the way we found it
            App.Shared.ActiveProject = activeProject;
            // ActiveGrid is restored before its Mode, returning the grid that was shown to the
            // mode it had before the report.
            App.Shared.ActiveGrid = activeGrid;
            activeGrid.Mode = mode;
            App.Shared.IsMountingBlockLayerVisible = mountingBlockLayer;
            App.Shared.IsManifoldLayerVisible = manifoldLayer;
            App.Shared.IsSubstrateLayerVisible = substrateLayer;
            App.Shared.IsComponentLayerVisible = componentLayer;
            App.Shared.IsBOMNumberLayerVisible = bomLayer;
            App.Shared.IsGridLineLayerVisible = gridLayer;

            App.Shared.MountingBlockLayerOpacity = mountingBlockOp;
            App.Shared.ManifoldLayerOpacity = manifoldOp;
            App.Shared.SubstrateLayerOpacity = subOp;
            App.Shared.ComponentLayerOpacity = compOp;
            App.Shared.BOMNumberLayerOpacity = bomOp;
            App.Shared.GridLineLayerOpacity = gridOp;


            // Reselects the cells saved before the report, undoing UnselectAllCells.
            foreach (var cell in selectedCells)
                cell.IsSelected = true;

            // Return the fixed document holding the report
            return fixedDoc;

        }


        /// <summary>
        /// Adds one grid's pages in order after making it the active grid; each view is changed
        /// through App.Shared, then Flush lets the UI apply it before GetReportView captures the
        /// control. Layers are switched off one after another, so each page shows the layers of the
        /// page before it minus one.
        /// </summary>
        private void AddGridReportPages(ref FixedDocument fixedDoc, SchematicGrid grid, int totalPages)
        {
            #region tableview report

            App.Shared.ActiveGrid = grid;

            FixedPage fixedPage = null;
            PageContent pageContent = null;


            // Extra page if a project has multiple grids
            if (grid.ParentProject.Grids.Count > 1)
            {
                // For tableview
                var tablePage = new ReportPageGridBOM();
                // This page exists only for multi-grid projects, matching the page count in
                // GetFixedDocumentProjectReport.
                tablePage.ParentGrid = App.Shared.ActiveGrid;
                tablePage.PageNumber = fixedDoc.Pages.Count() + 1;
                tablePage.TotalPages = totalPages.ToString();
                tablePage.ProjectName = grid.ParentProject.Name + ".mpcx";

                fixedPage = new FixedPage();
                fixedPage.Children.Add(tablePage);
                pageContent = new PageContent();
                pageContent.Child = fixedPage;
                fixedDoc.Pages.Add(pageContent);
            }

            #endregion

            #region schematic view only report

            // We need to go back to schematic mode for these, so they get report the way they look when being schematic
            App.Shared.ActiveGrid.Mode = GridMode.SchematicDesign;

            // Flush waits for the mode change to be laid out and rendered before the image is
            // taken; without it the capture could show the previous mode.
            Flush();

            // For the schematic view
            var schemPage = new ReportPageGrid();
            schemPage.ParentGrid = App.Shared.ActiveGrid;
            schemPage.PageNumber = fixedDoc.Pages.Count() + 1;
            schemPage.ProjectName = grid.ParentProject.Name + ".mpcx";
            schemPage.TotalPages = totalPages.ToString();
            // GetReportView scrolls the cells to the top left before capturing.
            schemPage.ImageContent = GetReportView();
            schemPage.ImgDescription = CalsaNex.Properties.Resources.SchematicDiagram;

            fixedPage = new FixedPage();
            fixedPage.Children.Add(schemPage);
            pageContent = new PageContent();
            pageContent.Child = fixedPage;
            fixedDoc.Pages.Add(pageContent);
            #endregion

            #region report all layers on by default

            // Go back to real view
            App.Shared.ActiveGrid.Mode = GridMode.RealView;
            // All layers, including BOM numbers, are made visible at opacity 1 for the first
            // real-view page; the grid line layer is left as the user had it.
            App.Shared.IsBOMNumberLayerVisible = true;
            App.Shared.IsMountingBlockLayerVisible = true;
            App.Shared.IsManifoldLayerVisible = true;
            App.Shared.IsSubstrateLayerVisible = true;
            App.Shared.IsComponentLayerVisible = true;
            App.Shared.BOMNumberLayerOpacity = 1;
            App.Shared.MountingBlockLayerOpacity = 1;
            App.Shared.ManifoldLayerOpacity = 1;
            App.Shared.SubstrateLayerOpacity = 1;
            App.Shared.ComponentLayerOpacity = 1;

            Flush();

            // For "all layers on" report
            var allPage = new ReportPageGrid();
            allPage.ParentGrid = App.Shared.ActiveGrid;
            allPage.PageNumber = fixedDoc.Pages.Count() + 1;
            allPage.ProjectName = grid.ParentProject.Name + ".mpcx";
            allPage.TotalPages = totalPages.ToString();
            allPage.ImageContent = GetReportView();
            allPage.ImgDescription = CalsaNex.Properties.Resources.ComponentLayer;

            fixedPage = new FixedPage();
            fixedPage.Children.Add(allPage);
            pageContent = new PageContent();
            pageContent.Child = fixedPage;
            fixedDoc.Pages.Add(pageContent);
            #endregion

            #region report component layer off

            // With the component layer off, the layer below it shows, and the page is labelled
            // with the substrate layer text.
            App.Shared.IsComponentLayerVisible = false;
            Flush();

            // For the "component layer off" page
            var componentOffPage = new ReportPageGrid();
            componentOffPage.ParentGrid = App.Shared.ActiveGrid;
            componentOffPage.PageNumber = fixedDoc.Pages.Count() + 1;
            componentOffPage.ProjectName = grid.ParentProject.Name + ".mpcx";
            componentOffPage.TotalPages = totalPages.ToString();
            componentOffPage.ImageContent = GetReportView();
            componentOffPage.ImgDescription = CalsaNex.Properties.Resources.SubstrateLayer;

            fixedPage = new FixedPage();
            fixedPage.Children.Add(componentOffPage);
            pageContent = new PageContent();
            pageContent.Child = fixedPage;
            fixedDoc.Pages.Add(pageContent);
            #endregion

            #region report substrate layer off

            // With components and substrate both off, the manifold and mounting block layers, with
            // BOM numbers still on, form the last page for this grid.
            App.Shared.IsSubstrateLayerVisible = false;
            Flush();

            // For the "substrate layer off" page
            var substrateOffPage = new ReportPageGrid();
            substrateOffPage.ParentGrid = App.Shared.ActiveGrid;
            substrateOffPage.PageNumber = fixedDoc.Pages.Count() + 1;
            substrateOffPage.ProjectName = grid.ParentProject.Name + ".mpcx";
            substrateOffPage.TotalPages = totalPages.ToString();
            substrateOffPage.ImageContent = GetReportView();
            substrateOffPage.ImgDescription = CalsaNex.Properties.Resources.ManifoldAndMountingBlockLayer;

            fixedPage = new FixedPage();
            fixedPage.Children.Add(substrateOffPage);
            pageContent = new PageContent();
            pageContent.Child = fixedPage;
            fixedDoc.Pages.Add(pageContent);
            #endregion
        }

        /// <summary>
        /// Renders the current view into a 2 by 2 grid of images: column headers top right, row
        /// headers bottom left, cells bottom right, and the top-left corner empty. The images are
        /// snapshots, so the result does not change when the control changes later.
        /// </summary>
        public UIElement GetReportView()
        {
            // Make a grid that holds the row headers and the cells
            
            /*   Grid              |   ColHeader
             * ---------------------------------------
             *   RowHeader          |    SchematicGrid
             * 
             */

            // Make sure the grid is scrolled all the way to upper left
            scrollCells.ScrollToVerticalOffset(0);
            scrollCells.ScrollToHorizontalOffset(0);
            // Flush lets the scroll change take effect before the bitmaps are made.
            Flush();

            // Holds the row header and schematic grid aligned in the correct form
            Grid alignedGrid = new Grid();


            // Row 1 is basically a spacer for column headers. We need Auto size on both columns
            // since we don't know which will have the larger width, row headers or cells
            ColumnDefinition colDefinition = new ColumnDefinition();
            // Auto-sized rows and columns take the size of their images, keeping the header images
            // lined up with the cell image.
            colDefinition.Width = new GridLength(0, GridUnitType.Auto);
            alignedGrid.ColumnDefinitions.Add(colDefinition);
            colDefinition = new ColumnDefinition();
            colDefinition.Width = new GridLength(0, GridUnitType.Auto);
            alignedGrid.ColumnDefinitions.Add(colDefinition);

            RowDefinition rowDefinition = new RowDefinition();
            rowDefinition.Height = new GridLength(0, GridUnitType.Auto);
            alignedGrid.RowDefinitions.Add(rowDefinition);
            rowDefinition = new RowDefinition();
            rowDefinition.Height = new GridLength(0, GridUnitType.Auto);
            alignedGrid.RowDefinitions.Add(rowDefinition);


            // At 96 DPI one bitmap pixel equals one device-independent unit, so each Image can use
            // the bitmap's Width and Height as its display size.
            double res = 96; // 96 DPI

            // DesiredSize includes the Zoom LayoutTransform, so the snapshots are taken at the
            // current zoom.
            ImageSource image = Engine.UtilityFunctions.GetBitmapFromUIElement(ccRowHeaders, ccRowHeaders.DesiredSize.Width, ccRowHeaders.DesiredSize.Height, res, res);
            Image imgRowHeader = new Image();
            imgRowHeader.Source = image;
            imgRowHeader.Width = image.Width;
            imgRowHeader.Height = image.Height;

            imgRowHeader.SetValue(Grid.RowProperty, 1);
            imgRowHeader.SetValue(Grid.ColumnProperty, 0);
            alignedGrid.Children.Add(imgRowHeader);

            image = Engine.UtilityFunctions.GetBitmapFromUIElement(ccColHeaders, ccColHeaders.DesiredSize.Width, ccColHeaders.DesiredSize.Height, res, res);
            Image imgColHeader = new Image();
            imgColHeader.Source = image;
            imgColHeader.Width = image.Width;
            imgColHeader.Height = image.Height;

            imgColHeader.SetValue(Grid.RowProperty, 0);
            imgColHeader.SetValue(Grid.ColumnProperty, 1);
            alignedGrid.Children.Add(imgColHeader);

            // The cell bitmap uses the column header width and the row header height, so it covers
            // exactly the span the headers label.
            image = Engine.UtilityFunctions.GetBitmapFromUIElement(gridCells, ccColHeaders.DesiredSize.Width, ccRowHeaders.DesiredSize.Height, res, res);
            Image imgGrid = new Image();
            imgGrid.Source = image;
            imgGrid.Width = image.Width;
            imgGrid.Height = image.Height;

            imgGrid.SetValue(Grid.RowProperty, 1);
            imgGrid.SetValue(Grid.ColumnProperty, 1);
            alignedGrid.Children.Add(imgGrid);

            // Return the modified grid
            return alignedGrid;

        }

        /// <summary>
        /// Invoke blocks until the dispatcher reaches Background priority, after pending layout,
        /// render and data binding work, so changes made just before are applied when it returns.
        /// </summary>
        private void Flush()
        {
            // Just pass in an empty sub
            this.Dispatcher.Invoke((Action)DummySub, System.Windows.Threading.DispatcherPriority.Background);
        }

        /// <summary>
        /// Empty work item for Flush; only its place in the dispatcher queue matters.
        /// </summary>
        private void DummySub()
        {
        }
        #endregion report

    }
}
