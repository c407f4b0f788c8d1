/*
 * Defines an attribute that tags a member with a single treatment ID, and raises PropertyChanged
 * when that ID is reassigned.
 */
using System;
using System.ComponentModel;

namespace Engine
{
    /// <summary>
    /// Attribute to make ELTALIA special treatment of item
    /// </summary>
    public class KBSpecialTreatmentAttribute : System.Attribute, INotifyPropertyChanged
    {
        #region INotifyPropertyChanged
        public event PropertyChangedEventHandler PropertyChanged = null;

        public void NotifyPropertyChanged(string propertyName)
        {
            if (PropertyChanged != null)
            {
                PropertyChanged(this, new PropertyChangedEventArgs(propertyName));
            }
        }
        #endregion

        /// <summary>
        /// MasterListCellCallback is the only member and is numbered 1, so the enum's default of 0
        /// has no name; the constructor always sets an explicit ID.
        /// </summary>
        public enum TreatmentIDEnum
        {
            MasterListCellCallback = 1,
        }

        #region properties
        public TreatmentIDEnum TreatmentID
        {
            get { return m_treatmentID; }
            set
            {
                m_treatmentID = value;
                NotifyPropertyChanged("TreatmentID");
            }
        }
        private TreatmentIDEnum m_treatmentID;
        #endregion

        /// <summary>
        /// Assigns through the TreatmentID setter. No handler can be attached yet during
        /// construction, so nothing is notified.
        /// </summary>
        public KBSpecialTreatmentAttribute(TreatmentIDEnum treatmentID)
        {
            TreatmentID = treatmentID;
        }
    }
}
