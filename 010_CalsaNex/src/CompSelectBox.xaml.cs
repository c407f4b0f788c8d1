/*
 * Lists the loaded components (the component manager's prototype cells, each with its symbol and
 * name). Picking one raises SelectionChanged with the component's name; the list then drops its
 * selection, so the same component can be picked again for other cells.
 */
using System.Windows.Controls;

namespace CalsaNex
{
    /// <summary>
    /// Interaction logic for CompSelectBox.xaml
    /// </summary>
    public partial class CompSelectBox : UserControl
    {
        public event CompSelectBoxSelectionChangedEventHandler SelectionChanged;

        public CompSelectBox()
        {
            InitializeComponent();
        }

        private void OnSelectionChanged(string selectedCompName)
        {
            if (SelectionChanged != null)
            {
                SelectionChanged(selectedCompName);
            }
        }

        public void lbComponents_SelectionChanged(object sender, SelectionChangedEventArgs e)
        {
            SchematicCell cell = lbComponents.SelectedItem as SchematicCell;
            if (cell == null)
            {
                return;
            }
            OnSelectionChanged(cell.ComponentName);
            lbComponents.SelectedItem = null;
        }
    }
}
