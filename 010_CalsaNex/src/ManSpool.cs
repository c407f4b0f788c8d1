/*
 * A grid cell holding one horizontal tube coloured from ManifoldFlowSource: a manifold spool, the
 * manifold passing through the cell on the ManTubeCenter row from the left edge to the right edge.
 * FunctionalityPathConverter also lays it under the drawing of a cell that a manifold run marks
 * IsManifoldSpool.
 */
using System.Windows;
using System.Windows.Controls;

namespace CalsaNex
{
    public class ManSpool : Grid
    {
        public ManSpool()
        {
            Tube pipe = new Tube(Orientation.Horizontal, "ManifoldFlowSource");
            pipe.Margin = new Thickness(0, App.Shared.ManTubeCenter - App.Shared.HalfTubeWidth, 0, App.Shared.CellHeight - App.Shared.ManTubeCenter - App.Shared.HalfTubeWidth);

            Children.Add(pipe);
        }
    }
}
