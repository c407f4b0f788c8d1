/*
 * Draws an outlet cell that turns a vertical outlet tube into a horizontal tube through an UpRight
 * elbow. The horizontal tube runs from the elbow to the right edge only. The layout is otherwise
 * the same as EndThru, with the elbow in place of the tee.
 */
using System.Windows;
using System.Windows.Controls;

namespace CalsaNex
{
    public class EndRight : Grid
    {
        public EndRight()
        {
            Tube tubeVOut = new Tube(System.Windows.Controls.Orientation.Vertical, "OutletFlowSource");
            tubeVOut.Margin = new Thickness(App.Shared.MidCell - App.Shared.HalfTubeWidth, App.Shared.MidCell + App.Shared.HalfIOTubeGap, App.Shared.MidCell - App.Shared.HalfTubeWidth, App.Shared.CellHeight - App.Shared.ManTubeCenter + App.Shared.HalfTubeWidth - App.Shared.Overlap);

            Tube tubeH = new Tube(System.Windows.Controls.Orientation.Horizontal, "OutletFlowSource");
            // The left margin MidCell − HalfTubeWidth + Overlap starts the tube Overlap to the
            // right of the elbow's left edge, so its start lies under the elbow.
            tubeH.Margin = new Thickness(App.Shared.MidCell - App.Shared.HalfTubeWidth + App.Shared.Overlap, App.Shared.ManTubeCenter - App.Shared.HalfTubeWidth, 0, App.Shared.CellHeight - App.Shared.ManTubeCenter - App.Shared.HalfTubeWidth);

            Elbow elbow = new Elbow(ElbowRotationEnum.UpRight, "OutletFlowSource");
            elbow.Margin = new Thickness(App.Shared.MidCell - App.Shared.HalfTubeWidth, App.Shared.ManTubeCenter - App.Shared.HalfTubeWidth, App.Shared.MidCell - App.Shared.HalfTubeWidth, App.Shared.CellHeight - App.Shared.ManTubeCenter - App.Shared.HalfTubeWidth);

            this.Children.Add(tubeH);
            this.Children.Add(tubeVOut);
            // The elbow is added last so it covers both tube ends.
            this.Children.Add(elbow);
        }
    }
}
