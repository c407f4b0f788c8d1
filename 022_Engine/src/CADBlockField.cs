/*
 * Describes a block inserted into a CAD drawing: the block file path and password, the layer,
 * insertion point, per-axis scale, rotation, X and Y flips, and named numeric parameters for
 * dynamic blocks. Values live in private fields behind properties. FilePath notifies on every set,
 * while Layer, FlipX and FlipY notify only on a real change, and the remaining setters notify
 * nothing. Parameters collect in a list the field owns for its whole life; AddDynamicParameter
 * appends to it.
 */
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Windows;
using System.Windows.Media.Imaging;
using Engine.Output_Fields;

namespace Engine
{
    /// <summary>
    /// Represents a CAD block field.
    /// </summary>
    public class CADBlockField : GenericOutputField<string>
    {
        /// <summary>
        /// Holds the name / value relationships for dynamic blocks.
        /// </summary>
        public class DynBlockParameter
        {
            /// <summary>
            /// Name of the block parameter
            /// </summary>
            public string Name = "";
            /// <summary>
            /// Number value of the block parameter
            /// </summary>
            public double Value = 0;

            /// <summary>
            /// Default Constructor
            /// </summary>
            public DynBlockParameter()
            {
            }

            /// <summary>
            /// Used by AddDynamicParameter; the name is stored as given, so null names and
            /// duplicate names are both accepted.
            /// </summary>
            public DynBlockParameter(string n, double v)
            {
                Name = n;
                Value = v;
            }
        }

        #region Private variables
        /// <summary>
        /// Layer has no initializer, so it starts as null even though its DefaultValue is the empty
        /// string.
        /// </summary>
        private string m_layer;
        private double m_insertionPointX = 0F;
        private double m_insertionPointY = 0F;
        private double m_insertionPointZ = 0F;
        private string m_filePath = "";
        /// <summary>
        /// All three scales start at 1, matching their DefaultValue; the setters accept 0 and
        /// negative factors unchecked.
        /// </summary>
        private double m_XScale = 1F;
        private double m_YScale = 1F;
        private double m_ZScale = 1F;
        /// <summary>
        /// Rotation starts at 0 and is stored as given, with no wrapping: 360 and 0 remain distinct
        /// values.
        /// </summary>
        private double m_rotation = 0F;
        /// <summary>
        /// Starts empty and, like FilePath, Layer and Parameters, carries IncludeWhenNotUserDefined
        /// on its property.
        /// </summary>
        private string m_password = "";
        private bool m_flipX = false;
        private bool m_flipY = false;
        /// <summary>
        /// Readonly keeps the same list instance for the field's lifetime; entries are added
        /// through AddDynamicParameter or through the list that Parameters returns.
        /// </summary>
        private readonly List<DynBlockParameter> m_parameters = new List<DynBlockParameter>();
        #endregion
        /// <summary>
        /// Normal constructor.
        /// </summary>
        /// <param name="parentOutput"></param>
        /// <param name="name"></param>
        public CADBlockField(IOutput parentOutput, string name)
            : base(parentOutput, FieldTypeEnum.CADBlockField, name)         
        {
        }

