/*
 * Holds the settings for one CAD layer as an output field with a string value: layer name, line
 * type, colour, lineweight and the add, activate, freeze, lock and plot flags. All settings are
 * plain stored values with no logic in their accessors. Each is marked IncludeWhenNotUserDefined
 * and IncludeInFile Both, and its DefaultValue attribute matches the field initializer.
 */
namespace Engine
{
    public class CADLayerField : GenericOutputField<string>
    {
        /// <summary>
        /// Backing fields; a new field starts with empty name, line type and colour, ToAdd,
        /// SetActive and IsPlottable true, IsFreeze and IsLock false, and lineweight lnWtByBlock.
        /// </summary>
        string m_layerName = "";
        string m_lineType = "";
        bool m_toAdd = true;
        bool m_setActive = true;
        bool m_isFreeze = false;
        LayerLineWeight m_lineweight = LayerLineWeight.lnWtByBlock;
        string m_color = "";
        bool m_isLock = false;
        bool m_isPlottable = true;

        /// <summary>
        /// Passes FieldTypeEnum.CADLayerField to the base so the field is typed as a layer field.
        /// </summary>
        public CADLayerField(Engine.IOutput parentOutput, string name) : base(parentOutput, FieldTypeEnum.CADLayerField, name) { }
        /// <summary>
        /// Leaves the parent and name to the base class defaults.
        /// </summary>
        public CADLayerField() : base() { }

        #region LayerName
        /// <summary>
        /// Unlike the table field's setters, none of these setters raises a change notification, so
        /// a binding does not see a value changed in code until it re-reads the property.
        /// </summary>
        [IncludeWhenNotUserDefined]
        [System.ComponentModel.DefaultValue("")]
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.Both)]
        public string LayerName
        {
            get
            {
                return m_layerName;
            }
            set
            {
                m_layerName = value;
            }
        }
        #endregion

        #region LineType
        [System.ComponentModel.DefaultValue("")]
        [IncludeWhenNotUserDefined]
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.Both)]
        public string LineType
        {
            get
            {
                return m_lineType;
            }
            set
            {
                m_lineType = value;
            }
        }
        #endregion

        [IncludeWhenNotUserDefined]
        [System.ComponentModel.DefaultValue(true)]
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.Both)]
        public bool ToAdd
        {
            get
            {
                return m_toAdd;
            }
            set
            {
                m_toAdd = value;
            }
        }

        [System.ComponentModel.DefaultValue(true)]
        [IncludeWhenNotUserDefined]
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.Both)]
        public bool SetActive
        {
            get
            {
                return m_setActive;
            }
            set
            {
                m_setActive = value;
            }
        }

        #region IsFreeze
        [IncludeWhenNotUserDefined]
        [System.ComponentModel.DefaultValue(false)]
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.Both)]
        public bool IsFreeze
        {
            get
            {
                return m_isFreeze;
            }
            set
            {
                m_isFreeze = value;
            }
        }
        #endregion

        /// <summary>
        /// The default is given as an enum member, so it stays correct even if the numeric values
        /// of LayerLineWeight change.
        /// </summary>
        [System.ComponentModel.DefaultValue(LayerLineWeight.lnWtByBlock)]
        [IncludeWhenNotUserDefined]
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.Both)]
        public LayerLineWeight Lineweight
        {
            get
            {
                return m_lineweight;
            }
            set
            {
                m_lineweight = value;
            }
        }

        [IncludeWhenNotUserDefined]
        [System.ComponentModel.DefaultValue("")]
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.Both)]
        public string Color
        {
            get
            {
                return m_color;
            }
            set
            {
                m_color = value;
            }
        }

        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.Both)]
        [System.ComponentModel.DefaultValue(false)]
        [IncludeWhenNotUserDefined]
        public bool IsLock
        {
            get
            {
                return m_isLock;
            }
            set
            {
                m_isLock = value;
            }
        }

        [System.ComponentModel.DefaultValue(true)]
        [IncludeWhenNotUserDefined]
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.Both)]
        public bool IsPlottable
        {
            get
            {
                return m_isPlottable;
            }
            set
            {
                m_isPlottable = value;
            }
        }
    }
}
