/*
 * A grid cell that draws a pipe turning from the left edge down to the bottom edge, all coloured
 * from InletFlowSource. A horizontal tube runs from the left edge, a vertical tube runs to the
 * bottom edge, and a DownLeft elbow sits where they meet, at (MidCell, ManTubeCenter). Each piece
 * is placed only by Grid margins computed from App.Shared sizes. The elbow is added last, so it
 * draws over the tube ends that run into its square.
 */
using System.Linq;
using System.Windows;
using System.Windows.Controls;

namespace CalsaNex
{
    public class DownLeft : Grid
    {
        public DownLeft()
        {
            //pipe in the middle wrt to the x axis, from just past the center to the bottom wrt to the y axis
            Tube pipe = new Tube(Orientation.Vertical, "InletFlowSource");
            // The top margin starts the tube Overlap above the elbow's bottom edge. For example,
            // with ManTubeCenter 50, HalfTubeWidth 5 and Overlap 1, the tube starts at y 54 and
            // the elbow ends at 55.
            pipe.Margin = new Thickness(App.Shared.MidCell - App.Shared.HalfTubeWidth,
                App.Shared.ManTubeCenter + App.Shared.HalfTubeWidth - App.Shared.Overlap,
                App.Shared.MidCell - App.Shared.HalfTubeWidth,
                0);

            //pipe from middle left to center wrt to the y axis
            Tube longPipe = new Tube(Orientation.Horizontal, "InletFlowSource");
            // Top and bottom margins keep the tube to a band 2*HalfTubeWidth high, centred on
            // ManTubeCenter. For example, in a cell 100 wide with MidCell 50, HalfTubeWidth 5 and
            // Overlap 1, the right margin is 46, so the tube reaches x 54, inside the elbow's 45
            // to 55 square.
            longPipe.Margin = new Thickness(0,
                App.Shared.ManTubeCenter - App.Shared.HalfTubeWidth,
                App.Shared.MidCell - App.Shared.HalfTubeWidth + App.Shared.Overlap,
                App.Shared.CellHeight - App.Shared.ManTubeCenter - App.Shared.HalfTubeWidth);


            //Elbow in the middle wrt to the x and y axis
            Elbow elbow = new Elbow(ElbowRotationEnum.DownLeft, "InletFlowSource");
            // The elbow gets a square 2*HalfTubeWidth on each side, centred on MidCell across and
            // ManTubeCenter down.
            elbow.Margin = new Thickness(App.Shared.MidCell - App.Shared.HalfTubeWidth,
                App.Shared.ManTubeCenter - App.Shared.HalfTubeWidth,
                App.Shared.MidCell - App.Shared.HalfTubeWidth,
                App.Shared.CellHeight - App.Shared.ManTubeCenter - App.Shared.HalfTubeWidth);

            // Later children draw over earlier ones, so the tubes go first and the elbow covers
            // their ends.
            Children.Add(longPipe);
            Children.Add(pipe);
            Children.Add(elbow);
        }
    }
}
