/*
 * Builds PurgeLeft's cell with the outlet half of the purge column turning right: the inlet runs
 * the full height of the centre column and, through a tee, feeds the purge column at
 * PurgeTubeCenter, which turns down at an upper elbow and is split by the HalfIOTubeGap break. The
 * outlet half returns through a lower elbow along the manifold row to the right edge. All tubes
 * are added before the fittings, so the fittings draw on top.
 */
using System.Windows;
using System.Windows.Controls;

namespace CalsaNex
{
    public class PurgeRight : Grid
    {
        public PurgeRight()
        {
            // inlet
            Tube tubeIFSFromTop = new Tube (Orientation.Vertical, "InletFlowSource");
            tubeIFSFromTop.Margin = new Thickness (App.Shared.MidCell - App.Shared.HalfTubeWidth, 0, App.Shared.MidCell - App.Shared.HalfTubeWidth, 0);

            // man from right
            Tube tubeInletFromRight = new Tube (Orientation.Horizontal, "InletFlowSource");
            tubeInletFromRight.Margin = new Thickness (App.Shared.MidCell + App.Shared.HalfTubeWidth - App.Shared.Overlap, App.Shared.CellHeight - App.Shared.ManTubeCenter - App.Shared.HalfTubeWidth, App.Shared.CellWidth - App.Shared.PurgeTubeCenter + App.Shared.HalfTubeWidth - App.Shared.Overlap, App.Shared.ManTubeCenter - App.Shared.HalfTubeWidth);

            // purge
            Tube tubePurgeFromTop = new Tube (Orientation.Vertical, "InletFlowSource");
            tubePurgeFromTop.Margin = new Thickness (App.Shared.PurgeTubeCenter - App.Shared.HalfTubeWidth, App.Shared.CellHeight - App.Shared.ManTubeCenter + App.Shared.HalfTubeWidth - App.Shared.Overlap, App.Shared.CellWidth - App.Shared.PurgeTubeCenter - App.Shared.HalfTubeWidth, App.Shared.MidCell + App.Shared.HalfIOTubeGap);

            // outlet
            Tube tubeOFSFromTop = new Tube (Orientation.Vertical, "OutletFlowSource");
            tubeOFSFromTop.Margin = new Thickness (App.Shared.PurgeTubeCenter - App.Shared.HalfTubeWidth, App.Shared.MidCell + App.Shared.HalfIOTubeGap, App.Shared.CellWidth - App.Shared.PurgeTubeCenter - App.Shared.HalfTubeWidth, App.Shared.CellHeight - App.Shared.ManTubeCenter + App.Shared.HalfTubeWidth - App.Shared.Overlap);

            // outlet
            Tube tubeOFSToRight = new Tube (Orientation.Horizontal, "OutletFlowSource");
            tubeOFSToRight.Margin = new Thickness (App.Shared.PurgeTubeCenter + App.Shared.HalfTubeWidth - App.Shared.Overlap, App.Shared.ManTubeCenter - App.Shared.HalfTubeWidth, 0, App.Shared.CellHeight - App.Shared.ManTubeCenter - App.Shared.HalfTubeWidth);

            // tee
            Tee teeIFS = new Tee (TeeRotationEnum.VerticalRight, "InletFlowSource");
            teeIFS.Margin = new Thickness (App.Shared.MidCell - App.Shared.HalfTubeWidth, App.Shared.CellHeight - App.Shared.ManTubeCenter - App.Shared.HalfTubeWidth, App.Shared.MidCell - App.Shared.HalfTubeWidth, App.Shared.ManTubeCenter - App.Shared.HalfTubeWidth);
            Elbow elbowIFS = new Elbow (ElbowRotationEnum.DownLeft, "InletFlowSource");
            elbowIFS.Margin = new Thickness (App.Shared.PurgeTubeCenter - App.Shared.HalfTubeWidth, App.Shared.CellHeight - App.Shared.ManTubeCenter - App.Shared.HalfTubeWidth, App.Shared.CellWidth - App.Shared.PurgeTubeCenter - App.Shared.HalfTubeWidth, App.Shared.ManTubeCenter - App.Shared.HalfTubeWidth);
            Elbow elbowOFS = new Elbow (ElbowRotationEnum.UpRight, "OutletFlowSource");
            elbowOFS.Margin = new Thickness (App.Shared.PurgeTubeCenter - App.Shared.HalfTubeWidth, App.Shared.ManTubeCenter - App.Shared.HalfTubeWidth, App.Shared.CellWidth - App.Shared.PurgeTubeCenter - App.Shared.HalfTubeWidth, App.Shared.CellHeight - App.Shared.ManTubeCenter - App.Shared.HalfTubeWidth);

            Children.Add (tubeOFSToRight);
            Children.Add (tubeIFSFromTop);
            Children.Add (tubeInletFromRight);
            Children.Add (tubePurgeFromTop);
            Children.Add (tubeOFSFromTop);
            Children.Add (teeIFS);
            Children.Add (elbowIFS);
            Children.Add (elbowOFS);
        }
    }
}
