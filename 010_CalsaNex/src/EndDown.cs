/*
 * Draws an end cell off the manifold whose component starts a line going down: only the outlet
 * tube, from the middle gap to the bottom edge.
 */
using System.Windows;
using System.Windows.Controls;

namespace CalsaNex
{
    public class EndDown : Grid
    {
        public EndDown()
        {
            Tube outlet = new Tube(Orientation.Vertical, "OutletFlowSource");
            outlet.Margin = new Thickness(App.Shared.MidCell - App.Shared.HalfTubeWidth, App.Shared.MidCell + App.Shared.HalfIOTubeGap, App.Shared.MidCell - App.Shared.HalfTubeWidth, 0);

            Children.Add(outlet);
        }
    }
}
