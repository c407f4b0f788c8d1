/*
 * Describes a document table as an output field whose value is a DataTable, with extra layout
 * settings: position, widths, border, colours, style and a source file path. Every setter stores
 * the value and raises NotifyPropertyChanged with the property's name so bound editors refresh.
 * IncludeInFile marks most settings as persisted, while the icons are marked None and the Table
 * property carries no such attribute. Both icons are loaded from the parent configurator and are
 * null while there is none.
 */
using System.ComponentModel;
using System.Data;
using System.Windows.Media;

namespace Engine
{
    public class WordTableField : GenericOutputField<DataTable>
    {
        /// <summary>
        /// Starts at -1, the same value as the DefaultValue attribute on LinePosition.
        /// </summary>
        private int m_linePosition = -1;
        /// <summary>
        /// Passes FieldTypeEnum.WordTableField to the base so the field is typed as a table field;
        /// the parameterless constructor leaves that to the base defaults.
        /// </summary>
        public WordTableField(
			Engine.IOutput parentOutput,
			string name) : base(
				parentOutput,
				FieldTypeEnum.WordTableField,
				name)
		{
			
		}

		public WordTableField() : base()
		{
		}

		/// <summary>
		/// Not written to any file; the image depends on the parent configurator and is fetched on
		/// each read.
		/// </summary>
		[IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
		public override ImageSource Icon
		{
			get
			{
				if (ParentConfigurator != null)
				{
					return UtilityFunctions.GetImageFromConfigurator(null, "TABLE_16x16.png", 0);
				}
				else
				{
					return null;
				}
			}
		}

		#region LargeIcon
		[IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
		public override ImageSource LargeIcon
		{
			get
			{
				if (ParentConfigurator != null)
				{
					return UtilityFunctions.GetImageFromConfigurator(null, "TABLE_32x32.png", 0);
				}
				else
				{
					return null;
				}
			}
		}
		#endregion

		[IncludeInFile(IncludeInFileAttribute.FileTypeEnum.Both)]
		[System.ComponentModel.DefaultValue(- 1)]
		public int LinePosition
        {
			get
			{
				return m_linePosition;
			}
			set
			{
				m_linePosition = value;
				NotifyPropertyChanged("LinePosition");
			}
		}
		/// <summary>
		/// Starts as an empty DataTable, so Table is non-null until a caller assigns null.
		/// </summary>
		private DataTable m_dataTable = new DataTable();
		public DataTable Table
		{
			get
			{
				return m_dataTable;
			}
			set
			{
				m_dataTable = value;
				NotifyPropertyChanged("Table");
			}
		}
		/// <summary>
		/// Border size starts at 10, cell width at -1, table width at 750; each matches its
		/// DefaultValue attribute.
		/// </summary>
		private int m_borderSize = 10;
		[IncludeInFile(IncludeInFileAttribute.FileTypeEnum.Both)]
		[System.ComponentModel.DefaultValue(10)]
		public int BorderSize
		{
			get
			{
				return m_borderSize;
			}
			set
			{
				m_borderSize = value;
				NotifyPropertyChanged("BorderSize");
			}
		}
		private int m_cellWidth = -1;
		[System.ComponentModel.DefaultValue(- 1)]
		[IncludeInFile(IncludeInFileAttribute.FileTypeEnum.Both)]
		public int CellWidth
		{
			get
			{
				return m_cellWidth;
			}
			set
			{
				m_cellWidth = value;
				NotifyPropertyChanged("CellWidth");
			}
		}
		private int m_X = 500;
		[IncludeInFile(IncludeInFileAttribute.FileTypeEnum.Both)]
		[System.ComponentModel.DefaultValue(0)]
		public int X
		{
			get
			{
				return m_X;
			}
			set
			{
				m_X = value;
				NotifyPropertyChanged("X");
			}
		}
		private int m_Y = 500;
		[IncludeInFile(IncludeInFileAttribute.FileTypeEnum.Both)]
		[System.ComponentModel.DefaultValue(500)]
		public int Y
		{
			get
			{
				return m_Y;
			}
			set
			{
				m_Y = value;
				NotifyPropertyChanged("Y");
			}
		}
		private string m_filePath = "";
		[System.ComponentModel.DefaultValue("")]
		[IncludeWhenNotUserDefined]
		[IncludeInFile(IncludeInFileAttribute.FileTypeEnum.Both)]
		public string FilePath
		{
			get
			{
				return m_filePath;
			}
			set
			{
				m_filePath = value;
				NotifyPropertyChanged("FilePath");
			}
		}
		/// <summary>
		/// Both colour strings start empty, and IsAlternating starts true.
		/// </summary>
		private string m_color1 = "";
		[System.ComponentModel.DefaultValue("")]
		[IncludeInFile(IncludeInFileAttribute.FileTypeEnum.Both)]
		public string Color1
		{
			get
			{
				return m_color1;
			}
			set
			{
				m_color1 = value;
				NotifyPropertyChanged("Color1");
			}
		}
		private string m_color2 = "";
		[IncludeInFile(IncludeInFileAttribute.FileTypeEnum.Both)]
		[System.ComponentModel.DefaultValue("")]
		public string Color2
		{
			get
			{
				return m_color2;
			}
			set
			{
				m_color2 = value;
				NotifyPropertyChanged("Color2");
			}
		}
		private bool m_isAlternating = true;
		[IncludeInFile(IncludeInFileAttribute.FileTypeEnum.Both)]
		[System.ComponentModel.DefaultValue(true)]
		public bool IsAlternating
		{
			get
			{
				return m_isAlternating;
			}
			set
			{
				m_isAlternating = value;
				NotifyPropertyChanged("IsAlternating");
			}
		}
		private string m_style = "";
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.Both)]
		[System.ComponentModel.DefaultValue("")]
		public string Style
		{
			get
			{
				return m_style;
			}
			set
			{
				m_style = value;
				NotifyPropertyChanged("Style");
			}
		}
		private int m_width = 750;
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.Both)]
		[System.ComponentModel.DefaultValue(750)]
		public int Width
		{
			get
			{
				return m_width;
			}
			set
			{
				m_width = value;
				NotifyPropertyChanged("Width");
			}
		}
	}
}
