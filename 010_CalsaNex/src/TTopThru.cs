/*
 * Draws TTopRight with the manifold row running on to the left edge: a tube from the left edge to
 * the TTubeCenter column, under every other piece, and an upward tee where the side column meets
 * the manifold row, over TTopRight's elbow there.
 */
using System.Windows;
using System.Windows.Controls;

namespace CalsaNex
{
    public class TTopThru : TTopRight
    {
        public TTopThru()
        {
            Tube t6 = new Tube(Orientation.Horizontal, "InletFlowSource");
            t6.Margin = new Thickness(0, App.Shared.ManTubeCenter - App.Shared.HalfTubeWidth,
                App.Shared.CellWidth - App.Shared.TTubeCenter - App.Shared.HalfTubeWidth + App.Shared.Overlap, App.Shared.CellHeight - App.Shared.ManTubeCenter - App.Shared.HalfTubeWidth);

            Tee e4 = new Tee(TeeRotationEnum.HorizontalUp, "InletFlowSource");
            e4.Margin = new Thickness(App.Shared.TTubeCenter - App.Shared.HalfTubeWidth, App.Shared.ManTubeCenter - App.Shared.HalfTubeWidth,
                App.Shared.CellWidth - App.Shared.TTubeCenter - App.Shared.HalfTubeWidth, App.Shared.CellHeight - App.Shared.ManTubeCenter - App.Shared.HalfTubeWidth);

            Children.Insert(0, t6);
            Children.Add(e4);
        }
    }
}
