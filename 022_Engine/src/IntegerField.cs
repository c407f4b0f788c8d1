using System.Windows.Controls;

namespace Engine
{
    /// <summary>
    /// Represents a free-input integer field in the user interface.
    /// </summary>
    public class IntegerField : GenericInputField<int>
    {
        /// <summary>
        /// Constructor.
        /// </summary>
        /// <param name="parentGroup"></param>
        /// <param name="name"></param>
        public IntegerField(ConfiguratorGroup parentGroup, string name)
            : base(parentGroup, FieldTypeEnum.IntegerField, name)
        {
        }
        /// <summary>
        /// Constructor for cloning.
        /// </summary>
        /// <param name="parentGroup"></param>
        public IntegerField(ConfiguratorGroup parentGroup)
            : base(parentGroup, FieldTypeEnum.IntegerField, "")
        {
        }
    }
}
