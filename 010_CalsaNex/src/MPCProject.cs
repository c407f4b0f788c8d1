/*
 * Holds one project's schematic grids, its descriptive metadata and its combined bill of
 * materials, all exposed as WPF dependency properties so the UI can bind to them. Adding a grid to
 * Grids makes this project the grid's parent, and renames the grid when another grid already has
 * its name. Setting FilePath drives Name. Replacing the Grids collection, or changing Notes,
 * Author or CompanyName, marks the shared application state dirty. Validate asks every grid to
 * validate itself before Valid is computed, and Build runs Validate before filling the combined
 * BOM. Copy and Cut only record references to the active grid's selected cells; Paste clones them,
 * shifts them to the active cell and, after a cut, resets the source cells.
 */
using CalsaNexInterfaces;
using Engine;
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Collections.ObjectModel;
using System.Windows;
using System.Xml.Serialization;
using System.IO;
using System.Linq;

namespace CalsaNex
{
  [Serializable]
  public class MPCProject : DependencyObject
  {
    #region Events

    /// <summary>
    /// The NonSerialized field target keeps the event's backing delegate, and so its subscribers,
    /// out of binary serialization of the project.
    /// </summary>
    [field:NonSerialized]
    public event PropertyChangedEventHandler PropertyChanged;

    /// <summary>
    /// Raises PropertyChanged with the given name; nothing happens when no handler is attached.
    /// </summary>
    public void NotifyPropertyChanged(string propertyName)
    {
      if (PropertyChanged != null)
        PropertyChanged(this, new PropertyChangedEventArgs(propertyName));
    }

    /// <summary>
    /// Reports a dependency property by its registered name.
    /// </summary>
    public void NotifyPropertyChanged(DependencyProperty property)
    {
      NotifyPropertyChanged(property.Name);
    }

    #endregion

    #region Constructors (1)

    public MPCProject()
    {
      CombinedBOM = new ObservableCollection<BOMItem>();

      Grids = new ObservableCollection<SchematicGrid>();
      // The handler is attached only to the collection created here; a collection assigned later
      // through the Grids setter is not observed by it.
      Grids.CollectionChanged += Grids_CollectionChanged;
    }

    /// <summary>
    /// Runs for every add or replace on Grids; removals carry no NewItems and are ignored. The
    /// uniqueness check excludes the new grid itself, so only a clash with another grid triggers a
    /// rename.
    /// </summary>
    private void Grids_CollectionChanged(object sender, System.Collections.Specialized.NotifyCollectionChangedEventArgs e)
    {
      if (e.NewItems != null)
        foreach (SchematicGrid newGrid in e.NewItems)
        {
          newGrid.ParentProject = this;
          if (!IsGridNameUnique(newGrid.Name, newGrid))
            newGrid.Name = this.GetUniqueGridName(newGrid.Name, newGrid);
        }
    }

    #endregion

    #region Properties (10)

    #region Name

    /// <summary>
    /// Registered with a coerce callback, so every value assigned to Name is replaced by the
    /// coerced result.
    /// </summary>
    public static readonly DependencyProperty NameProperty =
        DependencyProperty.Register("Name", typeof(string), typeof(MPCProject), new PropertyMetadata("",
            NamePropertyChanged, new CoerceValueCallback(NamePropertyCoerce)));
    [XmlIgnore]
    public string Name
    {
      get { return (string)GetValue(NameProperty); }
      set { SetValue(NameProperty, value); }
    }


    private static void NamePropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
    {
    }

    /// <summary>
    /// Ignores the incoming value and returns FilePath's file name without extension. Example: a
    /// FilePath ending in Plant.mpc gives Name Plant, whatever string was assigned.
    /// </summary>
    private static object NamePropertyCoerce(DependencyObject sender, object value)
    {
      MPCProject p = (MPCProject)sender;
      return System.IO.Path.GetFileNameWithoutExtension(p.FilePath);
    }
    #endregion

    #region Grids

