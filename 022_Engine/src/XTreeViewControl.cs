/*
 * Makes a tree view whose generated item containers are XTreeViewItem instances instead of the
 * standard item type. It also exposes a UseChildren2 flag that reports its changes through
 * INotifyPropertyChanged.
 */
using System.Windows;
using System.Windows.Controls;
using System.ComponentModel;

namespace Engine
{
    public class XTreeViewControl : TreeView, INotifyPropertyChanged
    {
        #region INotify

        public event PropertyChangedEventHandler PropertyChanged;

        public void NotifyPropertyChanged(string propertyName)
        {
            if (PropertyChanged != null)
                PropertyChanged(this, new PropertyChangedEventArgs(propertyName));
        }

        #endregion

        /// <summary>
        /// Called for each item that is not already a container; the XTreeViewItem it returns hosts
        /// that item.
        /// </summary>
        protected override DependencyObject GetContainerForItemOverride()
        {
            return new XTreeViewItem();
        }

        /// <summary>
        /// An item that is already an XTreeViewItem is used as it is; anything else gets a
        /// generated container.
        /// </summary>
        protected override bool IsItemItsOwnContainerOverride(object item)
        {
            return item is XTreeViewItem;
        }

        #region UseChildren2 Property

        public static readonly DependencyProperty UseChildren2Property = DependencyProperty.Register("UseChildren2",
        typeof(bool), typeof(XTreeViewControl), new PropertyMetadata(false, 
        new PropertyChangedCallback(UseChildren2PropertyChanged)));

        public bool UseChildren2
        {
            get { return (bool) GetValue(UseChildren2Property); }
            set { SetValue(UseChildren2Property, value); }
        }

        /// <summary>
        /// Raises PropertyChanged on every value change, alongside the dependency property's own
        /// notification; the default value is false.
        /// </summary>
        private static void UseChildren2PropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {
            XTreeViewControl SContainer = (XTreeViewControl)obj;
            SContainer.NotifyPropertyChanged("UseChildren2");
        }

        #endregion

    }
}
