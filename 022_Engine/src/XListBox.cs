/*
 * The engine's list box: the WPF ListBox under the engine's own name, which the engine's styles
 * (XListBoxStyles) and views use.
 */
using System.Windows.Controls;

namespace Engine
{
    public class XListBox : ListBox
    {
    }
}
