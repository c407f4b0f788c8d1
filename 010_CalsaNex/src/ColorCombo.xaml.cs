/*
 * A combo box of colour swatches; its items, and so SelectedItem, are Color values (the colour of
 * an IO's flow in the schematic grid's IO popup).
 */
using System.Windows.Controls;
using System.Windows.Media;

namespace CalsaNex
{
    /// <summary>
    /// Interaction logic for ColorCombo.xaml
    /// </summary>
    public partial class ColorCombo : ComboBox
    {
        public ColorCombo()
        {
            InitializeComponent();
            ItemsSource = new Color[] { Colors.White, Colors.Red, Colors.Orange, Colors.Yellow, Colors.LimeGreen, Colors.DeepSkyBlue, Colors.Blue, Colors.Purple, Colors.Brown, Colors.Gray, Colors.Black };
        }
    }
}
