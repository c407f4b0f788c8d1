/*
 * Describes one column of an output bill of materials: name, data type, description, expression
 * and whether a user added it. Each setter raises PropertyChanged so bound views refresh. Name and
 * IsReadOnlyInMasterList store nothing and are computed on every read from the parent OutputBOM,
 * the expression and the column name.
 */
using System;
using System.Windows;
using System.Windows.Controls;
using System.Xml.Serialization;
using System.ComponentModel;

namespace Engine
{
	#region "OutputBOM Column"

    /// <summary>
    /// The string array repeats six property names of this class verbatim, so a renamed property no
    /// longer matches its entry.
    /// </summary>
    [KBObject(false, false, false, new string[] { "ParentOutputBOM", "ColumnName", "DataType", "Description", "Expression", "UserDefined" }, "", "", "")]
    public class BOMColumn : IKBObject, INotifyPropertyChanged, INamedObject
    {
        #region INotifyPropertyChanged
        public event System.ComponentModel.PropertyChangedEventHandler PropertyChanged;
        public void NotifyPropertyChanged(string propertyName)
        {
            // Does nothing when no handler is attached. Most setters call it unconditionally, so
            // assigning an unchanged value still notifies; only IsWatched checks first.
            if (PropertyChanged != null) PropertyChanged(this, new PropertyChangedEventArgs(propertyName));
        }
        #endregion

        /// <summary>
        /// The parent OutputBOM
        /// </summary>
        private OutputBOM m_parentOutputBOM = null;

        /// <summary>
        /// The column name
        /// </summary>
        private string m_columnName = Engine.Properties.Resources.DefaultBOMColumnName;

        // Columns hold text unless a type is given, matching the DefaultValue on DataType.
        private Type m_dataType = typeof(string);

        /// <summary>
        /// The description
        /// </summary>
        private string m_description = "";

        /// <summary>
        /// The expression
        /// </summary>
        private string m_expression = "";

        private bool m_userDefined = true;

        private bool m_isWatched = true;

        // Leaves every field at its initializer: the localized default column name, string type,
        // empty description and expression, user-defined and watched.
        public BOMColumn()
        {
        }

        public BOMColumn(OutputBOM parentOutputBOM, string columnName,
            Type dataType, string description,
            string expression, bool userDefined)
        {
            // Assigns through the properties, so each one raises PropertyChanged, but no handler
            // can be attached during construction. IsWatched is not a parameter and stays true.
            this.ParentOutputBOM = parentOutputBOM;
            this.ColumnName = columnName;
            this.DataType = dataType;
            this.Description = description;
            this.Expression = expression;
            this.UserDefined = userDefined;
        }

        /// <summary>
        /// The parent BOM
        /// </summary>
        [IncludeInFileAttribute(IncludeInFileAttribute.FileTypeEnum.None)]
        public OutputBOM ParentOutputBOM
        {
            get { return m_parentOutputBOM; }
            set { m_parentOutputBOM = value; NotifyPropertyChanged("ParentOutputBOM"); }
        }

        /// <summary>
        /// The colum name
        /// </summary>
        [IncludeInFileAttribute(IncludeInFileAttribute.FileTypeEnum.None)]
        [DefaultValue("")]
        public string ColumnName
        {
            get { return m_columnName; }
            set
            {
                m_columnName = value;
                NotifyPropertyChanged("ColumnName");
            }
        }

        /// <summary>
        /// The data type
        /// </summary>
        [IncludeInFileAttribute(IncludeInFileAttribute.FileTypeEnum.None)]
        [DefaultValue(typeof(string))]
        public Type DataType
        {
            get { return m_dataType; }
            set { m_dataType = value; NotifyPropertyChanged("DataType"); }
        }

        /// <summary>
        /// The description
        /// </summary>
        [IncludeInFileAttribute(IncludeInFileAttribute.FileTypeEnum.None)]
        [DefaultValue("")]
        public string Description
        {
            get { return m_description; }
            set
            {
                m_description = value;
                NotifyPropertyChanged("Description");
            }
        }

        /// <summary>
        /// The expression
        /// </summary>
        [IncludeInFileAttribute(IncludeInFileAttribute.FileTypeEnum.None)]
        [DefaultValue("")]
        public string Expression
        {
            get { return m_expression; }
            set { m_expression = value; NotifyPropertyChanged("Expression"); }
        }

        [IncludeInFileAttribute(IncludeInFileAttribute.FileTypeEnum.None)]
        [DefaultValue(true)]
        public bool UserDefined
        {
            get { return m_userDefined; }
            set { m_userDefined = value; NotifyPropertyChanged("UserDefined"); }
        }

        [IncludeInFileAttribute(IncludeInFileAttribute.FileTypeEnum.None)]
        public bool IsWatched
        {
            get { return m_isWatched; }
            set
            {
                // Notifies only on a real change: starting from true, setting false twice raises
                // one event.
                bool changed = !object.Equals(m_isWatched, value);
                m_isWatched = value;
                if (changed)
                {
                    NotifyPropertyChanged("IsWatched");
                }
            }
        }

        [IncludeInFileAttribute(IncludeInFileAttribute.FileTypeEnum.None)]
        public bool IsReadOnlyInMasterList
        {
            get
            {
                // Read-only when there is any non-empty expression, or when the name equals the
                // localized unit-quantity column name. Example: a null or empty Expression with
                // any other name gives false.
                return !string.IsNullOrEmpty(this.Expression) || this.ColumnName == Engine.Properties.Resources.BOMColNameUnitQty;
            }
        }

        [IncludeInFileAttribute(IncludeInFileAttribute.FileTypeEnum.None)]
        public string Name
        {
            get
            {
                // Built from the column's position in the parent's Columns: a parent named "BOM1"
                // with this column at index 2 gives "BOM1_BOMColumn_2". A column with no parent,
                // or missing from the parent's list, is "BOMCol", so such names repeat. The name
                // follows the index and changes whenever the index does.
                return ((this.ParentOutputBOM != null) && (this.ParentOutputBOM.Columns.Contains(this))) ?
                    this.ParentOutputBOM.Name + "_BOMColumn_" + this.ParentOutputBOM.Columns.IndexOf(this).ToString() :
                    "BOMCol";
            }
            // Assignments are discarded so the name always stays derived.
            set
            {
                //ignore it
            }
        }
    }
    #endregion
}
