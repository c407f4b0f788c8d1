/*
 * Draws an end cell off the manifold whose component ends a line coming down from above: only the
 * inlet tube, from the top edge to the middle gap.
 */
using System.Windows;
using System.Windows.Controls;

namespace CalsaNex
{
    public class EndUp : Grid
    {
        public EndUp()
        {
            Tube inlet = new Tube(Orientation.Vertical, "InletFlowSource");
            inlet.Margin = new Thickness(App.Shared.MidCell - App.Shared.HalfTubeWidth, 0, App.Shared.MidCell - App.Shared.HalfTubeWidth, App.Shared.MidCell + App.Shared.HalfIOTubeGap);

            Children.Add(inlet);
        }
    }
}
