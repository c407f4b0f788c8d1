/*
 * Holds one starting entry for a bill of materials. It has an item number and a per-unit quantity
 * that are written to both file types, plus a generated name and a watch flag that are not saved.
 * Changes are reported through PropertyChanged: ID and UnitQty on every assignment, and IsWatched
 * only when the value actually differs.
 */
using System.ComponentModel;

namespace Engine
{
    [KBObject(
              WriteTypeInfoToFile = false,
              WriteTypeInfoToString = false,
              WriteFileHeaderForObject = false,
              AttributeHelpers = new string[] { },
              HelpURL = "",
              IconUri = "",
              ToolboxFolderName = "")]
    public class StartingBOMItem : IKBObject
    {

        public event PropertyChangedEventHandler PropertyChanged;
        // Subscribers are checked first because invoking an event with no handlers would throw.
        public void NotifyPropertyChanged(string propertyName)
        {
            if (this.PropertyChanged != null)
            {
                this.PropertyChanged(this, new PropertyChangedEventArgs(propertyName));
            }
        }

        #region Properties
        string m_id = "";
        /// <summary>
        /// The item number in the BOM
        /// </summary>
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.Both)]
        [DefaultValue("")]
        public string ID
        {
            get { return this.m_id; }
            set 
            { 
                this.m_id = value;
                this.NotifyPropertyChanged("ID");
            }
        }

        double m_unitQty = 0.0;

        /// <summary>
        /// The quantity of this item per unit
        /// </summary>
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.Both)]
        [DefaultValue(0.0)]
        public double UnitQty
        {
            get { return this.m_unitQty; }
            set 
            { 
                this.m_unitQty = value;
                this.NotifyPropertyChanged("UnitQty");
            }
        }

        string m_name;

        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        public string Name
        {
            get
            {
                // The name is generated with the "SBI" prefix on first read and then kept, so
                // repeated reads return the same value; the setter discards anything assigned.
                if (string.IsNullOrEmpty(this.m_name))
                {
                    this.m_name = UtilityFunctions.GetRandomName("SBI");
                }
                return this.m_name;
            }
            set { }
        }

        // Always reports true; assignments are ignored.
        public bool UserDefined
        {
            get
            {
                return true;
            }
            set { }
        }

        bool m_isWatched = true;

        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        public bool IsWatched
        {
            get { return this.m_isWatched; }
            set
            {
                // The old and new values are compared before storing, so setting the same value
                // raises no notification.
                bool notify = !object.Equals(this.m_isWatched, value);
                this.m_isWatched = value;

                if (notify)
                {
                    this.NotifyPropertyChanged("IsWatched");
                }
            }
        }
           

        #endregion

    }
}
