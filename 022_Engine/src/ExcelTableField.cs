/*
 * A string-typed output field that also carries a DataTable, a coordinate string and a sheet name.
 * Coord and SheetName raise change notifications, but replacing Table does not.
 */
using System.Windows;
using System.Data;

namespace Engine
{
    public class ExcelTableField : GenericOutputField<string>
    {
        string m_coord;
        string m_sheetName;

        /// <summary>
        /// Starts as an empty table, so Table is never null unless null is assigned to it.
        /// </summary>
        DataTable m_dataTable = new DataTable();
        public ExcelTableField(IOutput parentOutput, string name)
            : base(parentOutput, FieldTypeEnum.ExcelTableField, name)
        {

        }
        public ExcelTableField()
        { }


        public DataTable Table
        {
            get
            {
                return this.m_dataTable;
            }
            // Raises no PropertyChanged, so bindings to Table do not see when it is replaced.
            set
            {
                this.m_dataTable = value;
            }
        }


        public string Coord
        {
            get { return m_coord; }
            set
            {
                m_coord = value;
                NotifyPropertyChanged("Coord");
            }
        }
        public string SheetName
        {
            get { return m_sheetName; }
            set
            {
                m_sheetName = value;
                NotifyPropertyChanged("SheetName");
            }
        }
    }
}
