/*
 * Output field whose string value is the file path of image content; it shows fixed 16- and
 * 32-pixel icons in lists.
 */
using System;
using System.Windows.Controls;
using System.Windows;
using System.Windows.Media;
using System.ComponentModel;

namespace Engine
{
    public class WordContentImageField : GenericOutputField<String>
    {
        #region Constructor
        private string m_filePath="";
        public WordContentImageField(IOutput parentOutput, string name) : base(parentOutput, FieldTypeEnum.WordContentImageField, name)
        {
        }
        public WordContentImageField() : base()
        {
        }//constructor

        #endregion

        #region Properties
        /// <summary>
        /// Both icons return null while the field has no ParentConfigurator. IncludeInFile None
        /// keeps them out of saved files.
        /// </summary>
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        public override ImageSource Icon
        {
            get { if (ParentConfigurator != null) 
                {   return UtilityFunctions.GetImageFromConfigurator(null,"RESOURCES_16x16.png"); }
                else
                {
                    return null;
                }//if
            }//get
        }//Icon

        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        public override ImageSource LargeIcon
        {
                       
            get
            { if (ParentConfigurator != null) 
                {return UtilityFunctions.GetImageFromConfigurator(null, "RESOURCES_32x32.png"); }
                else
                {
                    return null;
                }//if
            }//get
        }//Icon 

      
         /// <summary>
         /// FilePath is the field's Value under another name: reading goes through ValueAsType, and
         /// writing sets Value and then raises a change for "FilePath" so bindings on that name
         /// refresh as well.
         /// </summary>
         [DefaultValue(""),
          IncludeInFile(IncludeInFileAttribute.FileTypeEnum.Both), 
          IncludeWhenNotUserDefined()]
        public String FilePath
        {
            get { return this.ValueAsType; }//get
            set
            {
                Value = value;
                NotifyPropertyChanged("FilePath");
            }//set
        }//FilePath

        #endregion
    }//class
}
