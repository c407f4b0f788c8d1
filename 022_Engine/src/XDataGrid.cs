/*
 * The engine's data grid: the WPF DataGrid under the engine's own name, which the engine's
 * styles (XDataGridStyles) and views use.
 */
using System.Windows.Controls;

namespace Engine
{
    public class XDataGrid : DataGrid
    {
    }
}