    public static readonly DependencyProperty GridsProperty =
        DependencyProperty.Register("Grids", typeof(ObservableCollection<SchematicGrid>), typeof(MPCProject),
            new PropertyMetadata(GridsPropertyChanged));

    public ObservableCollection<SchematicGrid> Grids
    {
      get { return (ObservableCollection<SchematicGrid>)GetValue(GridsProperty); }
      set { SetValue(GridsProperty, value); }
    }

    /// <summary>
    /// Fires only when the Grids collection object itself is replaced; adding or removing grids
    /// inside it does not come through here.
    /// </summary>
    private static void GridsPropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
    {
      App.Shared.IsDirty = true;
    }
    #endregion

    #region ActiveGrid

    public static readonly DependencyProperty ActiveGridProperty =
        DependencyProperty.Register("ActiveGrid", typeof(SchematicGrid), typeof(MPCProject),
            new PropertyMetadata(ActiveGridPropertyChanged));


    [XmlIgnore]
    public SchematicGrid ActiveGrid
    {
      get { return (SchematicGrid)GetValue(ActiveGridProperty); }
      set { SetValue(ActiveGridProperty, value); }
    }

    private static void ActiveGridPropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
    {
      MPCProject p = (MPCProject)obj;
    }
    #endregion

    #region Valid

    /// <summary>
    /// Defaults to true, so a project reads as valid until Validate has run.
    /// </summary>
    public static readonly DependencyProperty ValidProperty =
        DependencyProperty.Register("Valid", typeof(bool), typeof(MPCProject), new PropertyMetadata(true,
            ValidPropertyChanged));


    [XmlIgnore]
    public bool Valid
    {
      get { return (bool)GetValue(ValidProperty); }
      set { SetValue(ValidProperty, value); }
    }

    private static void ValidPropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
    {
    }
    #endregion

    #region CombinedBOM

    public static readonly DependencyProperty CombinedBOMProperty =
        DependencyProperty.Register("CombinedBOM", typeof(ObservableCollection<BOMItem>), typeof(MPCProject),
            new PropertyMetadata(CombinedBOMPropertyChanged));

    [XmlIgnore]
    public ObservableCollection<BOMItem> CombinedBOM
    {
      get { return (ObservableCollection<BOMItem>)GetValue(CombinedBOMProperty); }
      set { SetValue(CombinedBOMProperty, value); }
    }

    private static void CombinedBOMPropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
    {
    }
    #endregion

    #region Notes

    /// <summary>
    /// Unlike Name, Author and CompanyName, Notes carries no XmlIgnore, so XML serialization writes
    /// it along with Grids.
    /// </summary>
    public static readonly DependencyProperty NotesProperty =
        DependencyProperty.Register("Notes", typeof(string), typeof(MPCProject), new PropertyMetadata("-", NotesPropertyChanged));

    public string Notes
    {
      get { return (string)GetValue(NotesProperty); }
      set { SetValue(NotesProperty, value); }
    }

    private static void NotesPropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
    {
      App.Shared.IsDirty = true;
    }
    #endregion

    #region Author

    public static readonly DependencyProperty AuthorProperty =
    DependencyProperty.Register("Author", typeof(string), typeof(MPCProject), 
        new PropertyMetadata("-", AuthorPropertyChanged));

    /// <summary>
    /// Excluded from XML serialization and hidden from property browsers by Browsable(false), as
    /// CompanyName is below.
    /// </summary>
    [XmlIgnore]
    [System.ComponentModel.Browsable(false)]
    public string Author
    {
      get { return (string)GetValue(AuthorProperty); }
      set { SetValue(AuthorProperty, value); }
    }

    private static void AuthorPropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
    {
      App.Shared.IsDirty = true;
    }
    #endregion

    #region CompanyName

    public static readonly DependencyProperty CompanyNameProperty =
    DependencyProperty.Register("CompanyName", typeof(string), typeof(MPCProject), 
        new PropertyMetadata("-", CompanyNamePropertyChanged));

    [XmlIgnore]
    [System.ComponentModel.Browsable(false)]
    public string CompanyName
    {
      get { return (string)GetValue(CompanyNameProperty); }
      set { SetValue(CompanyNameProperty, value); }
    }

