/*
 * Builds a cell where the inlet flow comes down the centre column and turns right. The vertical
 * tube reaches Overlap into an up-right elbow at the ManTubeCenter row, and a horizontal tube
 * leaves the elbow to reach the right edge. All three pieces follow InletFlowSource, and there is
 * no outlet tube.
 */
using System.Windows;
using System.Windows.Controls;

namespace CalsaNex
{
    public class UpRight : Grid
    {
        public UpRight()
            : base()
        {

            Tube t1 = new Tube(Orientation.Vertical, "InletFlowSource");
            t1.Margin = new Thickness(App.Shared.MidCell - App.Shared.HalfTubeWidth, 0, App.Shared.MidCell - App.Shared.HalfTubeWidth, 
                App.Shared.CellHeight - App.Shared.ManTubeCenter + App.Shared.HalfTubeWidth - App.Shared.Overlap);

            Tube t3 = new Tube(Orientation.Horizontal,"InletFlowSource");
            t3.Margin = new Thickness(App.Shared.MidCell + App.Shared.HalfTubeWidth - App.Shared.Overlap, App.Shared.ManTubeCenter - App.Shared.HalfTubeWidth, 
                0, App.Shared.CellHeight - App.Shared.ManTubeCenter - App.Shared.HalfTubeWidth);

            Elbow e1 = new Elbow(ElbowRotationEnum.UpRight, "InletFlowSource");
            e1.Margin = new Thickness(App.Shared.MidCell - App.Shared.HalfTubeWidth, App.Shared.ManTubeCenter - App.Shared.HalfTubeWidth,
                App.Shared.MidCell - App.Shared.HalfTubeWidth, App.Shared.CellHeight - App.Shared.ManTubeCenter - App.Shared.HalfTubeWidth);

            Children.Add(t3);
            Children.Add(t1);
            Children.Add(e1);
        }
    }
}
