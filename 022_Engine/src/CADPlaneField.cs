/*
 * Defines a CAD output field whose value is a string, registered as the CADPlaneField type and
 * shown with a plane icon.
 */
using System.Windows.Media;

namespace Engine
{
    public class CADPlaneField : GenericOutputField<string>
    {
        public CADPlaneField(IOutput parentOutput, string name)
            : base(parentOutput, FieldTypeEnum.CADPlaneField, name)
        {
        }

        public CADPlaneField() { }

        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        public override ImageSource Icon
        {
            get
            {
                // No icon is returned until the field belongs to a configurator.
                if (ParentConfigurator != null)
                    return UtilityFunctions.GetImageFromConfigurator(null, "PLANE.png", 0);
                else
                    return null;
            }
        }
    }
}
