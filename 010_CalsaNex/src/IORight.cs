/*
 * Builds a cell with a manifold tube running from the centre to the right edge, plus a VCRWithNut
 * component turned 270 degrees and centred across the cell on the manifold row.
 */
using System.Windows;
using System.Windows.Controls;
using System.Windows.Media;

 namespace CalsaNex
{
    public class IORight : Grid
    {
        public IORight()
        {
            // ifs
            Tube tubeIFSFromSide = new Tube (Orientation.Horizontal, "ManifoldFlowSource");
            tubeIFSFromSide.Margin = new Thickness (App.Shared.MidCell + App.Shared.HalfTubeWidth - App.Shared.Overlap, App.Shared.ManTubeCenter - App.Shared.HalfTubeWidth, 0, App.Shared.CellHeight - App.Shared.ManTubeCenter - App.Shared.HalfTubeWidth);

            ContentPresenter ioRightComponent = new ContentPresenter();
            ioRightComponent.ContentTemplate = UtilityFunctions.FindResource ("VCRWithNut") as DataTemplate;
            ioRightComponent.Margin = new Thickness ((App.Shared.CellWidth - App.Shared.CompRectWidth) / 2, App.Shared.ManTubeCenter - App.Shared.CompRectHeight / 2, (App.Shared.CellWidth - App.Shared.CompRectWidth) / 2, App.Shared.CellHeight - App.Shared.ManTubeCenter - App.Shared.CompRectHeight / 2);
            // As a LayoutTransform, the rotation is applied before layout, so the rotated shape is
            // fitted into the CompRectWidth by CompRectHeight box. The component is added after
            // the tube, so it draws over the tube's end.
            ioRightComponent.LayoutTransform = new RotateTransform (270);
            
            Children.Add (tubeIFSFromSide);
            Children.Add (ioRightComponent);
        }
    }
}
