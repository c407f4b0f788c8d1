/*
 * Declares the yes/no input field of a configuration group, holding a bool; unnamed fields get an
 * empty name.
 */
namespace Engine
{
    public class BooleanField : GenericInputField<bool>
    {
        public BooleanField(ConfiguratorGroup parentGroup, string name) : base(parentGroup, FieldTypeEnum.BooleanField, name)
        {
        }

        public BooleanField(ConfiguratorGroup parentGroup) : base(parentGroup, FieldTypeEnum.BooleanField, "")
        {
        }
    }
}
