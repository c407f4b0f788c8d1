/*
 * Holds a pair of strings, an item and its detail, for data binding. Each setter stores its value
 * and raises PropertyChanged on every assignment, even when the value is unchanged.
 */
using System.ComponentModel;
using System.Windows;

namespace Engine
{
    public class ItemDetail : INotifyPropertyChanged
    {
        #region Properties.

        #region Item
        string m_item;
        public string Item
        {
            get { return m_item; }
            set
            {
                m_item = value;
                NotifyPropertyChanged("Item");
            }
        }
        #endregion Item

        #region Detail

        string m_detail;
        public string Detail
        {
            get { return m_detail; }
            set
            {
                m_detail = value;
                NotifyPropertyChanged("Detail");
            }
        }

        #endregion Detail
        #endregion Properties.


        #region Eventhandling.

        public event PropertyChangedEventHandler PropertyChanged;
        /// <summary>
        /// Does nothing while no handler is subscribed.
        /// </summary>
        public void NotifyPropertyChanged(string propertyName)
        {
            if (PropertyChanged != null)
                PropertyChanged(this, new PropertyChangedEventArgs(propertyName));
        }


        #endregion Eventhandling.


        public ItemDetail(string MyItem, string MyDetail)
        {
            // Nothing can be subscribed inside the constructor, so these notifications reach no
            // one.
            Item = MyItem;
            Detail = MyDetail;
        }
    }


}
