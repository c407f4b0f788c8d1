/*
 * Defines a string-valued text field of a word-processor output, whose icons for the tree view and
 * the field selector depend on the field having a parent configurator.
 */
using System.Drawing;
using System.Windows;
using System.Windows.Media;
using Engine.Output_Fields;

namespace Engine
{
    /// <summary>
    /// Represents a text field in a word document.
    /// </summary>
    public class WordContentField : GenericOutputField<string>
    {
        /// <summary>
        /// Constructor
        /// </summary>
        /// <param name="parentOutput"></param>
        /// <param name="name"></param>
        public WordContentField(IOutput parentOutput, string name)
            : base(parentOutput, FieldTypeEnum.WordContentField, name)
        {
        }

        /// <summary>
        /// Leaves everything to the base's parameterless constructor, so no parent output, field
        /// type or name is passed.
        /// </summary>
        public WordContentField()
        {
        }
        /// <summary>
        /// 16x16 icon for the tree view
        /// </summary>
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        public override ImageSource Icon
        {
            get
            {
                // Returns null while the field has no parent configurator; otherwise it looks up
                // the image by name, passing 0 as the size argument.
                return (ParentConfigurator == null) ? null : UtilityFunctions.GetImageFromConfigurator(null, "TEXT_16x16.png", 0);
            }
        }

        /// <summary>
        /// 32x32 icon for the field selector
        /// </summary>
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        public override ImageSource LargeIcon
        {
            get
            {
                // Follows the same null rule as Icon but names the 32-pixel image.
                return (ParentConfigurator == null) ? null : UtilityFunctions.GetImageFromConfigurator(null, "TEXT_32x32.png", 0);
            }
        }
    }
}
