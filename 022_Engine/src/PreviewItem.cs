/*
 * Holds one entry of a preview list: display text, a full path and an icon, each in a plain field
 * whose setter raises PropertyChanged so that bound views refresh.
 */
using System.Windows;
using System.Windows.Media;
using System.ComponentModel;

namespace Engine
{
    /// <summary>
    /// Derives from DependencyObject but registers no dependency properties, so all change
    /// notification goes through INotifyPropertyChanged.
    /// </summary>
    public class PreviewItem : DependencyObject, INotifyPropertyChanged
    {
        #region INotifyPropertyChanged

        public event PropertyChangedEventHandler PropertyChanged;

        /// <summary>
        /// Does nothing when no listener is attached; the setters call it every time, even when the
        /// new value equals the old one.
        /// </summary>
        public void NotifyPropertyChanged(string propertyName)
        {
            if (PropertyChanged != null)
                PropertyChanged(this, new PropertyChangedEventArgs(propertyName));
        }

        #endregion

        public string Item
        {
            get { return m_item; }
            set
            {
                m_item = value;
                NotifyPropertyChanged("Item");
            }
        }

        public string FullPath
        {
            get { return _fullPath; }
            set
            {
                _fullPath = value;
                NotifyPropertyChanged("FullPath");
            }
        }

        public ImageSource ImageSource
        {
            get { return _imageSource; }
            set
            {
                _imageSource = value;
                NotifyPropertyChanged("ImageSource");
            }
        }

        /// <summary>
        /// All three fields start out null until a setter runs.
        /// </summary>
        private string m_item;
        private string _fullPath;
        private ImageSource _imageSource;
    }
}
