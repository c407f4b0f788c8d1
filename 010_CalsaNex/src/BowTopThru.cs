/*
 * Draws BowTopRight with the manifold row running on to the left edge: a tube from the left edge
 * to the TTubeCenter column, under every other piece, and an upward tee where the control tube
 * meets the manifold row, over BowTopRight's elbow there.
 */
using System.Windows;
using System.Windows.Controls;

namespace CalsaNex
{
    public class BowTopThru : BowTopRight
    {
        public BowTopThru()
        {
            Tube UnderTube = new Tube(Orientation.Horizontal, "InletFlowSource")
            {
                Margin = new Thickness(0, App.Shared.ManTubeCenter - App.Shared.HalfTubeWidth, App.Shared.CellWidth - App.Shared.TTubeCenter - App.Shared.HalfTubeWidth + App.Shared.Overlap, App.Shared.CellHeight - App.Shared.ManTubeCenter - App.Shared.HalfTubeWidth)
            };

            Tee OverTubeTee = new Tee(TeeRotationEnum.HorizontalUp, "InletFlowSource")
            {
                Margin = new Thickness(App.Shared.TTubeCenter - App.Shared.HalfTubeWidth, App.Shared.ManTubeCenter - App.Shared.HalfTubeWidth, App.Shared.CellWidth - App.Shared.TTubeCenter - App.Shared.HalfTubeWidth, App.Shared.CellHeight - App.Shared.ManTubeCenter - App.Shared.HalfTubeWidth)
            };

            Children.Insert(0, UnderTube);
            Children.Add(OverTubeTee);
        }
    }
}
