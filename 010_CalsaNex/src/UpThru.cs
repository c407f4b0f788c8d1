/*
 * A grid cell drawing a horizontal pipe across the full width with a branch up to the top edge,
 * all coloured from InletFlowSource. Left and right tubes meet a HorizontalUp tee centred at
 * (MidCell, ManTubeCenter), and a vertical tube runs from the top edge down into the tee. Every
 * piece is sized only by Grid margins from App.Shared values. The tee is added last so it draws
 * over the tube ends.
 */
using System.Linq;
using System.Windows;
using System.Windows.Controls;

namespace CalsaNex
{
    public class UpThru : Grid
    {
        public UpThru()
        {

            //pipe in the middle wrt to the x axis, from the top to just less then the center wrt to the y axis
            Tube pipe = new Tube(Orientation.Vertical, "InletFlowSource");
            // The bottom margin stops the tube Overlap past the tee's top edge. For example, with
            // CellHeight 100, ManTubeCenter 50, HalfTubeWidth 5 and Overlap 1, the bottom margin
            // is 54, so the tube runs from 0 to 46 while the tee starts at 45.
            pipe.Margin = new Thickness(App.Shared.MidCell - App.Shared.HalfTubeWidth,
                0,
                App.Shared.MidCell - App.Shared.HalfTubeWidth,
                App.Shared.CellHeight - App.Shared.ManTubeCenter + App.Shared.HalfTubeWidth - App.Shared.Overlap);

            //pipe from middle left to just less then the center wrt to the y axis
            Tube leftPipe = new Tube(Orientation.Horizontal, "InletFlowSource");
            // In a cell 100 wide with MidCell 50, HalfTubeWidth 5 and Overlap 1, the right margin
            // is 46, so this tube reaches x 54, under the tee's 45 to 55 square.
            leftPipe.Margin = new Thickness(0,
                App.Shared.ManTubeCenter - App.Shared.HalfTubeWidth,
                App.Shared.MidCell - App.Shared.HalfTubeWidth + App.Shared.Overlap,
                App.Shared.CellHeight - App.Shared.ManTubeCenter - App.Shared.HalfTubeWidth);

            //pipe from just past the center to middle right wrt to the y axis
            Tube rightPipe = new Tube(Orientation.Horizontal, "InletFlowSource");
            // The left margin MidCell + HalfTubeWidth - Overlap starts the tube at 54 in the same
            // example, one unit inside the tee's right edge at 55.
            rightPipe.Margin = new Thickness(App.Shared.MidCell + App.Shared.HalfTubeWidth - App.Shared.Overlap,
                App.Shared.ManTubeCenter - App.Shared.HalfTubeWidth,
                0,
                App.Shared.CellHeight - App.Shared.ManTubeCenter - App.Shared.HalfTubeWidth);

            //Tee in the middle wrt to the x and y axis
            Tee tee = new Tee(TeeRotationEnum.HorizontalUp, "InletFlowSource");
            // The tee's square is 2*HalfTubeWidth on each side, the same square DownLeft uses for
            // its elbow.
            tee.Margin = new Thickness(App.Shared.MidCell - App.Shared.HalfTubeWidth,
                App.Shared.ManTubeCenter - App.Shared.HalfTubeWidth,
                App.Shared.MidCell - App.Shared.HalfTubeWidth,
                App.Shared.CellHeight - App.Shared.ManTubeCenter - App.Shared.HalfTubeWidth);

            // The order sets the drawing order: the horizontal tubes first, then the vertical
            // tube, then the tee on top.
            Children.Add(leftPipe);
            Children.Add(rightPipe);
            Children.Add(pipe);
            Children.Add(tee);
        }

    }
}
