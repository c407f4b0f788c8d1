/*
 * Describes a string output field that places a CAD file as a block repeated in rows and columns,
 * with an insertion point, per-axis scale, rotation and spacing. Every setting is saved to both
 * file types, but only FilePath raises PropertyChanged. The other setters just store the value, so
 * views bound to them are not told when they change.
 */
using System.ComponentModel;

namespace Engine
{
    public class CADBlockArrayField : GenericOutputField<string>
    {
        /// <summary>
        /// The insertion point starts at the origin (0, 0, 0).
        /// </summary>
        double m_insertionPointX = 0.0;
        double m_insertionPointY = 0.0;
        double m_insertionPointZ = 0.0;
        string m_filePath = "";
        /// <summary>
        /// The scales start at 0, as their DefaultValue attributes declare, not at 1.
        /// </summary>
        double m_XScale = 0;
        double m_YScale = 0;
        double m_ZScale = 0;
        double m_rotation = 0.0;
        /// <summary>
        /// By default the grid holds a single block: one row, one column, and a spacing of 1.
        /// Spacing is held as whole numbers, so fractional spacing cannot be stored.
        /// </summary>
        int m_numRows = 1;
        int m_numColumns = 1;
        int m_rowSpacing = 1;
        int m_columnSpacing = 1;
        string m_password = "";

        public CADBlockArrayField(IOutput parentOutput, string name)
            : base(parentOutput, FieldTypeEnum.CADBlockArrayField, name)
        {
        }

        /// <summary>
        /// Passes no parent, field type or name to the base.
        /// </summary>
        public CADBlockArrayField()
            : base()
        {
        }

        #region Properties
        /// <summary>
        /// X coordinate of the insertion point of the block array.
        /// </summary>
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.Both)]
        [DefaultValue(0.0)]
        public double InsertionPointX
        {
            // Coordinates are stored exactly as assigned, without notification.
            get { return this.m_insertionPointX; }
            set
            {
                this.m_insertionPointX = value;
            }
        }

        /// <summary>
        /// Y coordinate of the insertion point of the block array.
        /// </summary>
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.Both)]
        [DefaultValue(0.0)]
        public double InsertionPointY
        {
            get { return this.m_insertionPointY; }
            set
            {
                this.m_insertionPointY = value;
            }
        }

        /// <summary>
        /// Z coordinate of the insertion point of the block array.
        /// </summary>
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.Both)]
        [DefaultValue(0.0)]
        public double InsertionPointZ
        {
            get { return this.m_insertionPointZ; }
            set
            {
                this.m_insertionPointZ = value;
            }
        }

        /// <summary>
        /// Path to the cad file to be used as a block which will be repeated in an array.
        /// </summary>
        [IncludeWhenNotUserDefined]
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.Both)]
        [DefaultValue("")]
        public string FilePath
        {
            get { return this.m_filePath; }
            // This is the only setter in this class that notifies, so a view bound to FilePath
            // updates when the path changes.
            set
            {
                this.m_filePath = value;
                NotifyPropertyChanged("FilePath");
            }
        }

        /// <summary>
        /// The scale, rotation, count, spacing and password setters store the value without a range
        /// check or notification. Zero or negative counts and spacings are kept as given.
        /// </summary>
        [DefaultValue(0.0)]
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.Both)]
        public double XScale
        {
            get { return this.m_XScale; }
            set { this.m_XScale = value; }
        }

        [DefaultValue(0.0)]
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.Both)]
        public double YScale
        {
            get { return this.m_YScale; }
            set { this.m_YScale = value; }
        }

        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.Both)]
        [DefaultValue(0.0)]
        public double ZScale
        {
            get { return this.m_ZScale; }
            set { this.m_ZScale = value; }
        }

        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.Both)]
        [DefaultValue(0.0)]
        public double Rotation
        {
            get { return this.m_rotation; }
            set { this.m_rotation = value; }
        }

        /// <summary>
        /// Number of rows to be inserted in the drawing/cad
        /// </summary>
        [DefaultValue(1)]
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.Both)]
        public int NumRows
        {
            get { return this.m_numRows; }
            set { this.m_numRows = value; }
        }

        /// <summary>
        /// Number of columns to be inserted in the drawing/cad
        /// </summary>
        [DefaultValue(1)]
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.Both)]
        public int NumColumns
        {
            get { return this.m_numColumns; }
            set { this.m_numColumns = value; }
        }

        /// <summary>
        /// Spacing between the rows on y-axis in the drawing/cad
        /// </summary>
        [DefaultValue(1)]
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.Both)]
        public int RowSpacing
        {
            get { return this.m_rowSpacing; }
            set { this.m_rowSpacing = value; }
        }

        /// <summary>
        /// Spacing between the columns on x-axis in the drawing/cad
        /// </summary>
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.Both)]
        [DefaultValue(1)]
        public int ColumnSpacing
        {
            get { return this.m_columnSpacing; }
            set { this.m_columnSpacing = value; }
        }

        /// <summary>
        /// If the file is password protected, the password will be in this argument
        /// </summary>
        [IncludeWhenNotUserDefined]
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.Both)]
        [DefaultValue("")]
        public string Password
        {
            get { return this.m_password; }
            set { this.m_password = value; }
        }

        #endregion
    }
}
