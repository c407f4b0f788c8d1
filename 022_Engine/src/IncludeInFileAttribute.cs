/*
 * Marks which project file types a property is written to and carries an optional Order number.
 * For example, MasterListRow uses None for its parent link and indexer and Both for its cells.
 * Setting either value raises PropertyChanged, even when the value is unchanged.
 */
using System;
using System.ComponentModel;

namespace Engine
{
    /// <summary>
    /// Used to determine if certain properties belost to certain files or should be included in certain files.
    /// </summary>
    public class IncludeInFileAttribute : Attribute, INotifyPropertyChanged
    {
        public IncludeInFileAttribute(FileTypeEnum fileType)
        {
            FileType = fileType;
        }
        /// <summary>
        /// The single-argument constructor leaves Order at zero.
        /// </summary>
        public IncludeInFileAttribute(FileTypeEnum fileType, int order)
        {
            FileType = fileType;
            Order = order;
        }

        #region INotifyPropertyChanged Members

        public event PropertyChangedEventHandler PropertyChanged;
        public void NotifyPropertyChanged(string propertyName)
        {
            if (PropertyChanged != null)
                PropertyChanged(this, new PropertyChangedEventArgs(propertyName));
        }

        #endregion

        public enum FileTypeEnum
        {
            None,   //Should not be included in any file.
            kbc,
            kbcfg,
            Both,   //Both kbc and kbcfg files.
        }

        FileTypeEnum m_fileType;
        public FileTypeEnum FileType
        {
            get { return m_fileType; }
            set 
            { 
                m_fileType = value;
                NotifyPropertyChanged("FileType");
            }
        }
        int m_order = 0;
        public int Order
        {
            get { return m_order; }
            set 
            { 
                m_order = value;
                NotifyPropertyChanged("Order");
            }
        }
    }
}
