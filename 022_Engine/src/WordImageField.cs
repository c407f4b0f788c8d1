/*
 * Describes an image field that an output places in a Word document. It stores the image file
 * path, a line position, and a width and height that both default to 128. Every setter raises a
 * change notification so editors refresh, and all four values are saved to project files. Icons
 * are supplied only once the field belongs to a configurator.
 */
using System.Windows.Media;
using System.ComponentModel;

namespace Engine
{
    public class WordImageField : GenericOutputField<string>
    {
        /// <summary>
        /// Creates the field under the given output with the WordImageField field type; the
        /// parameterless constructor leaves all settings at their defaults.
        /// </summary>
        public WordImageField(IOutput parentOutput, string name)
            :base(parentOutput, FieldTypeEnum.WordImageField, name)
        {

        }

        public WordImageField()
        {}

        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]

        public override ImageSource Icon
        {
            // Returns null while the field has no configurator, so a detached field shows no icon;
            // otherwise it loads the 16x16 resource image. LargeIcon follows the same rule with
            // the 32x32 image.
            get 
            {
                ImageSource retValue;
                if (ParentConfigurator != null)
                {
                    retValue = UtilityFunctions.GetImageFromConfigurator(null, "RESOURCES_16x16.png", 0);
                }
                else
                {
                    retValue = null;
                }

                return retValue;
            }
        }

        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]

        public override ImageSource LargeIcon
        {
            get 
            {
                ImageSource retValue;
                if (ParentConfigurator != null)
                {
                    retValue = UtilityFunctions.GetImageFromConfigurator(null, "RESOURCES_32x32.png", 0);
                }
                else
                {
                    retValue = null;
                }

                return retValue;
            }
        }

        #region Properties for WordImageField

        private string m_filePath = "";
        [DefaultValue("")]
        [IncludeWhenNotUserDefined]
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.Both)]
        public string FilePath
        {
            get { return m_filePath; }
            set { m_filePath = value; NotifyPropertyChanged("FilePath"); }
        }

        /// <summary>
        /// LinePosition starts at -1 and the sizes at 128; the setters store any value without
        /// range checks.
        /// </summary>
        private int m_linePosition = -1;
        [DefaultValue(-1)]
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.Both)]
        public int LinePosition
        {
            get { return m_linePosition; }
            set { m_linePosition = value; NotifyPropertyChanged("LinePosition"); }
        }


        private int m_sizeX = 128;
        [DefaultValue(128)]
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.Both)]
        public int SizeX
        {
            get { return m_sizeX; }
            set { m_sizeX = value; NotifyPropertyChanged("SizeX"); }
        }

        private int m_sizeY = 128;
        [DefaultValue(128)]
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.Both)]
        public int SizeY
        {
            get { return m_sizeY; }
            set { m_sizeY = value; NotifyPropertyChanged("SizeY"); }
        }
        #endregion
    }
}
