/*
 * Draws PurgeLeft with the manifold row running on to the right edge: a tube from the purge column
 * to the right edge and an upward tee over PurgeLeft's lower elbow, both on the outlet side.
 */
using System.Windows;
using System.Windows.Controls;

namespace CalsaNex
{
    public class PurgeThru : PurgeLeft
    {
        public PurgeThru()
        {
            // outlet
            Tube tubeOFSToRight = new Tube (Orientation.Horizontal, "OutletFlowSource");
            tubeOFSToRight.Margin = new Thickness (App.Shared.PurgeTubeCenter + App.Shared.HalfTubeWidth - App.Shared.Overlap, App.Shared.ManTubeCenter - App.Shared.HalfTubeWidth, 0, App.Shared.CellHeight - App.Shared.ManTubeCenter - App.Shared.HalfTubeWidth);

            // tee
            Tee teeOFS = new Tee (TeeRotationEnum.HorizontalUp, "OutletFlowSource");
            teeOFS.Margin = new Thickness (App.Shared.PurgeTubeCenter - App.Shared.HalfTubeWidth, App.Shared.ManTubeCenter - App.Shared.HalfTubeWidth, App.Shared.CellWidth - App.Shared.PurgeTubeCenter - App.Shared.HalfTubeWidth, App.Shared.CellHeight - App.Shared.ManTubeCenter - App.Shared.HalfTubeWidth);

            Children.Insert (0, tubeOFSToRight);
            Children.Add (teeOFS);
        }
    }
}
