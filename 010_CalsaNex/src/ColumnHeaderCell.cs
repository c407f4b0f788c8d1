/*
 * A Cell subclass whose constructor only calls the base constructor.
 */
using System.Windows;
using System.Windows.Controls;

namespace CalsaNex
{
    public class ColumnHeaderCell : Cell
    {
        public ColumnHeaderCell()
            : base()
        {
        }
    }
}
