/*
 * Builds a cell that carries the inlet flow from the centre column to the right edge with a jog. A
 * right-pointing tee on the centre column at row CellHeight - ManTubeCenter feeds a horizontal
 * tube to an elbow at TTubeCenter. From there a vertical tube runs to a second elbow at row
 * ManTubeCenter, and a horizontal tube continues to the right edge. The inlet and outlet tubes on
 * the centre column keep the usual IO gap. Every piece except the outlet tube follows
 * InletFlowSource.
 */
using System.Windows;
using System.Windows.Controls;

namespace CalsaNex
{
    public class TTopRight : Grid
    {
        public TTopRight()
            : base()
        {
            Tube t1 = new Tube(Orientation.Vertical, "InletFlowSource");
            t1.Margin = new Thickness(App.Shared.MidCell - App.Shared.HalfTubeWidth, 0, App.Shared.MidCell - App.Shared.HalfTubeWidth, App.Shared.MidCell + App.Shared.HalfIOTubeGap);

            Tube t2 = new Tube(Orientation.Vertical, "OutletFlowSource");
            t2.Margin = new Thickness(App.Shared.MidCell - App.Shared.HalfTubeWidth, App.Shared.MidCell + App.Shared.HalfIOTubeGap, App.Shared.MidCell - App.Shared.HalfTubeWidth, 0);

            Tube t3 = new Tube(Orientation.Horizontal, "InletFlowSource");
            t3.Margin = new Thickness(App.Shared.MidCell + App.Shared.HalfTubeWidth - App.Shared.Overlap, App.Shared.CellHeight - App.Shared.ManTubeCenter - App.Shared.HalfTubeWidth,
                App.Shared.CellWidth - App.Shared.TTubeCenter + App.Shared.HalfTubeWidth - App.Shared.Overlap, App.Shared.ManTubeCenter - App.Shared.HalfTubeWidth);

            Tube t4 = new Tube(Orientation.Vertical, "InletFlowSource");
            // Top and bottom margins are both CellHeight - ManTubeCenter + HalfTubeWidth -
            // Overlap. The tube therefore runs between the rows CellHeight - ManTubeCenter and
            // ManTubeCenter, reaching Overlap into each elbow.
            t4.Margin = new Thickness(App.Shared.TTubeCenter - App.Shared.HalfTubeWidth, App.Shared.CellHeight - App.Shared.ManTubeCenter + App.Shared.HalfTubeWidth - App.Shared.Overlap,
                App.Shared.CellWidth - App.Shared.TTubeCenter - App.Shared.HalfTubeWidth, App.Shared.CellHeight - App.Shared.ManTubeCenter + App.Shared.HalfTubeWidth - App.Shared.Overlap);

            Tube t5 = new Tube(Orientation.Horizontal, "InletFlowSource");
            t5.Margin = new Thickness(App.Shared.TTubeCenter + App.Shared.HalfTubeWidth - App.Shared.Overlap, App.Shared.ManTubeCenter - App.Shared.HalfTubeWidth,
                0, App.Shared.CellHeight - App.Shared.ManTubeCenter - App.Shared.HalfTubeWidth);

            Tee e1 = new Tee(TeeRotationEnum.VerticalRight, "InletFlowSource");
            // The top margin CellHeight - ManTubeCenter - HalfTubeWidth puts the fitting's centre
            // on the row CellHeight - ManTubeCenter, mirroring the ManTubeCenter placements.
            e1.Margin = new Thickness(App.Shared.MidCell - App.Shared.HalfTubeWidth, App.Shared.CellHeight - App.Shared.ManTubeCenter - App.Shared.HalfTubeWidth,
                App.Shared.MidCell - App.Shared.HalfTubeWidth, App.Shared.ManTubeCenter - App.Shared.HalfTubeWidth);

            Elbow e2 = new Elbow(ElbowRotationEnum.DownLeft,"InletFlowSource");
            e2.Margin = new Thickness(App.Shared.TTubeCenter - App.Shared.HalfTubeWidth, App.Shared.CellHeight - App.Shared.ManTubeCenter - App.Shared.HalfTubeWidth,
                App.Shared.CellWidth - App.Shared.TTubeCenter - App.Shared.HalfTubeWidth, App.Shared.ManTubeCenter - App.Shared.HalfTubeWidth);

            Elbow e3 = new Elbow(ElbowRotationEnum.UpRight, "InletFlowSource");
            e3.Margin = new Thickness(App.Shared.TTubeCenter - App.Shared.HalfTubeWidth, App.Shared.ManTubeCenter - App.Shared.HalfTubeWidth,
                App.Shared.CellWidth - App.Shared.TTubeCenter - App.Shared.HalfTubeWidth, App.Shared.CellHeight - App.Shared.ManTubeCenter - App.Shared.HalfTubeWidth);

            // t5 is added first, so it lies under the other pieces.
            Children.Add(t5);
            Children.Add(t1);
            Children.Add(t2);
            Children.Add(t3);
            Children.Add(t4);
            Children.Add(e1);
            Children.Add(e2);
            Children.Add(e3);
        }
    }
}
