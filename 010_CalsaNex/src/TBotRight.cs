/*
 * Builds a cell whose inlet and outlet tubes run down the centre column with the IO gap between
 * them, and whose outlet side also turns right. A tee rotated to branch right sits on the centre
 * column at the ManTubeCenter row and feeds a horizontal tube out to the right edge. All three
 * outlet pieces follow OutletFlowSource, so they always share one colour.
 */
using System.Windows;
using System.Windows.Controls;

namespace CalsaNex
{
    public class TBotRight : Grid
    {
        public TBotRight()
            : base()
        {
            Tube t1 = new Tube(Orientation.Vertical, "InletFlowSource");
            t1.Margin = new Thickness(App.Shared.MidCell - App.Shared.HalfTubeWidth, 0, App.Shared.MidCell - App.Shared.HalfTubeWidth, App.Shared.MidCell + App.Shared.HalfIOTubeGap);

            Tube t2 = new Tube(Orientation.Vertical, "OutletFlowSource");
            t2.Margin = new Thickness(App.Shared.MidCell - App.Shared.HalfTubeWidth, App.Shared.MidCell + App.Shared.HalfIOTubeGap, App.Shared.MidCell - App.Shared.HalfTubeWidth, 0);

            Tube t3 = new Tube(Orientation.Horizontal, "OutletFlowSource");
            t3.Margin = new Thickness(App.Shared.MidCell + App.Shared.HalfTubeWidth - App.Shared.Overlap, App.Shared.ManTubeCenter - App.Shared.HalfTubeWidth,
                0, App.Shared.CellHeight - App.Shared.ManTubeCenter - App.Shared.HalfTubeWidth);

            Tee e1 = new Tee(TeeRotationEnum.VerticalRight, "OutletFlowSource");
            e1.Margin = new Thickness(App.Shared.MidCell - App.Shared.HalfTubeWidth, App.Shared.ManTubeCenter - App.Shared.HalfTubeWidth,
                App.Shared.MidCell - App.Shared.HalfTubeWidth, App.Shared.CellHeight - App.Shared.ManTubeCenter - App.Shared.HalfTubeWidth);

            Children.Add(t1);
            Children.Add(t2);
            Children.Add(t3);
            Children.Add(e1);
        }
    }
}
