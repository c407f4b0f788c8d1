/*
 * Draws an outlet cell with a horizontal tube across the full width at ManTubeCenter height. An
 * upward-facing tee sits at the middle column, and a vertical outlet tube rises from the tee
 * toward the top.
 */
using System.Windows;
using System.Windows.Controls;

namespace CalsaNex
{
    public class EndThru : Grid
    {
        public EndThru()
        {
            Tube tubeVOut = new Tube(System.Windows.Controls.Orientation.Vertical, "OutletFlowSource");
            // The bottom margin puts the tube's lower end at ManTubeCenter − HalfTubeWidth +
            // Overlap from the top, which is Overlap below the tee's top edge.
            tubeVOut.Margin = new Thickness(App.Shared.MidCell - App.Shared.HalfTubeWidth, App.Shared.MidCell + App.Shared.HalfIOTubeGap, App.Shared.MidCell - App.Shared.HalfTubeWidth, App.Shared.CellHeight - App.Shared.ManTubeCenter + App.Shared.HalfTubeWidth - App.Shared.Overlap);

            Tube tubeH = new Tube(System.Windows.Controls.Orientation.Horizontal, "OutletFlowSource");
            tubeH.Margin = new Thickness(0, App.Shared.ManTubeCenter - App.Shared.HalfTubeWidth, 0, App.Shared.CellHeight - App.Shared.ManTubeCenter - App.Shared.HalfTubeWidth);

            Tee tee = new Tee(TeeRotationEnum.HorizontalUp, "OutletFlowSource");
            tee.Margin = new Thickness(App.Shared.MidCell - App.Shared.HalfTubeWidth, App.Shared.ManTubeCenter - App.Shared.HalfTubeWidth, App.Shared.MidCell - App.Shared.HalfTubeWidth, App.Shared.CellHeight - App.Shared.ManTubeCenter - App.Shared.HalfTubeWidth);

            this.Children.Add(tubeH);
            this.Children.Add(tubeVOut);
            // The tee is added last so it draws over both tube ends.
            this.Children.Add(tee);
        }
    }
}
