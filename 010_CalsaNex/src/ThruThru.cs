/*
 * Builds a cell-sized four-way junction: a vertical tube through the cell's middle, a horizontal
 * tube on each side at ManTubeCenter, and a cross fitting where they meet. Each piece's position
 * comes from margins built from App.Shared sizes, and all four use the "InletFlowSource" key.
 */
using System.Windows;
using System.Windows.Controls;

namespace CalsaNex
{
    public class ThruThru : Grid
    {

        public ThruThru()
        {
            // base values
            Tube tubeVert = new Tube(Orientation.Vertical, "InletFlowSource");
            tubeVert.Margin = new Thickness(
                App.Shared.MidCell - App.Shared.HalfTubeWidth, 0,
                App.Shared.MidCell - App.Shared.HalfTubeWidth, 0);

            Tube tubeLeft = new Tube(Orientation.Horizontal, "InletFlowSource");
            // The top and bottom margins leave a band 2 × HalfTubeWidth tall, centred on
            // ManTubeCenter; the inner margin is Overlap smaller than the vertical tube's edge, so
            // the tube runs under it.
            tubeLeft.Margin = new Thickness(
                0, App.Shared.ManTubeCenter - App.Shared.HalfTubeWidth,
                App.Shared.MidCell + App.Shared.HalfTubeWidth - App.Shared.Overlap, 
                App.Shared.CellHeight - App.Shared.ManTubeCenter - App.Shared.HalfTubeWidth);

            Tube tubeRight = new Tube(Orientation.Horizontal, "InletFlowSource");
            // Starts at MidCell + HalfTubeWidth - Overlap, which is Overlap inside the vertical
            // tube's right edge, so no gap shows at the joint.
            tubeRight.Margin = new Thickness(
                App.Shared.MidCell + App.Shared.HalfTubeWidth - App.Shared.Overlap, 
                App.Shared.ManTubeCenter - App.Shared.HalfTubeWidth, 0,
                App.Shared.CellHeight - App.Shared.ManTubeCenter - App.Shared.HalfTubeWidth);

            Cross cross = new Cross("InletFlowSource");
            cross.Margin = new Thickness(
                App.Shared.MidCell - App.Shared.HalfTubeWidth, App.Shared.ManTubeCenter - App.Shared.HalfTubeWidth,
                App.Shared.MidCell - App.Shared.HalfTubeWidth, App.Shared.CellHeight - App.Shared.ManTubeCenter - App.Shared.HalfTubeWidth);

            Children.Add(tubeVert);
            Children.Add(tubeLeft);
            Children.Add(tubeRight);
            // Added last so the cross draws on top of the three tubes in the Grid.
            Children.Add(cross);
        }
    }
}
