/*
 * Draws DownLeft with the horizontal pipe running on to the right edge: a tube from the centre
 * column to the right edge and a downward tee over DownLeft's elbow, all coloured from
 * InletFlowSource.
 */
using System.Windows;
using System.Windows.Controls;

namespace CalsaNex
{
    public class DownThru : DownLeft
    {
        public DownThru()
        {
            //pipe from just past the center to middle right wrt to the y axis
            Tube rightPipe = new Tube(Orientation.Horizontal, "InletFlowSource");
            rightPipe.Margin = new Thickness(App.Shared.MidCell + App.Shared.HalfTubeWidth - App.Shared.Overlap,
                App.Shared.ManTubeCenter - App.Shared.HalfTubeWidth,
                0,
                App.Shared.CellHeight - App.Shared.ManTubeCenter - App.Shared.HalfTubeWidth);

            //Tee in the middle wrt to the x and y axis
            Tee tee = new Tee(TeeRotationEnum.HorizontalDown, "InletFlowSource");
            tee.Margin = new Thickness(App.Shared.MidCell - App.Shared.HalfTubeWidth,
                App.Shared.ManTubeCenter - App.Shared.HalfTubeWidth,
                App.Shared.MidCell - App.Shared.HalfTubeWidth,
                App.Shared.CellHeight - App.Shared.ManTubeCenter - App.Shared.HalfTubeWidth);

            Children.Insert(0, rightPipe);
            Children.Add(tee);
        }
    }
}
