/*
 * Keeps a bill of materials as three linked parts: a list of typed column definitions, a master
 * list of known items keyed by the ID column, and a DataTable whose columns are rebuilt from those
 * definitions. A change to the column list, or to any single column, fires handlers that first
 * rebuild every master-list row to the current columns and then rebuild the table's columns, so
 * the definitions always drive the other two. AddItem fills table rows by copying a master-list
 * row, or by calling rule methods by name on the parent configurator. EditItem and RemoveItem
 * change table rows by ID. Most failures are shown in a modal message box, after which the method
 * returns null or returns early.
 */
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Data;
using System.Linq;
using System.Diagnostics;
using System.Reflection;
using System.Collections.Specialized;
using System.Windows.Media;

namespace Engine
{
    public class OutputBOM : GenericOutput
    {
        /// <summary>
        /// Live BOM table. UpdateTableStructure replaces its whole column set whenever Columns
        /// changes, so a column added to it directly is lost at the next rebuild.
        /// </summary>
        DataTable m_table;
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        public DataTable Table
        {
            get
            {
                return m_table;
            }
        }

        /// <summary>
        /// Column definitions that drive both the master-list cells and the table columns. The
        /// first two are the ID and Unit Qty columns, which the constructor adds and which are not
        /// user-defined.
        /// </summary>
        ObservableCollectionItemEvents<BOMColumn> m_columns;
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.Both, 100)]
        public ObservableCollectionItemEvents<BOMColumn> Columns
        {
            get
            {
                return (m_columns);
            }
            set
            {
                m_columns.CollectionChanged -= new NotifyCollectionChangedEventHandler(Columns_CollectionChanged);
                m_columns.ItemChanged -= new ObservableCollectionItemEvents<BOMColumn>.ItemChangedDelagate(Columns_ItemChanged);
                m_columns = value;
                m_columns.CollectionChanged += new NotifyCollectionChangedEventHandler(Columns_CollectionChanged);
                m_columns.ItemChanged += new ObservableCollectionItemEvents<BOMColumn>.ItemChangedDelagate(Columns_ItemChanged);
                NotifyPropertyChanged("Columns");
            }
        }

        /// <summary>
        /// Known items that AddItem looks up by the ID column's value. Each row holds one cell per
        /// column definition. There is no setter, and UpdateMasterListStructure rebuilds the rows
        /// in place.
        /// </summary>
        ObservableCollectionItemEvents<MasterListRow> m_masterList;
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.Both, 200)]
        public ObservableCollectionItemEvents<MasterListRow> MasterList
        {
            get
            {
                return (m_masterList);
            }
        }

        ObservableCollection<StartingBOMItem> m_startingBOM;
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.Both, 300)]
        public ObservableCollection<StartingBOMItem> StartingBOM
        {
            get
            {
                return (m_startingBOM);
            }
            set
            {
                m_startingBOM = value;
                NotifyPropertyChanged("StartingBOM");
            }
        }

        public OutputBOM(ConfiguratorProject parentConfigurator, string name) :
            base(parentConfigurator, name, Engine.OutputType.OutputBOM)
        {
            m_table = new DataTable();
            m_columns = new ObservableCollectionItemEvents<BOMColumn>();
            m_masterList = new ObservableCollectionItemEvents<MasterListRow>();
            m_startingBOM = new ObservableCollection<StartingBOMItem>();

            // The handlers are attached before AddSystemColumns so that each system column added
            // there already triggers the master-list and table rebuild. In the other order, Table
            // would start with no columns.
            this.Columns.CollectionChanged += new NotifyCollectionChangedEventHandler(Columns_CollectionChanged);
            this.Columns.ItemChanged += new ObservableCollectionItemEvents<BOMColumn>.ItemChangedDelagate(Columns_ItemChanged);
            AddSystemColumns();
        }

        /// <summary>
        /// ID and Unit Qty are always present because AddItem, RemoveItem and EditItem find rows by
        /// ID, and AddItem accumulates quantities in Unit Qty as a double.
        /// </summary>
        private void AddSystemColumns()
        {
            //add the 'always included' System columns
            this.Columns.Add(new BOMColumn()
            {
                ParentOutputBOM = this,
                ColumnName = Engine.Properties.Resources.BOMColNameID,
                DataType = typeof(string),
                Description = Engine.Properties.Resources.BOMColDescID,
                Expression = "",
                UserDefined = false
            });

            this.Columns.Add(new BOMColumn()
            {
                ParentOutputBOM = this,
                ColumnName = Engine.Properties.Resources.BOMColNameUnitQty,
                DataType = typeof(double),
                Description = Engine.Properties.Resources.BOMColDescUnitQty,
                Expression = "",
                UserDefined = false
            });
        }

        /// <summary>
        /// Each Add below fires Columns_CollectionChanged, so one call rebuilds the master list and
        /// the table six times.
        /// </summary>
        public void AddStandardEditableColumns()
        {
            this.Columns.Add(new BOMColumn()
            {
                ParentOutputBOM = this,
                ColumnName = Engine.Properties.Resources.BOMColNamePN,
                DataType = typeof(string),
                Description = Engine.Properties.Resources.BOMColDescPN,
                Expression = "",
                UserDefined = true
            });

            this.Columns.Add(new BOMColumn()
            {
                ParentOutputBOM = this,
                ColumnName = Engine.Properties.Resources.BOMColNameMPN,
                DataType = typeof(string),
                Description = Engine.Properties.Resources.BOMColDescMPN,
                Expression = "",
                UserDefined = true
            });

            this.Columns.Add(new BOMColumn()
            {
                ParentOutputBOM = this,
                ColumnName = Engine.Properties.Resources.BOMColNameDescription,
                DataType = typeof(string),
                Description = Engine.Properties.Resources.BOMColDescDescription,
                Expression = "",
                UserDefined = true
            });

            this.Columns.Add(new BOMColumn()
            {
                ParentOutputBOM = this,
                ColumnName = Engine.Properties.Resources.BOMColNameUnitOfMeasure,
                DataType = typeof(string),
                Description = Engine.Properties.Resources.BOMColDescUnitOfMeasure,
                Expression = "",
                UserDefined = true
            });

            this.Columns.Add(new BOMColumn()
            {
                ParentOutputBOM = this,
                ColumnName = Engine.Properties.Resources.BOMColNameUnitCost,
                DataType = typeof(decimal),
                Description = Engine.Properties.Resources.BOMColDescUnitCost,
                Expression = "",
                UserDefined = true
            });

            // Total Cost carries a DataColumn expression, so the table computes it for each row
            // from the columns named in the expression, and the column is read-only. AddItem skips
            // it, and an EditItem on it ends in the error dialog. It is added last so the columns
            // its expression names already exist when UpdateTableStructure adds the columns in
            // list order.
            this.Columns.Add(new BOMColumn()
            {
                ParentOutputBOM = this,
                ColumnName = Engine.Properties.Resources.BOMColNameTotalCost,
                DataType = typeof(decimal),
                Description = Engine.Properties.Resources.BOMColDescTotalCost,
                Expression = "[Unit Cost] * [Unit Qty]",
                UserDefined = true
            });
        }

        /// <summary>
        /// Any change to the column list, including removals and resets, rebuilds the master list
        /// first and then the table.
        /// </summary>
        void Columns_CollectionChanged(object sender, NotifyCollectionChangedEventArgs e)
        {
            if (e.Action == NotifyCollectionChangedAction.Add)
            {
                if (e.NewItems == null || e.NewItems.Count == 0)
                    return;

                // Only the first added item is checked. On a clash it is renamed to the next free
                // default name before the rebuild, so it does not share a name, ignoring case,
                // with an existing column.
                BOMColumn xbc = (BOMColumn)e.NewItems[0];
                Debug.Assert(xbc != null);
                if (!IsNameUnique(xbc.ColumnName, xbc))
                    xbc.ColumnName = GetUniqueBOMColumnName(xbc);
            }

            UpdateMasterListStructure();
            UpdateTableStructure();
        }

        /// <summary>
        /// Any property change on any column, such as a rename or a type change, triggers the same
        /// full rebuild as a change to the list.
        /// </summary>
        void Columns_ItemChanged(BOMColumn item, string propertyName)
        {
            UpdateMasterListStructure();
            UpdateTableStructure();
        }

        /// <summary>
        /// Tries the default column name with suffix 1, then 2, then 3 and so on, and returns the
        /// first name IsNameUnique accepts. If the names ending in 1 and 2 are taken, it returns
        /// the one ending in 3. The loop ends because the column list is finite.
        /// </summary>
        string GetUniqueBOMColumnName(BOMColumn xbc)
        {
            int attempts = 1;
            string name = "";
            while (true)
            {
                name = Engine.Properties.Resources.DefaultBOMColumnName
                    + attempts.ToString();

                if (IsNameUnique(name, xbc))
                    break;
                attempts++;
            }
            return (name);
        }

        /// <summary>
        /// Compares lower-cased names and skips the column being named, so a column can be renamed
        /// to a different casing of its own name. "Part" is rejected when another column object is
        /// already named "PART".
        /// </summary>
        public bool IsNameUnique(string newName, BOMColumn theXBOMColumn)
        {
            foreach (var xbc in this.Columns)
            {
                if (!object.Equals(theXBOMColumn, xbc) &&
                    xbc.ColumnName.ToLower() == newName.ToLower())
                    return (false);
            }
            return (true);
        }

        /// <summary>
        /// Gives each master-list row exactly one cell per current column. Clone carries an
        /// existing cell over with the column's current data type, and a column with no cell gets a
        /// default cell built from a null value. Cells of removed columns are dropped because only
        /// current columns are copied.
        /// </summary>
        void UpdateMasterListStructure()
        {
            // The copies go into a separate collection because MasterList is being enumerated and
            // must not change until the loops end.
            ObservableCollection<MasterListRow> copyMasterList =
                new ObservableCollection<MasterListRow>();

            foreach (var master in this.MasterList)
            {
                MasterListRow newRow = new MasterListRow(null);
                copyMasterList.Add(newRow);

                foreach (var bc in this.Columns)
                {
                    if (master[bc.ColumnName] != null)
                        master[bc.ColumnName].Clone(newRow, bc.DataType);
                    else
                        GetMasterListCellOfType(bc.DataType, newRow, bc.ColumnName, null);
                }
            }

            // Old rows are detached from this BOM before the list is cleared.
            for (int i = this.MasterList.Count - 1; i >= 0; i--)
            {
                MasterListRow master = this.MasterList[i];
                master.ParentOutputBOM = null;
                master = null;
            }

            this.MasterList.Clear();

            // Each copy is attached by setting ParentOutputBOM. Nothing here adds the copies to
            // MasterList directly.
            foreach (var mlr in copyMasterList)
            {
                mlr.ParentOutputBOM = this;
            }
        }

        /// <summary>
        /// Drops and recreates every table column from the definitions, in list order, using each
        /// definition's name, type and expression. An empty expression gives a plain, writable
        /// column.
        /// </summary>
        void UpdateTableStructure()
        {
            this.Table.Columns.Clear();
            foreach (var c in this.Columns)
            {
                this.Table.Columns.Add(
                    new DataColumn(c.ColumnName, c.DataType, c.Expression));
            }
        }

        /// <summary>
        /// Builds a typed cell for string, double, int, bool or decimal columns and converts value
        /// through PerformTypeCast followed by the matching conversion. Any other type asserts in
        /// debug builds and returns null. The bool branch unboxes directly, so it depends on
        /// PerformTypeCast returning a bool.
        /// </summary>
        public static IMasterListCell GetMasterListCellOfType(Type type,
            MasterListRow parentMasterListRow, string colName, object value)
        {
            if (type.Equals(typeof(string)))
            {
                var newCell = new MasterListCell<string>(parentMasterListRow, colName);
                newCell.Value = Convert.ToString(UtilityFunctions.PerformTypeCast(value, type));
                return (newCell);
            }

            if (type.Equals(typeof(double)))
            {
                var newCell = new MasterListCell<double>(parentMasterListRow, colName);
                newCell.Value = UtilityFunctions.ConvertToDouble(UtilityFunctions.PerformTypeCast(value, type));
                return (newCell);
            }

            if (type.Equals(typeof(int)))
            {
                var newCell = new MasterListCell<int>(parentMasterListRow, colName);
                newCell.Value = Convert.ToInt32(UtilityFunctions.PerformTypeCast(value, type));
                return (newCell);
            }

            if (type.Equals(typeof(bool)))
            {
                var newCell = new MasterListCell<bool>(parentMasterListRow, colName);
                newCell.Value = ((bool)UtilityFunctions.PerformTypeCast(value, type));
                return (newCell);
            }

            if (type.Equals(typeof(decimal)))
            {
                var newCell = new MasterListCell<decimal>(parentMasterListRow, colName);
                newCell.Value = Convert.ToDecimal(UtilityFunctions.PerformTypeCast(value, type));
                return (newCell);
            }

            Debug.Assert(false, "unknown type");
            return (null);
        }

        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        public override ImageSource TreeViewIconSource
        {
            get
            {
                // The image is fetched again on every get.
                return UtilityFunctions.GetImageFromConfigurator(null, "BOM_16x16.png", 16);
            }
        }

        /// <summary>
        /// Adds a quantity of the master-list item with this ID. If the table already has a row
        /// with that ID, the quantity is added to that row's Unit Qty; for example, adding 3 to a
        /// row holding 2 leaves that one row at 5. Otherwise a new row is filled from the master
        /// list. Returns the row it touched, or null after an error dialog.
        /// </summary>
        public DataRow AddItem(string id, double quantity)
        {
            DataRow dtNewRow = null;
            try
            {
                MasterListRow masterListItem = null;
                // Master rows match on the string form of their ID cell, while table rows below
                // match with object.Equals on the stored value. Both agree because the ID column
                // is typed string.
                foreach (var master in this.MasterList)
                {
                    if (master[Engine.Properties.Resources.BOMColNameID].ValueAsObject.ToString() == id)
                    {
                        masterListItem = master;
                        break;
                    }
                }

                if (masterListItem == null)
                {
                    CustomMessageBox xcmb = new CustomMessageBox(
                        Engine.Properties.Resources.ErrorIDNotInMasterList
                            + "'" + id + "'",
                        Engine.Properties.Resources.AppName,
                        CustomMessageBox.CustomMessageBoxIconEnum.Error,
                        new string[] { Engine.Properties.Resources.OK }, null);
                    xcmb.ShowDialog();
                    return (null);
                }

                foreach (DataRow row in this.Table.Rows)
                {
                    if (object.Equals(row[Engine.Properties.Resources.BOMColNameID], id))
                    {
                        // The cast to double depends on Unit Qty being the double system column.
                        row[Engine.Properties.Resources.BOMColNameUnitQty] = ((double)row[Engine.Properties.Resources.BOMColNameUnitQty]) + quantity;
                        return (row);
                    }
                }

                // The row is added to Table before its cells are filled.
                dtNewRow = this.Table.Rows.Add();
                foreach (DataColumn dc in this.Table.Columns)
                {
                    // Read-only columns, such as expression columns, are computed by the table and
                    // cannot be written.
                    if (dc.ReadOnly)
                        continue;

                    IMasterListCell cell = masterListItem[dc.ColumnName];
                    if (cell == null)
                    {
                        CustomMessageBox xcmb = new CustomMessageBox(Engine.Properties.Resources.ErrorColumnInDTNotInMasterList,
                            Engine.Properties.Resources.AppName,
                            CustomMessageBox.CustomMessageBoxIconEnum.Error,
                            new string[] { Engine.Properties.Resources.OK }, null);
                        xcmb.ShowDialog();
                        this.Table.Rows.Remove(dtNewRow);
                        return (null);
                    }
                    try
                    {
                        // If the cell has a rule and the parent configurator has a public method
                        // named by FunctionName, that method is called through reflection with no
                        // arguments and its result is stored. Otherwise the stored master-list
                        // value is copied. Errors from the method lookup or from the rule itself
                        // are caught below and reported with the ID and the column.
                        MethodInfo mi = this.ParentConfigurator.GetType().GetMethod(cell.FunctionName);
                        if (mi != null && cell.HasRule)
                        {
                            dtNewRow[dc.ColumnName] = mi.Invoke(this.ParentConfigurator, null);
                        }
                        else
                        {
                            dtNewRow[dc.ColumnName] = cell.ValueAsObject;
                        }
                    }
                    catch (Exception exc)
                    {
                        CustomMessageBox xcmb = new CustomMessageBox(
                            Engine.Properties.Resources.ErrorWhileSettingBOMCellValue + " "
                            + Engine.Properties.Resources.BOMColNameID + " ='" + id + "', "
                            + Engine.Properties.Resources.ColumnName + " ='" + dc.ColumnName + "'",
                            Engine.Properties.Resources.AppName,
                            CustomMessageBox.CustomMessageBoxIconEnum.Error,
                            new string[] { Engine.Properties.Resources.OK }, exc);
                        xcmb.ShowDialog();
                        this.Table.Rows.Remove(dtNewRow);
                        return (null);
                    }
                }

                // Unit Qty is written last, so the requested quantity replaces whatever the master
                // list or a rule put there.
                dtNewRow[Engine.Properties.Resources.BOMColNameUnitQty] = quantity;
            }
            catch (Exception exc)
            {
                // The error is shown and dtNewRow is returned as it stands, which is null if the
                // failure came before the row was added.
                string mess = exc.Message;
                CustomMessageBox xcmb = new CustomMessageBox(mess, Engine.Properties.Resources.AppName,
                    CustomMessageBox.CustomMessageBoxIconEnum.Error, new string[] { Engine.Properties.Resources.OK }, exc);
                xcmb.ShowDialog();
            }
            return (dtNewRow);
        }

        /// <summary>
        /// Adds a row straight from the arguments, without checking the master list and without
        /// merging with a row that has the same ID. Each value is written only if its column
        /// exists, so a BOM without the standard editable columns keeps only the ID and the
        /// quantity. This overload shows no dialog, so exceptions reach the caller.
        /// </summary>
        public DataRow AddItem(string id, string pn, string mpn, string desc, string unitOfMeasure,
            double unitCost, int unitQty)
        {
            DataRow dtNewRow = this.Table.Rows.Add();
            if (this.Table.Columns.Contains(Engine.Properties.Resources.BOMColNameID))
                dtNewRow[Engine.Properties.Resources.BOMColNameID] = id;

            if (this.Table.Columns.Contains(Engine.Properties.Resources.BOMColNamePN))
                dtNewRow[Engine.Properties.Resources.BOMColNamePN] = pn;

            if (this.Table.Columns.Contains(Engine.Properties.Resources.BOMColNameMPN))
                dtNewRow[Engine.Properties.Resources.BOMColNameMPN] = mpn;

            if (this.Table.Columns.Contains(Engine.Properties.Resources.BOMColNameDescription))
                dtNewRow[Engine.Properties.Resources.BOMColNameDescription] = desc;

            if (this.Table.Columns.Contains(Engine.Properties.Resources.BOMColNameUnitOfMeasure))
                dtNewRow[Engine.Properties.Resources.BOMColNameUnitOfMeasure] = unitOfMeasure;

            if (this.Table.Columns.Contains(Engine.Properties.Resources.BOMColNameUnitCost))
                dtNewRow[Engine.Properties.Resources.BOMColNameUnitCost] = unitCost;

            if (this.Table.Columns.Contains(Engine.Properties.Resources.BOMColNameUnitQty))
                dtNewRow[Engine.Properties.Resources.BOMColNameUnitQty] = unitQty;

            return (dtNewRow);
        }

        /// <summary>
        /// Removes the first table row whose ID equals id, so at most one row per call. Shows an
        /// error dialog if no row matches.
        /// </summary>
        public void RemoveItem(string id)
        {
            try
            {
                DataRow dtRowToRemove = null;
                foreach (DataRow row in this.Table.Rows)
                {
                    if (object.Equals(row[Engine.Properties.Resources.BOMColNameID], id))
                    {
                        dtRowToRemove = row;
                        break;
                    }
                }
                if (dtRowToRemove == null)
                {
                    CustomMessageBox xcmb = new CustomMessageBox(
                        Engine.Properties.Resources.ErrorCouldNotFindIDInBOM
                        + "'" + id + "'", Engine.Properties.Resources.AppName,
                        CustomMessageBox.CustomMessageBoxIconEnum.Error,
                        new string[] { Engine.Properties.Resources.OK }, null);
                    xcmb.ShowDialog();
                    return;
                }
                this.Table.Rows.Remove(dtRowToRemove);
            }
            catch (Exception exc)
            {
                string message = exc.Message;
                CustomMessageBox xcmb = new CustomMessageBox(message, Engine.Properties.Resources.AppName,
                    CustomMessageBox.CustomMessageBoxIconEnum.Error, new string[] { Engine.Properties.Resources.OK }, exc);
                xcmb.ShowDialog();
            }
        }

        /// <summary>
        /// Finds the first row with this ID and assigns newValue to the named column. A missing ID
        /// or a missing column shows its own dialog. A value the column rejects, such as one of the
        /// wrong type or a write to a read-only expression column, ends in the general editing
        /// error.
        /// </summary>
        public void EditItem(string id, string columnName, Object newValue)
        {
            try
            {
                DataRow dtRowToEdit = null;
                foreach (DataRow row in this.Table.Rows)
                {
                    if (object.Equals(row[Engine.Properties.Resources.BOMColNameID], id))
                    {
                        dtRowToEdit = row;
                        break;
                    }
                }
                if (dtRowToEdit == null)
                {
                    CustomMessageBox xcmb = new CustomMessageBox(
                        Engine.Properties.Resources.ErrorCouldNotFindIDInBOM
                        + "'" + id + "'", Engine.Properties.Resources.AppName,
                        CustomMessageBox.CustomMessageBoxIconEnum.Error,
                        new string[] { Engine.Properties.Resources.OK }, null);
                    xcmb.ShowDialog();
                    return;
                }

                if (!this.Table.Columns.Contains(columnName))
                {
                    CustomMessageBox xcmb = new CustomMessageBox(
                        Engine.Properties.Resources.ErrorCouldNotFindColumnNameInBOM
                        + "'" + columnName + "'", Engine.Properties.Resources.AppName,
                        CustomMessageBox.CustomMessageBoxIconEnum.Error,
                        new string[] { Engine.Properties.Resources.OK }, null);
                    xcmb.ShowDialog();
                    return;
                }

                dtRowToEdit[columnName] = newValue;
            }
            catch (Exception exc)
            {
                CustomMessageBox xcmb = new CustomMessageBox(
                    Engine.Properties.Resources.ErrorEditingBOMItem
                        + "'" + id + "'", Engine.Properties.Resources.AppName,
                        CustomMessageBox.CustomMessageBoxIconEnum.Error,
                        new string[] { Engine.Properties.Resources.OK }, exc);
                xcmb.ShowDialog();
            }
        }
    }
}
