/*
 * Code-behind for a tooltip control whose XAML holds only an empty Grid.
 */
using System.Windows;
using System.Windows.Controls;

namespace CalsaNex
{
    /// <summary>
    /// Interaction logic for PartTooltip.xaml
    /// </summary>
    public partial class PartTooltip : UserControl
    {
        public PartTooltip()
        {
            InitializeComponent();
        }
    }
}
