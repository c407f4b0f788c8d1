/*
 * Declares a field that holds a double and is tagged FieldTypeEnum.DoubleField; the second
 * constructor leaves its name empty.
 */
namespace Engine
{
    public class DoubleField : GenericInputField<double>
    {
        public DoubleField(ConfiguratorGroup parentGroup, string name)
            : base(parentGroup, FieldTypeEnum.DoubleField, name)
        {
        }
        public DoubleField(ConfiguratorGroup parentGroup)
            : base(parentGroup, FieldTypeEnum.DoubleField, "")
        {
        }
    }
}