    private static void CompanyNamePropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
    {
      App.Shared.IsDirty = true;
    }
    #endregion

    [XmlIgnore]
    public string FilePath
    {
      get { return (string)GetValue(FilePathProperty); }
      set { SetValue(FilePathProperty, value); }
    }

    public static readonly DependencyProperty FilePathProperty =
        DependencyProperty.Register("FilePath", typeof(string), typeof(MPCProject), new PropertyMetadata("", FilePathPropertyChanged));

    /// <summary>
    /// Passes the file name with its extension to Name; the Name coerce callback then strips the
    /// extension, so Name follows FilePath.
    /// </summary>
    private static void FilePathPropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
    {
      MPCProject p = (MPCProject)obj;
      p.Name = System.IO.Path.GetFileName(e.NewValue.ToString());
    }



    #endregion Properties



    #region Methods (9)

    /// <summary>
    /// Every grid validates itself first, so each Valid flag is fresh before counting. The project
    /// is valid only when no grid reports invalid; an empty Grids collection yields true.
    /// </summary>
    public bool Validate()
    {
      foreach (SchematicGrid g in Grids)
        g.Validate();

      var invalidGrids = from g in Grids
                         where g.Valid == false
                         select g;

      Valid = invalidGrids.Count() == 0;

      return Valid;
    }

    /// <summary>
    /// The combined BOM is built even when validation fails; the caller learns the outcome only
    /// from the returned flag.
    /// </summary>
    public bool Build()
    {
      Validate();

      BOM.BuildCombinedBOM(this);

      return Valid;
    }

    /// <summary>
    /// Combines the shared results folder with Name minus any extension. Example: Name Plant gives
    /// a Plant subfolder of PathToResults.
    /// </summary>
    public string GetPathToResults()
    {
      return Path.Combine(App.Shared.PathToResults, Path.GetFileNameWithoutExtension(this.Name));
    }

    /// <summary>
    /// Counts grids with exactly this name, using ordinal case-sensitive comparison, other than
    /// grid itself. Passing the grid being renamed lets it keep its own name; a null grid is
    /// compared against every grid.
    /// </summary>
    public bool IsGridNameUnique(string gridName, SchematicGrid grid)
    {
      int matches = (from g in this.Grids
                     where g.Name == gridName &&
                     !Object.Equals(g, grid)
                     select g).Count();

      return (matches == 0);
    }

    /// <summary>
    /// A numeric suffix starting at 1 is always appended, even when the cleaned name is already
    /// free. Example: with Grid1 taken, Grid becomes Grid2. The loop ends once a free name is
    /// found, which a finite collection guarantees.
    /// </summary>
    public string GetUniqueGridName(string StartingName, SchematicGrid askingObj)
    {
      int Counter = 0;
      bool IsUnique = false;
      string NewName = "";

      // Remove invalid characters
      StartingName = Engine.UtilityFunctions.NamifyString(StartingName, "_");

      NewName = StartingName;
      while (IsUnique == false)
      {
        Counter++;
        NewName = StartingName + Counter.ToString();
        IsUnique = IsGridNameUnique(NewName, askingObj);
      }

      return NewName;
    }

    /// <summary>
    /// Read by Paste to decide whether the source cells are reset after their clones are taken.
    /// </summary>
    private ClipboardAction lastClipboardAction;

    private List<SchematicCell> m_copiedCells;
    /// <summary>
    /// Created on first access, so the list is never null.
    /// </summary>
    private List<SchematicCell> CopiedCells
    {
      get
      {
        if (m_copiedCells == null)
          m_copiedCells = new List<SchematicCell>();
        return m_copiedCells;
      }
    }

    /// <summary>
    /// Copies currently selected cells.
    /// </summary>
    public void Copy()
    {
      if (ActiveGrid == null)
        return;

      // Holds references to the live cells, not copies, so their state when Paste runs is what
      // gets pasted.
      this.CopiedCells.Clear();
      foreach (SchematicCell cell in this.ActiveGrid.SelectedCells)
      {
        this.CopiedCells.Add(cell);
      }

      this.lastClipboardAction = ClipboardAction.Copy;
    }

