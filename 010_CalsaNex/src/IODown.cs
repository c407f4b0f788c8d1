/*
 * Builds IOUp's cell the other way up: the outlet tube runs from the IO gap down to the bottom
 * edge, and the VCRWithNut template sits centred in the cell unrotated, where IOUp turns it 180
 * degrees.
 */
using System.Windows;
using System.Windows.Controls;

namespace CalsaNex
{
    public class IODown : Grid
    {
        public IODown()
        {
            Tube t1 = new Tube(Orientation.Vertical, "OutletFlowSource");
            t1.Margin = new Thickness(App.Shared.MidCell - App.Shared.HalfTubeWidth, App.Shared.MidCell + App.Shared.HalfIOTubeGap, App.Shared.MidCell - App.Shared.HalfTubeWidth, 0);

            ContentPresenter cp = new ContentPresenter();
            cp.ContentTemplate = UtilityFunctions.FindResource("VCRWithNut") as DataTemplate;
            cp.Margin =  new Thickness((App.Shared.CellWidth - App.Shared.CompRectWidth) / 2, (App.Shared.CellHeight - App.Shared.CompRectHeight) / 2, 
                (App.Shared.CellWidth - App.Shared.CompRectWidth) / 2, (App.Shared.CellHeight - App.Shared.CompRectHeight) /2);
            Children.Add(t1);
            Children.Add(cp);
        }
    }
}
