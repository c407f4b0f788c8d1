/*
 * Represents one row of a bill-of-materials master list as a set of named cells and keeps the
 * row's membership in its parent OutputBOM's MasterList in step with ParentOutputBOM. Assigning a
 * parent removes the row from the old parent's list and appends it to the new one, so the
 * constructor places every new row at the end of its parent's list. The row's Name is built from
 * that list position. Changes are raised through INotifyPropertyChanged for bindings.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using System.ComponentModel;

namespace Engine
{
    [KBObject(true, false, false, new string[] { "ParentOutputBOM" }, "", "", "")]
    public class MasterListRow : IKBObject, INamedObject, INotifyPropertyChanged
    {
        #region PropertyChanged Events

        public event PropertyChangedEventHandler PropertyChanged;
        public void NotifyPropertyChanged(string propertyName)
        {
            if (PropertyChanged != null)
            {
                PropertyChanged(this, new PropertyChangedEventArgs(propertyName));
            }
        }

        #endregion

        #region Private Vars

        OutputBOM m_parentOutputBOM = null;

        #endregion

        #region Public Properties

        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        public OutputBOM ParentOutputBOM
        {
            get { return m_parentOutputBOM; }
            set 
            {
                // Membership changes only when the parent really differs. Reassigning the same
                // parent still raises PropertyChanged but never adds the row a second time.
                bool changed = m_parentOutputBOM != value;
                if (changed && ParentOutputBOM != null)
                {
                    // The getter still returns the old parent here because the field is only
                    // overwritten after the removal.
                    if (ParentOutputBOM.MasterList.Contains(this))
                        ParentOutputBOM.MasterList.Remove(this);
                }

                m_parentOutputBOM = value;
                // A null value only detaches the row from its old parent.
                if (changed && value != null)
                {   
                    value.MasterList.Add(this);
                }
                NotifyPropertyChanged("ParentOutputBOM");
            }
        }

        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.Both)]
        public ObservableCollectionItemEvents<IMasterListCell> Cells
        {
            get { return m_cells; }
        }
        ObservableCollectionItemEvents<IMasterListCell> m_cells = new ObservableCollectionItemEvents<IMasterListCell>();

        // The getter scans the cells in order and returns the first whose ColumnName matches
        // exactly (case-sensitive), or null when none does.
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        public IMasterListCell this[string columnName]
        {
            get
            {
                foreach (IMasterListCell cell in Cells)
                {
                    if (cell.ColumnName == columnName)
                        return cell;
                }
                return null;
            }
            set
            {
                IMasterListCell existingCell = null;
                foreach (IMasterListCell cell in Cells)
                {
                    if (cell.ColumnName == columnName)
                    {
                        existingCell = cell;
                        break;
                    }
                }
                // The cell takes the place of the one with that column name, or joins the row
                // when there is none.
                if (existingCell != null)
                    Cells[Cells.IndexOf(existingCell)] = value;
                else
                    Cells.Add(value);
            }
        }
        #endregion

        #region Public Methods

        public MasterListRow(OutputBOM parentOutputBOM)
        {
            ParentOutputBOM = parentOutputBOM;
        }

        #endregion

        #region IKBObject Members

        // The name is derived from the row's position each time it is read. For example, the third
        // row of a BOM named Frame gives Frame_MasterListRow_2, which becomes _1 if an earlier row
        // is removed. A row with no parent, or one missing from the parent's list, gets
        // masterListRow. Assignments are ignored.
        public string Name
        {
            get
            {
                if (ParentOutputBOM != null && ParentOutputBOM.MasterList.Contains(this))
                    return ParentOutputBOM.Name + "_MasterListRow_" + ParentOutputBOM.MasterList.IndexOf(this);
                else
                    return "masterListRow";
            }
            set { }
        }

        public bool UserDefined
        {
            // Always reports true, and assignments are ignored.
            get { return true; }
            set { }
        }


        #endregion

        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        public bool IsWatched
        {
            get { return m_isWatched; }
            set 
            {
                // PropertyChanged is raised only when the value actually flips. Rows start out
                // watched.
                bool changed = m_isWatched != value;
                m_isWatched = value;
                if (changed)
                    NotifyPropertyChanged("IsWatched");
            }
        }
        bool m_isWatched = true;
    }
}