        /// <summary>
        /// Constructor for cloning
        /// </summary>
        public CADBlockField()
        {
            
        }
        /// <summary>
        /// Where is this block to placed in the file.
        /// </summary>
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.Both)]
        [DefaultValue(0.0)]
        public double InsertionPointX
        {
            get { return m_insertionPointX; }
            set { m_insertionPointX = value; }
        }
        /// <summary>
        /// Where is this block to placed in the file.
        /// </summary>
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.Both)]
        [DefaultValue(0.0)]
        public double InsertionPointY
        {
            get { return m_insertionPointY; }
            set { m_insertionPointY = value; }
        }
        /// <summary>
        /// Where is this block to placed in the file.
        /// </summary>
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.Both)]
        [DefaultValue(0.0)]
        public double InsertionPointZ
        {
            get { return m_insertionPointZ; }
            set { m_insertionPointZ = value; }
        }

        /// <summary>
        /// Where is the block file located
        /// </summary>
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.Both)]
        [DefaultValue("")]
        [IncludeWhenNotUserDefined]
        public string FilePath
        {
            get { return m_filePath; }
            set
            {
                // Stores any value, including null or a path that does not exist; nothing here
                // checks it.
                m_filePath = value;
                // Notifies on every set, even when the path is unchanged.
                NotifyPropertyChanged("FilePath");
            }
        }
        /// <summary>
        /// How many times do you want to scale the block in X
        /// </summary>
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.Both)]
        [DefaultValue(1.0)]
        public double XScale
        {
            get { return m_XScale; }
            set { m_XScale = value; }
        }
        /// <summary>
        /// How many times do you want to scale the block in Y
        /// </summary>
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.Both)]
        [DefaultValue(1.0)]
        public double YScale
        {
            get { return m_YScale; }
            set { m_YScale = value; }
        }
        /// <summary>
        /// How many times do you want to scale the block in Z
        /// </summary>
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.Both)]
        [DefaultValue(1.0)]
        public double ZScale
        {
            get { return m_ZScale; }
            set { m_ZScale = value; }
        }
        /// <summary>
        /// How much do you want to rotate the block
        /// </summary>
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.Both)]
        [DefaultValue(0.0)]
        public double Rotation
        {
            get { return m_rotation; }
            set { m_rotation = value; }
        }
        /// <summary>
        /// Password for the file
        /// </summary>
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.Both)]
        [DefaultValue("")]
        [IncludeWhenNotUserDefined]
        public string Password
        {
            get { return m_password; }
            set { m_password = value; }
        }
        /// <summary>
        /// Overrides the insertion point layer if set.
        /// </summary>
        [IncludeWhenNotUserDefined]
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.Both)]
        [DefaultValue("")]
        public string Layer
        {
            get { return m_layer; }
            set
            {
                // Compares before assigning so the notification fires only on a real change;
                // Object.Equals treats two nulls as equal but null and an empty string as
                // different.
                bool changed = !Object.Equals(m_layer, value);
                m_layer = value;
                if (changed)
                {
                    NotifyPropertyChanged("Layer");
                }
            }
        }
        /// <summary>
        /// Gets or Sets a value indicating whether the X axis of the block gets flipped.
        /// </summary>
        [DefaultValue(false)]
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.Both)]
        public bool FlipX
        {
            get
            {
                return m_flipX;
            }
            set
            {
                // Object.Equals on two bools is a plain value comparison, so changed is true only
                // when the flag actually flips.
                bool changed = !Object.Equals(m_flipX, value);
                m_flipX = value;
                if (changed)
                {
                    NotifyPropertyChanged("FlipX");
                }
            }
        }

        [DefaultValue(false)]
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.Both)]
        public bool FlipY
        {
            get
            {
                return m_flipY;
            }
            set
            {
                // Follows the same compare-then-notify pattern as FlipX; setting false on a new
                // field raises nothing.
                bool changed = !Object.Equals(m_flipY, value);
                m_flipY = value;
                if (changed)
                {
                    NotifyPropertyChanged("FlipY");
                }
            }
        }

        /// <summary>
        /// A list of name value pair objects to represent parameters for dynamic block files.
        /// </summary>
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.Both)]
        [IncludeWhenNotUserDefined]
        public List<DynBlockParameter> Parameters
        {
            // Returns the live list, not a copy, so adding or removing through it changes this
            // field's parameters directly.
            get { return m_parameters; }
        }

        /// <summary>
        /// Add a name value pair for a dynamic block parameter.
        /// </summary>
        /// <param name="name"></param>
        /// <param name="value"></param>
        public void AddDynamicParameter(string name, double value)
        {
            // Always appends: adding the same name twice keeps both entries in insertion order,
            // and nothing here looks them up by name.
            m_parameters.Add(new DynBlockParameter(name, value));
        }
    }
}
