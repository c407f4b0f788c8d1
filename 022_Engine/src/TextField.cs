/*
 * Declares the string-valued input field of a configuration group; without a name, it gets an
 * empty one.
 */
namespace Engine
{
    public class TextField : GenericInputField<string>
    {
        public TextField(ConfiguratorGroup parentGroup, string name) : base(parentGroup, FieldTypeEnum.TextField, name)
        {
        }

        public TextField(ConfiguratorGroup parentGroup) : base(parentGroup, FieldTypeEnum.TextField, "")
        {
        }
    }
}
