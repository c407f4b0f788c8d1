/*
 * Chooses a component symbol DataTemplate for a cell in a MultiBinding. values[0] is a symbol name
 * and values[1] is a "grid_row_column" key. Cells that are not component cells get the template
 * for values[0]. Component cells that belong to a multi-position component get the template of the
 * root cell's symbol, so every position shows the same symbol. Any other case gets the empty
 * template.
 */
using System;
using System.Windows.Data;
using System.Windows;
using CalsaNexInterfaces;

namespace CalsaNex
{
    public class ComponentPathConverterWithMultiPos : IMultiValueConverter
    {
        public object Convert(object[] values, Type targetType, object parameter, System.Globalization.CultureInfo culture)
        {
            string colXrow = System.Convert.ToString(values[0]);
            string indices = System.Convert.ToString(values[1]);

            // Convert.ToString on UnsetValue gives the text of its ToString, so the check compares
            // strings to catch a binding that has not resolved yet.
            if (colXrow == DependencyProperty.UnsetValue.ToString() || indices == DependencyProperty.UnsetValue.ToString())
            {
                return UtilityFunctions.FindResource(Properties.Resources.compIDEmpty) as DataTemplate;
            }

            // For example, "2_5_7" gives grid 2, row 5 and column 7. A key with fewer than three
            // parts throws IndexOutOfRangeException, and a non-numeric part throws
            // FormatException.
            string[] gridCell = indices.Split('_');
            int gindex = System.Convert.ToInt32(gridCell[0]);
            int rindex = System.Convert.ToInt32(gridCell[1]);
            int cindex = System.Convert.ToInt32(gridCell[2]);

            SchematicGrid schematicGrid = App.Shared.ActiveProject.Grids[gindex];

            // If the cell is not a SchematicCell, the as-cast gives null and the next line throws.
            SchematicCell cell = schematicGrid.Cell(rindex, cindex) as SchematicCell;
            if (cell.Functionality != Schem.COMPS)
            {
                return new ComponentPathConverter().Convert(colXrow, typeof(DataTemplate), null, null);
            }
            else
            {
                if (UtilityFunctions.IsMultiPositionComponentCell(cell))
                {
                    // MCRoot gives the root cell's coordinates, and its CompSymbolName is used in
                    // place of this cell's own name.
                    SchematicCell rootCell = schematicGrid.Cell(cell.MCRoot.Row, cell.MCRoot.Column) as SchematicCell;
                    return new ComponentPathConverter().Convert(rootCell.CompSymbolName, typeof(DataTemplate), null, null);
                }
                else
                {
                    return UtilityFunctions.FindResource(Properties.Resources.compIDEmpty) as DataTemplate;
                }
            }
        }

        public object[] ConvertBack(object value, Type[] targetTypes, object parameter, System.Globalization.CultureInfo culture)
        {
            throw new System.NotSupportedException();
        }
    }
}
