/*
 * Converts a tree item into a left indent of 12 pixels for each nesting level.
 */
using System;
using System.Windows.Data;
using System.Diagnostics;
using System.Windows;
using System.Windows.Controls;

namespace Engine
{
    public class XTreeViewItemToMarginConverter : IValueConverter
    {

        public object Convert(object value, Type targetType, object parameter, System.Globalization.CultureInfo culture)
        {
            
                try
                {
                    XTreeViewItem item = (XTreeViewItem)value;
                    // Counting starts at 1, so a top-level item gets a margin of 12, its child 24
                    // and a grandchild 36.
                    int nLevel = this.GetItemLevel(item, 1);
                    return new Thickness((double)(nLevel * 12), 0, 0, 0);
                }
                catch (System.Exception)
                {
                    // Any value that is not an XTreeViewItem fails the cast and gets no indent.
                    return new Thickness(0);
                }
        }//Convert

        private int GetItemLevel(XTreeViewItem item, int Counter)
        {
            ItemsControl pParentItem = ItemsControl.ItemsControlFromItemContainer(item);
            // Climbs the parent containers and stops at the first one whose type is not exactly
            // XTreeViewItem; the tree control itself ends the count, and so would a subclass.
            return (pParentItem != null && pParentItem.GetType() == typeof(XTreeViewItem)) ? GetItemLevel((XTreeViewItem)pParentItem, Counter + 1) : Counter;
        }// GetItemLevel

        public object ConvertBack(object value, Type targetType, object parameter, System.Globalization.CultureInfo culture)
        {
            Debug.Assert(false);
            return null;
        }//ConvertBack



    }//class
}//namespace
