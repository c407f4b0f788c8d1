/*
 * ExcelImageField is a string output field tagged FieldTypeEnum.ExcelImageField that carries a
 * file path and a sheet name, both marked IncludeInFile with FileTypeEnum.Both. Setting either one
 * raises a property-change notification. Its icons and its Address are computed members marked
 * FileTypeEnum.None, and Address is a second name for FullName rather than separate state.
 */
using System.Windows.Media;
using System.Xml.Serialization;

namespace Engine
{
    // ================================================================================================================
    public class ExcelImageField : GenericOutputField<string>
    // ================================================================================================================
    {
        #region Constructor
        // ===============================================================================
        public ExcelImageField(IOutput parentOutput, string name)
            : base(parentOutput, FieldTypeEnum.ExcelImageField, name)
        // ===============================================================================
        {
        }

        // ===============================================================================
        public ExcelImageField()
            : base()
        // ===============================================================================
        {
            
        }
        #endregion

        // ===============================================================================
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        public override ImageSource Icon
        // ===============================================================================
        {
            get
            {
                // Both icons are returned only once the field belongs to a configurator, else
                // null; the project isn't passed to the lookup, which gets null, the file name and
                // 0.
                ConfiguratorProject theproject = ParentConfigurator;
                if (theproject != null)
                {
                    return UtilityFunctions.GetImageFromConfigurator(null, "RESOURCES_16x16.png", 0);
                }
                else
                {
                    return null;
                }
            }
        }
        // ===============================================================================
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        public override ImageSource LargeIcon
        // ===============================================================================
        {
            get
            {
                // Same rule as Icon, with the 32x32 image.
                ConfiguratorProject theproject = ParentConfigurator;
                if (theproject != null)
                {
                    return UtilityFunctions.GetImageFromConfigurator(null, "RESOURCES_32x32.png", 0);
                }
                else
                {
                    return null;
                }
            }
        }

        #region public: properties

        /// <summary>
        /// Backing store for FilePath; the setter always raises a notification, even when the value
        /// is unchanged.
        /// </summary>
        string m_filePath;

        // ===============================================================================
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.Both)]
        public string FilePath
        // ===============================================================================
        {
            get { return m_filePath; }
            set
            {
                m_filePath = value;
                NotifyPropertyChanged("FilePath");
            }
        }

        /// <summary>
        /// Backing store for SheetName, which has the same always-notify setter.
        /// </summary>
        string m_sheetName;

        // ===============================================================================
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        public string Address
        // ===============================================================================
        {
            // Holds no state of its own: it reads and writes FullName, and the setter raises
            // "Address" after the write.
            get { return FullName; }
            // ===============================================================================
            set
            {
                FullName = value;
                NotifyPropertyChanged("Address");
            }
        }

        // ===============================================================================
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.Both)]
        public string SheetName
        // ===============================================================================
        {
            get { return m_sheetName; }
            set
            {
                m_sheetName = value;
                NotifyPropertyChanged("SheetName");
            }
        }
        #endregion
    }
}
