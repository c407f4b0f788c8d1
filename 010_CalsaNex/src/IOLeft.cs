/*
 * Builds a cell from two parts on the ManTubeCenter line. One is a horizontal Tube whose right end
 * is set by MidCell, HalfTubeWidth and Overlap. The other is the VCRWithNut template shown in a
 * ContentPresenter sized by CompRectWidth and CompRectHeight, centred across the cell and rotated
 * 90 degrees.
 */
using System.Windows.Controls;
using System.Windows.Media;
using System.Windows;
namespace CalsaNex
{
    public class IOLeft : Grid
    {
        public IOLeft()
        {
            Tube manTest = new Tube(Orientation.Horizontal, "ManifoldFlowSource");
            manTest.Margin = new Thickness(0, App.Shared.ManTubeCenter - App.Shared.HalfTubeWidth, App.Shared.MidCell - App.Shared.HalfTubeWidth + App.Shared.Overlap, App.Shared.CellHeight - App.Shared.ManTubeCenter - App.Shared.HalfTubeWidth);

            ContentPresenter vcrTest = new ContentPresenter();
            vcrTest.ContentTemplate = UtilityFunctions.FindResource("VCRWithNut") as DataTemplate;
            vcrTest.Margin = new Thickness((App.Shared.CellWidth - App.Shared.CompRectWidth)/2, App.Shared.ManTubeCenter - App.Shared.CompRectHeight/2, (App.Shared.CellWidth - App.Shared.CompRectWidth) / 2, App.Shared.CellHeight - App.Shared.ManTubeCenter - App.Shared.CompRectHeight / 2);
            vcrTest.LayoutTransform = new RotateTransform(90);

            Children.Add(manTest);
            // Added after the tube, so the Grid draws the fitting over the tube where the two
            // overlap.
            Children.Add(vcrTest);
        }
    }
}
