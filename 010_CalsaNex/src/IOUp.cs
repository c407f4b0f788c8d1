/*
 * Builds an end cell. The inlet tube runs from the top down to the IO gap, and a component drawing
 * from the resource template keyed VCRWithNut sits centred in the cell, turned upside down by a
 * 180 degree layout rotation.
 */
using System.Windows;
using System.Windows.Controls;
using System.Windows.Media;

namespace CalsaNex
{
    public class IOUp : Grid
    {
        public IOUp()
        {
            Tube t1 = new Tube(Orientation.Vertical, "InletFlowSource");
            t1.Margin = new Thickness(App.Shared.MidCell - App.Shared.HalfTubeWidth, 0, App.Shared.MidCell - App.Shared.HalfTubeWidth, App.Shared.MidCell + App.Shared.HalfIOTubeGap);

            ContentPresenter cp = new ContentPresenter();
            cp.ContentTemplate = UtilityFunctions.FindResource("VCRWithNut") as DataTemplate;
            // Equal margins of (CellWidth - CompRectWidth) / 2 leave exactly CompRectWidth,
            // centred.
            cp.Margin =  new Thickness((App.Shared.CellWidth - App.Shared.CompRectWidth) / 2, (App.Shared.CellHeight - App.Shared.CompRectHeight) / 2, 
                (App.Shared.CellWidth - App.Shared.CompRectWidth) / 2, (App.Shared.CellHeight - App.Shared.CompRectHeight) /2);
            cp.LayoutTransform = new RotateTransform(180.0);
            Children.Add(t1);
            Children.Add(cp);
        }
    }
}
