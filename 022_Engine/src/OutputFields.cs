/*
 * Defines two output field types that hold string values: a document-line field with position and
 * text-styling settings, and a CAD axis field. Both take their tree icons from the configurator's
 * images and return no icon while they have no parent configurator.
 */
using System.Windows.Controls;
using System.Windows.Media;
using System.Windows;
using System.ComponentModel;

namespace Engine
{
    public class WordLineField : GenericOutputField<string>
    {
        public WordLineField(IOutput parentOutput, string name)
            : base(parentOutput, FieldTypeEnum.WordLineField, name)
        {
        }

        public WordLineField()
            : base()
        {
        }

        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        public override ImageSource Icon
        {
            get
            {
                // The icon is looked up only once the field belongs to a configurator. Until then
                // the getter returns null.
                if (this.ParentConfigurator != null)
                    return UtilityFunctions.GetImageFromConfigurator(null, "DOCLINE_16x16.png", 0);
                return null;
            }
        }
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        public override ImageSource LargeIcon
        {
            get
            {
                if (this.ParentConfigurator != null)
                    return UtilityFunctions.GetImageFromConfigurator(null, "DOCLINE_32x32.png", 0);
                return null;
            }
        }

        /// <summary>
        /// Each DefaultValue attribute below repeats its field's initializer, so the two must be
        /// changed together.
        /// </summary>
        private int m_linePosition = -1;
        [DefaultValue(-1)]
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.Both)]
        public int LinePosition
        {
            get
            {
                return (m_linePosition);
            }
            set
            {
                m_linePosition = value;
            }
        }

        /// <summary>
        /// The styling settings are stored exactly as given. The setters do no validation and raise
        /// no change notification.
        /// </summary>
        private string m_color = "000000";
        [DefaultValue("000000")]
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.Both)]
        public string Color
        {
            get
            {
                return (m_color);
            }
            set
            {
                m_color = value;
            }
        }

        private string m_font = "Verdana";
        [DefaultValue("Verdana")]
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.Both)]
        public string Font
        {
            get
            {
                return (m_font);
            }
            set
            {
                m_font = value;
            }
        }

        private int m_fontSize = 32;
        [DefaultValue(32)]
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.Both)]
        public int FontSize
        {
            get
            {
                return (m_fontSize);
            }
            set
            {
                m_fontSize = value;
            }
        }
    }

    /// <summary>
    /// Only a small icon is overridden here, so LargeIcon keeps whatever the base class supplies.
    /// </summary>
    public class CADAxisField : GenericOutputField<string>
    {
        public CADAxisField(IOutput parentOutput, string name)
            : base(parentOutput, FieldTypeEnum.CADAxisField, name)
        {
        }

        public CADAxisField()
            : base()
        {
        }

        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        public override ImageSource Icon
        {
            get
            {
                if (this.ParentConfigurator != null)
                    return UtilityFunctions.GetImageFromConfigurator(null, "AXIS.png", 0);
                return null;
            }
        }
    }
}
