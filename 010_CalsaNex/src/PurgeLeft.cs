/*
 * Builds a cell where the inlet runs the full height of the centre column and, through a tee,
 * feeds a purge column at PurgeTubeCenter. That column turns down at an upper elbow and is split
 * by the same HalfIOTubeGap break into an inlet half and an outlet half. The outlet half returns
 * through a lower elbow along the manifold row to the left edge. All tubes are added before the
 * fittings, so the fittings draw on top.
 */
using System.Windows;
using System.Windows.Controls;

 namespace CalsaNex
{
    public class PurgeLeft : Grid
    {
        public PurgeLeft()
        {
            // inlet
            Tube tubeIFSFromTop = new Tube (Orientation.Vertical, "InletFlowSource");
            tubeIFSFromTop.Margin = new Thickness (App.Shared.MidCell - App.Shared.HalfTubeWidth, 0, App.Shared.MidCell - App.Shared.HalfTubeWidth, 0);

            // man from right
            Tube tubeInletFromRight = new Tube (Orientation.Horizontal, "InletFlowSource");
            // Runs on row CellHeight - ManTubeCenter from the tee's right edge to the upper elbow
            // at PurgeTubeCenter, with each end lengthened by Overlap so it tucks under a fitting.
            tubeInletFromRight.Margin = new Thickness (App.Shared.MidCell + App.Shared.HalfTubeWidth - App.Shared.Overlap, App.Shared.CellHeight - App.Shared.ManTubeCenter - App.Shared.HalfTubeWidth, App.Shared.CellWidth - App.Shared.PurgeTubeCenter + App.Shared.HalfTubeWidth - App.Shared.Overlap, App.Shared.ManTubeCenter - App.Shared.HalfTubeWidth);

            // purge
            Tube tubePurgeFromTop = new Tube (Orientation.Vertical, "InletFlowSource");
            // Starts Overlap above the upper elbow's bottom edge and stops HalfIOTubeGap above the
            // middle, the same stopping point the centre inlet uses in TTopLeft.
            tubePurgeFromTop.Margin = new Thickness (App.Shared.PurgeTubeCenter - App.Shared.HalfTubeWidth, App.Shared.CellHeight - App.Shared.ManTubeCenter + App.Shared.HalfTubeWidth - App.Shared.Overlap, App.Shared.CellWidth - App.Shared.PurgeTubeCenter - App.Shared.HalfTubeWidth, App.Shared.MidCell + App.Shared.HalfIOTubeGap);

            // outlet
            Tube tubeOFSFromTop = new Tube (Orientation.Vertical, "OutletFlowSource");
            // Begins HalfIOTubeGap below the middle and ends Overlap past the top edge of the
            // lower elbow, which is centred on ManTubeCenter.
            tubeOFSFromTop.Margin = new Thickness (App.Shared.PurgeTubeCenter - App.Shared.HalfTubeWidth, App.Shared.MidCell + App.Shared.HalfIOTubeGap, App.Shared.CellWidth - App.Shared.PurgeTubeCenter - App.Shared.HalfTubeWidth, App.Shared.CellHeight - App.Shared.ManTubeCenter + App.Shared.HalfTubeWidth - App.Shared.Overlap);
            
            // outlet
            Tube tubeOFSFromLeft = new Tube (Orientation.Horizontal, "OutletFlowSource");
            // Runs on the manifold row from the left edge to the lower elbow. Because it is added
            // first, every later child, including the full-height centre inlet tube, is drawn over
            // it wherever they overlap.
            tubeOFSFromLeft.Margin = new Thickness (0, App.Shared.ManTubeCenter - App.Shared.HalfTubeWidth, App.Shared.CellWidth - App.Shared.PurgeTubeCenter + App.Shared.HalfTubeWidth - App.Shared.Overlap, App.Shared.CellHeight - App.Shared.ManTubeCenter - App.Shared.HalfTubeWidth);
            
            // tee
            Tee teeIFS = new Tee (TeeRotationEnum.VerticalRight, "InletFlowSource");
            teeIFS.Margin = new Thickness (App.Shared.MidCell - App.Shared.HalfTubeWidth, App.Shared.CellHeight - App.Shared.ManTubeCenter - App.Shared.HalfTubeWidth, App.Shared.MidCell - App.Shared.HalfTubeWidth, App.Shared.ManTubeCenter - App.Shared.HalfTubeWidth);
            Elbow elbowIFS = new Elbow (ElbowRotationEnum.DownLeft, "InletFlowSource");
            elbowIFS.Margin = new Thickness (App.Shared.PurgeTubeCenter - App.Shared.HalfTubeWidth, App.Shared.CellHeight - App.Shared.ManTubeCenter - App.Shared.HalfTubeWidth, App.Shared.CellWidth - App.Shared.PurgeTubeCenter - App.Shared.HalfTubeWidth, App.Shared.ManTubeCenter - App.Shared.HalfTubeWidth);
            // This lower elbow belongs to the outlet path, so it takes the outlet string like the
            // tubes it joins.
            Elbow elbowOFS = new Elbow (ElbowRotationEnum.LeftUp, "OutletFlowSource");
            elbowOFS.Margin = new Thickness (App.Shared.PurgeTubeCenter - App.Shared.HalfTubeWidth, App.Shared.ManTubeCenter - App.Shared.HalfTubeWidth, App.Shared.CellWidth - App.Shared.PurgeTubeCenter - App.Shared.HalfTubeWidth, App.Shared.CellHeight - App.Shared.ManTubeCenter - App.Shared.HalfTubeWidth);
            
            Children.Add (tubeOFSFromLeft);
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
