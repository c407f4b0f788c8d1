/*
 * A tree node holding display text, a full path, an icon and its child nodes. Each property setter
 * stores the value and raises PropertyChanged with the property's name so bound views refresh.
 * Children live in an ObservableCollection that reports its own additions and removals.
 */
using System;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Windows.Media;
using System.Windows;
using System.Windows.Controls;

namespace Engine
{
    public class XPreviewTreeItem : DependencyObject, INotifyPropertyChanged
    {
        #region Declarations
        public event PropertyChangedEventHandler PropertyChanged;
        /// <summary>
        /// Raises the event only when a handler is attached; setters call it even if the value is
        /// unchanged.
        /// </summary>
        public void NotifyPropertyChanged(String propertyName)
        {
            if (null != PropertyChanged)
            {
                PropertyChanged(this, new System.ComponentModel.PropertyChangedEventArgs(propertyName));
            }
        }

        private string m_item;
        public string Item { get { return m_item; } set { m_item = value; NotifyPropertyChanged("Item"); } }

        private string _fullPath;
        public string FullPath { get { return _fullPath; } set { _fullPath = value; NotifyPropertyChanged("FullPath"); } }

        private ImageSource _imageSource;
        public ImageSource ImageSource { get { return _imageSource; } set { _imageSource = value; NotifyPropertyChanged("ImageSource"); } }

        public readonly ObservableCollection<XPreviewTreeItem> Items = new ObservableCollection<XPreviewTreeItem>();
        #endregion
    }

    
}