    /// <summary>
    /// Coppies and resets the selected cells.
    /// </summary>
    public void Cut()
    {
      if (ActiveGrid == null)
        return;

      this.CopiedCells.Clear();
      foreach (SchematicCell cell in this.ActiveGrid.SelectedCells)
      {
        this.CopiedCells.Add(cell);
      }
      // Nothing is reset here. The selected cells keep their content until Paste runs, and a Copy
      // before that Paste replaces the list and cancels the cut.
      this.lastClipboardAction = ClipboardAction.Cut;
    }

    /// <summary>
    /// Paste previously copied cells.
    /// </summary>
    public void Paste()
    {
      // Pasting needs an active grid, a target cell and something copied. After a cut-paste the
      // list is emptied, so a second Paste stops here.
      if (ActiveGrid == null || 
          ActiveGrid.ActiveCell == null ||
          CopiedCells == null ||
          CopiedCells.Count == 0 )
        return;

      // Clones are taken before any reset below, so a cut still pastes the original contents.
      List<SchematicCell> tempCells = new List<SchematicCell>();
      foreach (SchematicCell cell in this.CopiedCells)
      {
        tempCells.Add(cell.Clone(cell.Row, cell.Column, null, ((cell.MCRoot == null) ? null : new RowCol(cell.MCRoot.Row, cell.MCRoot.Column))));
      }

      // The first copied cell anchors the paste at the active cell, and the others keep their
      // offset from it. Example: cells copied from (2,3) and (2,4) and pasted at active cell (5,1)
      // give drow 3 and dcol -2, so they land at (5,1) and (5,2).
      var drow = ActiveGrid.ActiveCell.Row - tempCells[0].Row;
      var dcol = ActiveGrid.ActiveCell.Column - tempCells[0].Column;

      if (this.lastClipboardAction == ClipboardAction.Cut)
      {
        foreach (SchematicCell cell in this.CopiedCells)
        {
          // Reset(true) clears the cut source cells before the clones are written, so a paste that
          // overlaps the cut area keeps the pasted content.
          cell.Reset(true);
        }

        this.CopiedCells.Clear();
      }

      foreach (SchematicCell cell in tempCells)
      {
        int new_row = cell.Row + drow;
        int new_col = cell.Column + dcol;
        // Rows and columns are 1-based; clones that fall outside the grid are skipped without
        // error.
        if (new_row > 0 && new_row <= this.ActiveGrid.Rows &&
            new_col > 0 && new_col <= this.ActiveGrid.Columns)
        {
          SchematicCell target = this.ActiveGrid.Cell(new_row, new_col) as SchematicCell;

          RowCol newMCRoot = null;
          if (cell.MCRoot != null)
          {
            // The clone's multi-cell root moves by the same offset as the cell; a root shifted
            // below row or column 1 skips this cell.
            cell.MCRoot.Row += drow; cell.MCRoot.Column += dcol;
            newMCRoot = new RowCol(cell.MCRoot.Row, cell.MCRoot.Column);

            if (newMCRoot.Row < 1 || newMCRoot.Column < 1)
              continue;
          }

          // Writes the shifted clone into the target cell, loads configuration from the component
          // the clone names, then asks the target to refresh its bindings.
          cell.CloneTo(target, this.ActiveGrid, newMCRoot);
          App.ComponentManager.SetDataCompConfigToCells(App.ComponentManager.Components[cell.ComponentName], new ObservableCollection<SchematicCell> { cell });
          target.RefreshUIBindings();
        }
      }

      // After all cells are placed, the shared active cell's data is sent back to component
      // configuration.
      App.ComponentManager.SetDataCellToCompConfig(App.Shared.ActiveCell, new ObservableCollection<SchematicCell> { App.Shared.ActiveCell }, false);
    }
    #endregion Methods
  }
}
