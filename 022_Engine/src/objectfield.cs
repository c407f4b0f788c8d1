/*
 * Defines two input field types built on GenericInputField: ObjectField holds any object and
 * ColorField holds a Color. Each passes its own FieldTypeEnum value to the base constructor, and
 * the constructors that take only a group give the field an empty name.
 */
using System;
using System.Windows;
using System.Windows.Media;
using System.Dynamic;

namespace Engine
{
    // ObjectFields are different in that they hold an entire object. They are generally (Always?) hidden fields. 
    // They aren't even shown on the UI for editing. They hold something like an EquationParameter or HoleTable or TableOperation

    public class ObjectField : GenericInputField<Object>
    {
        public ObjectField(ConfiguratorGroup parentGroup, string name)
            : base(parentGroup, FieldTypeEnum.ObjectField, name)
        {
        }

        public ObjectField(ConfiguratorGroup parentGroup)
            : base(parentGroup, FieldTypeEnum.ObjectField, "")
        {
        }
    }

    /// <summary>
    /// Follows the same pattern as ObjectField, but with a Color value and the ColorField type.
    /// </summary>
    public class ColorField : GenericInputField<Color>
    {
        public ColorField(ConfiguratorGroup parentGroup, string name)
            : base(parentGroup, FieldTypeEnum.ColorField, name)
        {
        }


        public ColorField(ConfiguratorGroup parentGroup)
            : base(parentGroup, FieldTypeEnum.ColorField, "")
        {
        }
    }

}
