/*
 * Builds a cell where the inlet passes straight through the centre column from the top edge to the
 * bottom edge. A tee on the manifold row feeds a manifold tube out to the right edge. The tubes
 * are added before the tee, so the tee draws over their ends.
 */
using System.Windows;
using System.Windows.Controls;

 namespace CalsaNex
{
    public class ThruRight : Grid
    {
        public ThruRight()
        {
            // inlet
            Tube tubeIFSFromTop = new Tube (Orientation.Vertical, "InletFlowSource");
            tubeIFSFromTop.Margin = new Thickness (App.Shared.MidCell - App.Shared.HalfTubeWidth, 0, App.Shared.MidCell - App.Shared.HalfTubeWidth, 0);

            // man
            Tube tubeManFromRight = new Tube (Orientation.Horizontal, "InletFlowSource");
            // A right margin of zero carries this tube to the cell's right edge. Its left end
            // starts Overlap inside the tee.
            tubeManFromRight.Margin = new Thickness (App.Shared.MidCell + App.Shared.HalfTubeWidth - App.Shared.Overlap, App.Shared.ManTubeCenter - App.Shared.HalfTubeWidth, 0, App.Shared.CellHeight - App.Shared.ManTubeCenter - App.Shared.HalfTubeWidth);
            Tee teeIFS = new Tee (TeeRotationEnum.VerticalRight, "InletFlowSource");
            teeIFS.Margin = new Thickness (App.Shared.MidCell - App.Shared.HalfTubeWidth, App.Shared.ManTubeCenter - App.Shared.HalfTubeWidth, App.Shared.MidCell - App.Shared.HalfTubeWidth, App.Shared.CellHeight - App.Shared.ManTubeCenter - App.Shared.HalfTubeWidth);

            Children.Add (tubeIFSFromTop);
            Children.Add (tubeManFromRight);
            Children.Add (teeIFS);
        }
    }
}
