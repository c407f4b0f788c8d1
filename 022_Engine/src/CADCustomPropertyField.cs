/*
 * Describes a string output field that targets a custom property in a CAD part. It can point at
 * another part or part family, named by PartName and PartFamilyName. Both names start empty, are
 * saved to both file types, and raise PropertyChanged on every assignment, even when the value is
 * unchanged.
 */
using System.ComponentModel;
using System.Linq;
using System.Windows.Media;

namespace Engine
{   
    public class CADCustomPropertyField : GenericOutputField<string>
    {
        string m_partName = "";
        string m_partFamilyName = "";

        public CADCustomPropertyField(IOutput parentOutput, string name)
            : base(parentOutput, FieldTypeEnum.CADCustomPropertyField, name)
        {
        }

        /// <summary>
        /// Passes no parent, field type or name to the base.
        /// </summary>
        public CADCustomPropertyField()
            : base()
        {
        }

        #region Icon
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        override public ImageSource Icon
        {
            get
            {
                ImageSource ret;

                // The icon depends only on whether a parent configurator exists. Without one the
                // getter returns null; otherwise PROPERTY.png is loaded on every read.
                if (this.ParentConfigurator != null)
                {
                    ret = UtilityFunctions.GetImageFromConfigurator(null, "PROPERTY.png", 0);
                }
                else
                {
                    ret = null;
                }

                return ret;
            }
        }
        #endregion 

        #region Properties

        /// <summary>
        /// Name of the part containing the property if different from the current part.
        /// </summary>
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.Both)]
        [DefaultValue("")]
        public string PartName
        {
            get { return this.m_partName; }
            set { 
                this.m_partName = value;
                NotifyPropertyChanged("PartName");
            }
        }

        /// <summary>
        /// Name of the part family containing the property if different from the current part.
        /// </summary>
        [IncludeWhenNotUserDefined]
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.Both)]
        [DefaultValue("")]
        public string PartFamilyName
        {
            get { return this.m_partFamilyName; }
            set
            {
                this.m_partFamilyName = value;
                NotifyPropertyChanged("PartFamilyName");
            }
        }
        
        #endregion     
    }
}
