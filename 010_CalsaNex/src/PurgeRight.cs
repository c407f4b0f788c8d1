/*
 * Builds PurgeLeft's cell with the outlet half of the purge column turning right: the lower elbow
 * turns the other way and the manifold-row outlet runs from it to the right edge. The outlet tube
 * stays the first child, so every other tube and fitting still draws over it.
 */
using System.Windows;
using System.Windows.Controls;

namespace CalsaNex
{
    public class PurgeRight : PurgeLeft
    {
        public PurgeRight()
        {
            // outlet
            Tube tubeOFSToRight = new Tube (Orientation.Horizontal, "OutletFlowSource");
            tubeOFSToRight.Margin = new Thickness (App.Shared.PurgeTubeCenter + App.Shared.HalfTubeWidth - App.Shared.Overlap, App.Shared.ManTubeCenter - App.Shared.HalfTubeWidth, 0, App.Shared.CellHeight - App.Shared.ManTubeCenter - App.Shared.HalfTubeWidth);
            Elbow elbowOFS = new Elbow (ElbowRotationEnum.UpRight, "OutletFlowSource");
            elbowOFS.Margin = ((FrameworkElement)Children[Children.Count - 1]).Margin;

            Children.RemoveAt (Children.Count - 1);
            Children.RemoveAt (0);
            Children.Insert (0, tubeOFSToRight);
            Children.Add (elbowOFS);
        }
    }
}
