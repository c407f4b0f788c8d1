/*
 * A Cell subtype that adds no members, so it behaves exactly like Cell under its own type.
 */
using System.Windows;
using System.Windows.Controls;

namespace CalsaNex
{
    public class RowHeaderCell : Cell
    {
        public RowHeaderCell()
        {
        }
    }
}
