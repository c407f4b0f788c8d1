/*
 * ExcelSheetField is a string output field tagged FieldTypeEnum.ExcelSheetField, either tied to a
 * parent output and name or created empty through the parameterless constructor; its only own
 * behaviour is the Icon it shows.
 */
using System.Windows.Media;
using System.Xml.Serialization;

namespace Engine
{
    // ================================================================================================================
    public class ExcelSheetField : GenericOutputField<string>
    // ================================================================================================================
    {
        #region Constructor
        // ===============================================================================
        public ExcelSheetField(IOutput parentOutput, string name)
            : base(parentOutput, FieldTypeEnum.ExcelSheetField, name)
        // ===============================================================================
        {
        }
        // ===============================================================================
        public ExcelSheetField():
            base()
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
                // The sheet icon is returned only once the field belongs to a configurator, and
                // detached fields get null. The project itself isn't passed on: the lookup gets
                // null, the file name and 0.
                ConfiguratorProject theproject = ParentConfigurator;
                if (theproject != null)
                {
                    return UtilityFunctions.GetImageFromConfigurator(null, "EXCEL_SHEET.png", 0);
                }
                else
                {
                    return null;
                }
            }
        }
    }
}
