/*
 * Tree item that raises PropertyChanged whenever either of its two highlight flags changes. It
 * also makes every item generated beneath it the same type, so the flags exist at every level of a
 * tree.
 */
using Engine;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Controls.Primitives;
using System.ComponentModel;

namespace Engine
{
    public class XTreeViewItem : TreeViewItem, INotifyPropertyChanged
    {
        public event PropertyChangedEventHandler PropertyChanged;
        public void NotifyPropertyChanged(string propertyName)
        {
            if (PropertyChanged != null)
            {
                PropertyChanged.Invoke(this, new PropertyChangedEventArgs(propertyName));
            }
        }
        
        /// <summary>
        /// Children created from plain data items are wrapped in XTreeViewItem rather than
        /// TreeViewItem, so nested levels also carry the highlight properties.
        /// </summary>
        protected override DependencyObject GetContainerForItemOverride()
        {
            return new XTreeViewItem();
        }

        /// <summary>
        /// An item that already is an XTreeViewItem is shown directly and gets no wrapper.
        /// </summary>
        protected override bool IsItemItsOwnContainerOverride(object item)
        {
            return item is XTreeViewItem;
        }

        /// <summary>
        /// No default value is given, so the property starts as false.
        /// </summary>
        public static readonly DependencyProperty TopBorderIsHighlightedProperty = DependencyProperty.Register(
                "TopBorderIsHighlighted", typeof(bool), typeof(XTreeViewItem),
                new FrameworkPropertyMetadata(new PropertyChangedCallback(TopBorderIsHighlightedPropertyChanged)));

        public virtual bool TopBorderIsHighlighted
        {
            get
            {
                
                return (bool)GetValue(TopBorderIsHighlightedProperty);
                
            }
            set
            {
                SetValue(TopBorderIsHighlightedProperty, value);
            }
        }

        /// <summary>
        /// Runs on every value change, whether it comes from SetValue, a binding or a style, and
        /// forwards it as an INotifyPropertyChanged notification.
        /// </summary>
        private static void TopBorderIsHighlightedPropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {
            XTreeViewItem control = (XTreeViewItem)obj;
            control.NotifyPropertyChanged("TopBorderIsHighlighted");
        }

        public static readonly DependencyProperty IsHighlightedProperty = DependencyProperty.Register(
                "IsHighlighted", typeof(bool), typeof(XTreeViewItem),
                new FrameworkPropertyMetadata(new PropertyChangedCallback(IsHighlightedPropertyChanged)));

        public virtual bool IsHighlighted
        {
            get 
            {
                return (bool)GetValue(IsHighlightedProperty);
            }
            set 
            {
                SetValue(IsHighlightedProperty, value);
            }
        }

        private static void IsHighlightedPropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {
            XTreeViewItem control = (XTreeViewItem)obj;

            control.NotifyPropertyChanged("IsHighlighted");
        }

    }
}
