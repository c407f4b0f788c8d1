/*
 * Builds one schematic cell inside a Grid from tubes and fittings placed by margins computed from
 * the shared App.Shared constants. An inlet tube runs down from the top and an outlet tube up from
 * the bottom, stopping short of each other by the IO gap at the centre. A manifold branch leaves
 * the centre to the right, turns down through an elbow at TTubeCenter, and joins an upward tee on
 * a full-width manifold tube at the ManTubeCenter row.
 */
using System.Windows;
using System.Windows.Controls;

namespace CalsaNex
{
    public class ThreeWayThru : Grid
    {
        public ThreeWayThru()
            : base()
        {
            Tube t1 = new Tube(Orientation.Vertical, "InletFlowSource");
            t1.Margin = new Thickness(App.Shared.MidCell - App.Shared.HalfTubeWidth, 0, App.Shared.MidCell - App.Shared.HalfTubeWidth, App.Shared.MidCell + App.Shared.HalfIOTubeGap);

            Tube t2 = new Tube(Orientation.Vertical, "OutletFlowSource");
            t2.Margin = new Thickness(App.Shared.MidCell - App.Shared.HalfTubeWidth, App.Shared.MidCell + App.Shared.HalfIOTubeGap, App.Shared.MidCell - App.Shared.HalfTubeWidth, 0);

            Tube t3 = new Tube(Orientation.Horizontal, "ManifoldFlowSource");
            // Runs right from just inside the vertical tubes' right edge to just inside the elbow,
            // each end reaching Overlap into its neighbour.
            t3.Margin = new Thickness(App.Shared.MidCell + App.Shared.HalfTubeWidth - App.Shared.Overlap, App.Shared.MidCell - App.Shared.HalfTubeWidth,
                App.Shared.CellWidth - App.Shared.TTubeCenter + App.Shared.HalfTubeWidth - App.Shared.Overlap, App.Shared.MidCell - App.Shared.HalfTubeWidth);

            Tube t4 = new Tube(Orientation.Vertical, "ManifoldFlowSource");
            t4.Margin = new Thickness(App.Shared.TTubeCenter - App.Shared.HalfTubeWidth, App.Shared.MidCell + App.Shared.HalfTubeWidth - App.Shared.Overlap,
                App.Shared.CellWidth - App.Shared.TTubeCenter - App.Shared.HalfTubeWidth, App.Shared.CellHeight - App.Shared.ManTubeCenter + App.Shared.HalfTubeWidth - App.Shared.Overlap);

            Tube t5 = new Tube(Orientation.Horizontal, "ManifoldFlowSource");
            t5.Margin = new Thickness(0, App.Shared.ManTubeCenter - App.Shared.HalfTubeWidth,
                0, App.Shared.CellHeight - App.Shared.ManTubeCenter - App.Shared.HalfTubeWidth);

            Elbow e1 = new Elbow(ElbowRotationEnum.DownLeft, "ManifoldFlowSource");
            // Left margin TTubeCenter - HalfTubeWidth and right margin CellWidth - TTubeCenter -
            // HalfTubeWidth leave a width of 2 x HalfTubeWidth, centred on TTubeCenter.
            e1.Margin = new Thickness(App.Shared.TTubeCenter - App.Shared.HalfTubeWidth, App.Shared.MidCell - App.Shared.HalfTubeWidth,
                App.Shared.CellWidth - App.Shared.TTubeCenter - App.Shared.HalfTubeWidth, App.Shared.MidCell - App.Shared.HalfTubeWidth);

            Tee tee = new Tee(TeeRotationEnum.HorizontalUp, "ManifoldFlowSource");
            tee.Margin = new Thickness(App.Shared.TTubeCenter - App.Shared.HalfTubeWidth, App.Shared.ManTubeCenter - App.Shared.HalfTubeWidth,
                App.Shared.CellWidth - App.Shared.TTubeCenter - App.Shared.HalfTubeWidth, App.Shared.CellHeight - App.Shared.ManTubeCenter - App.Shared.HalfTubeWidth);

            // t5 is added first so the later pieces draw over the full-width manifold where they
            // meet it.
            Children.Add(t5);
            Children.Add(t1);
            Children.Add(t2);
            Children.Add(t3);
            Children.Add(t4);
            Children.Add(e1);
            Children.Add(tee);
        }
    }
}
