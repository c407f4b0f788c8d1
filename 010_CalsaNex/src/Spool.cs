/*
 * A grid cell holding one vertical tube coloured from InletFlowSource. The tube spans the full
 * height, and equal left and right margins of MidCell minus HalfTubeWidth centre it. For example,
 * in a cell 100 wide with MidCell 50 and HalfTubeWidth 5, the tube runs from x 45 to 55.
 */
using System.Windows;
using System.Windows.Controls;

namespace CalsaNex
{
    public class Spool : Grid
    {
        public Spool()
        {
            //Pipe in the middle wrt to the x axis, and spans the full length of the element in the y

            Tube pipe = new Tube(Orientation.Vertical, "InletFlowSource");
            pipe.Margin = new Thickness(App.Shared.MidCell - App.Shared.HalfTubeWidth, 0, App.Shared.MidCell - App.Shared.HalfTubeWidth, 0);

            Children.Add(pipe);
        }
    }
}
