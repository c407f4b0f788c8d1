/*
 * Builds one grid cell of tubing. Each tube, tee and elbow stretches to fill the cell minus a
 * Margin worked out from the App.Shared dimensions. The centre column is split into an inlet run
 * from the top and an outlet run to the bottom. The inlet also goes through a tee, right to a side
 * column at TTubeCenter, down that column, and out along the manifold row to the left edge.
 */
using System.Windows;
using System.Windows.Controls;

 namespace CalsaNex
{
    public class TTopLeft : Grid
    {
        public TTopLeft()
        {
            // inlet
            Tube tubeIFSFromTop = new Tube (Orientation.Vertical, "InletFlowSource");
            // Equal left and right margins centre the tube on MidCell. For example, with CellWidth
            // 100, MidCell 50 and HalfTubeWidth 4, the margins are 46 each and the tube is 8 wide.
            // The bottom margin stops it HalfIOTubeGap short of the middle.
            tubeIFSFromTop.Margin = new Thickness (App.Shared.MidCell - App.Shared.HalfTubeWidth, 0, App.Shared.MidCell - App.Shared.HalfTubeWidth, App.Shared.MidCell + App.Shared.HalfIOTubeGap);

            // outlet
            Tube tubeOFSFromTop = new Tube (Orientation.Vertical, "OutletFlowSource");
            // This mirrors the inlet tube, so the inlet and outlet runs are separated by a break
            // of twice HalfIOTubeGap around the middle.
            tubeOFSFromTop.Margin = new Thickness (App.Shared.MidCell - App.Shared.HalfTubeWidth, App.Shared.MidCell + App.Shared.HalfIOTubeGap, App.Shared.MidCell - App.Shared.HalfTubeWidth, 0);

            // ifs
            Tube tubeIFSFromSide = new Tube (Orientation.Horizontal, "InletFlowSource");
            // Runs on row CellHeight - ManTubeCenter from the tee's right edge to the elbow at
            // TTubeCenter. Subtracting Overlap from both side margins lengthens each end, so the
            // tube runs under the fittings instead of just touching them.
            tubeIFSFromSide.Margin = new Thickness (App.Shared.MidCell + App.Shared.HalfTubeWidth - App.Shared.Overlap, App.Shared.CellHeight - App.Shared.ManTubeCenter - App.Shared.HalfTubeWidth, App.Shared.CellWidth - App.Shared.TTubeCenter + App.Shared.HalfTubeWidth - App.Shared.Overlap, App.Shared.ManTubeCenter - App.Shared.HalfTubeWidth);

            // vertical for inlet
            Tube tubeIFSFromBottom = new Tube (Orientation.Vertical, "InletFlowSource");
            // The top and bottom margins are equal, so this run is symmetric about the middle. It
            // spans from the elbow on row CellHeight - ManTubeCenter to the elbow on row
            // ManTubeCenter, with each end lengthened by Overlap.
            tubeIFSFromBottom.Margin = new Thickness (App.Shared.TTubeCenter - App.Shared.HalfTubeWidth, App.Shared.CellHeight - App.Shared.ManTubeCenter + App.Shared.HalfTubeWidth - App.Shared.Overlap, App.Shared.CellWidth - App.Shared.TTubeCenter - App.Shared.HalfTubeWidth, App.Shared.CellHeight - App.Shared.ManTubeCenter + App.Shared.HalfTubeWidth - App.Shared.Overlap);

            // man from left
            Tube tubeManFromLeft = new Tube (Orientation.Horizontal, "InletFlowSource");
            tubeManFromLeft.Margin = new Thickness (0, App.Shared.ManTubeCenter - App.Shared.HalfTubeWidth, App.Shared.CellWidth - App.Shared.TTubeCenter + App.Shared.HalfTubeWidth - App.Shared.Overlap, App.Shared.CellHeight - App.Shared.ManTubeCenter - App.Shared.HalfTubeWidth);

            // tee
            Tee teeIFS = new Tee (TeeRotationEnum.VerticalRight, "InletFlowSource");
            teeIFS.Margin = new Thickness (App.Shared.MidCell - App.Shared.HalfTubeWidth, App.Shared.CellHeight - App.Shared.ManTubeCenter - App.Shared.HalfTubeWidth, App.Shared.MidCell - App.Shared.HalfTubeWidth, App.Shared.ManTubeCenter - App.Shared.HalfTubeWidth);
            Elbow elbowIFS = new Elbow (ElbowRotationEnum.DownLeft, "InletFlowSource");
            elbowIFS.Margin = new Thickness (App.Shared.TTubeCenter - App.Shared.HalfTubeWidth, App.Shared.CellHeight - App.Shared.ManTubeCenter - App.Shared.HalfTubeWidth, App.Shared.CellWidth - App.Shared.TTubeCenter - App.Shared.HalfTubeWidth, App.Shared.ManTubeCenter - App.Shared.HalfTubeWidth);
            Elbow elbowManInlet = new Elbow (ElbowRotationEnum.LeftUp, "InletFlowSource");
            // Sits on the manifold row at TTubeCenter, joining the vertical run above to the
            // manifold tube coming from the left edge.
            elbowManInlet.Margin = new Thickness (App.Shared.TTubeCenter - App.Shared.HalfTubeWidth, App.Shared.ManTubeCenter - App.Shared.HalfTubeWidth, App.Shared.CellWidth - App.Shared.TTubeCenter - App.Shared.HalfTubeWidth, App.Shared.CellHeight - App.Shared.ManTubeCenter - App.Shared.HalfTubeWidth);
            
            // Grid draws later children over earlier ones. Adding every tube before the tee and
            // elbows puts the fittings over the Overlap ends of the tubes.
            Children.Add (tubeManFromLeft);
            Children.Add (tubeIFSFromTop);
            Children.Add (tubeOFSFromTop);
            Children.Add (tubeIFSFromSide);
            Children.Add (tubeIFSFromBottom);
            Children.Add (teeIFS);
            Children.Add (elbowIFS);
            Children.Add (elbowManInlet);
        }
    }
}
