/*
 * Describes a string field placed as text in a 2D CAD drawing. Its insertion point in X, Y and Z
 * and its text height are kept in plain backing fields. Every property is marked for inclusion in
 * both file types, and none of the setters raises a change notification.
 */
using System.ComponentModel;
using System.Windows;
using Engine.Output_Fields;

namespace Engine
{
    /// <summary>
    /// Represents a text field in a 2D DWG document.
    /// </summary>
    public class CADTextField : GenericOutputField<string>
    {
        #region Private variables
        /// <summary>
        /// Each initializer matches the DefaultValue on its property: the point starts at the
        /// origin.
        /// </summary>
        private double m_insertionPointX = 0F;
        private double m_insertionPointY = 0F;
        private double m_insertionPointZ = 0F;
        /// <summary>
        /// Height starts at 1, the same as its DefaultValue(1.0); changing only one of the two
        /// would make them disagree.
        /// </summary>
        private double m_height = 1F;
        #endregion
        /// <summary>
        /// Normal constructor.
        /// </summary>
        /// <param name="parentOutput"></param>
        /// <param name="name"></param>
        public CADTextField(IOutput parentOutput, string name)
            : base(parentOutput, FieldTypeEnum.CADTextField, name)         
        {
        }

        /// <summary>
        /// Constructor for cloning
        /// </summary>
        public CADTextField()
        {
            
        }

        /// <summary>
        /// Where is this text to placed in the file.
        /// </summary>
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.Both)]
        [DefaultValue(0.0)]
        public double InsertionPointX
        {
            // The setter stores the value with no notification, so bound views do not refresh when
            // this coordinate changes.
            get { return m_insertionPointX; }
            set { m_insertionPointX = value; }
        }
        /// <summary>
        /// Where is this text to placed in the file.
        /// </summary>
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.Both)]
        [DefaultValue(0.0)]
        public double InsertionPointY
        {
            get { return m_insertionPointY; }
            set { m_insertionPointY = value; }
        }
        /// <summary>
        /// Where is this text to placed in the file.
        /// </summary>
        [DefaultValue(0.0)]
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.Both)]
        public double InsertionPointZ
        {
            get { return m_insertionPointZ; }
            set { m_insertionPointZ = value; }
        }
        /// <summary>
        /// how tall is this text to be
        /// </summary>
        [DefaultValue(1.0)]
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.Both)]
        public double Height
        {
            // There is no range check: zero and negative heights are stored as given.
            get { return m_height; }
            set { m_height = value; }
        }
    }
}
