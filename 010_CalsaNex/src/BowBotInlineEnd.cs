/*
 * Draws one cell's tubing as a Grid of six pieces placed from App.Shared dimensions, with an elbow
 * rather than a tee where the MidCell column meets the manifold line. Inlet1 stops MidCell +
 * HalfIOTubeGap above the bottom edge, leaving a gap before Outlet1. Outlet1 runs down into the
 * Cell_A_Out elbow at ManTubeCenter. A horizontal tube carries on to the return elbow on the
 * TTubeCenter column, and Inlet2 drops from the top edge into that elbow.
 */
using System.Windows;
using System.Windows.Controls;
using System.Windows.Controls.Primitives;

namespace CalsaNex
{
    public class BowBotInlineEnd : Grid
    {
        /// <summary>
        /// Constructor
        /// </summary>
        public BowBotInlineEnd()
        {
            Tube Inlet1 = new Tube(System.Windows.Controls.Orientation.Vertical, "InletFlowSource");
            Inlet1.Margin = new Thickness(App.Shared.MidCell - App.Shared.HalfTubeWidth, 0, App.Shared.MidCell - App.Shared.HalfTubeWidth, App.Shared.MidCell + App.Shared.HalfIOTubeGap);

            Tube Outlet1 = new Tube(System.Windows.Controls.Orientation.Vertical, "OutletFlowSource");
            // The bottom margin ends Outlet1 Overlap past the top edge of the Cell_A_Out elbow, so
            // the tube meets the elbow.
            Outlet1.Margin = new Thickness(App.Shared.MidCell - App.Shared.HalfTubeWidth, App.Shared.MidCell + App.Shared.HalfIOTubeGap, App.Shared.MidCell - App.Shared.HalfTubeWidth, App.Shared.CellHeight - App.Shared.ManTubeCenter + App.Shared.HalfTubeWidth - App.Shared.Overlap);

            Tube Inlet3 = new Tube(System.Windows.Controls.Orientation.Horizontal, "OutletFlowSource");
            // Spans from Overlap inside the left edge of Cell_A_Out to the right edge of the
            // return elbow at TTubeCenter + HalfTubeWidth, so it lies beneath both elbows. It is
            // tagged with the outlet flow-source string.
            Inlet3.Margin = new Thickness(App.Shared.MidCell - App.Shared.HalfTubeWidth + App.Shared.Overlap, App.Shared.ManTubeCenter - App.Shared.HalfTubeWidth, App.Shared.CellWidth - App.Shared.TTubeCenter - App.Shared.HalfTubeWidth, App.Shared.CellHeight - App.Shared.ManTubeCenter - App.Shared.HalfTubeWidth);


            Elbow Cell_A_Out = new Elbow(ElbowRotationEnum.UpRight, "OutletFlowSource");
            Cell_A_Out.Margin = new Thickness(App.Shared.MidCell - App.Shared.HalfTubeWidth, App.Shared.ManTubeCenter - App.Shared.HalfTubeWidth, App.Shared.MidCell - App.Shared.HalfTubeWidth, App.Shared.CellHeight - App.Shared.ManTubeCenter - App.Shared.HalfTubeWidth);

            Elbow _TRReturnManifold = new Elbow(ElbowRotationEnum.LeftUp, "InletFlowSource");
            _TRReturnManifold.Margin = new Thickness(App.Shared.TTubeCenter - App.Shared.HalfTubeWidth, App.Shared.ManTubeCenter - App.Shared.HalfTubeWidth, App.Shared.CellWidth - App.Shared.TTubeCenter - App.Shared.HalfTubeWidth, App.Shared.CellHeight - App.Shared.ManTubeCenter - App.Shared.HalfTubeWidth);

            Tube Inlet2 = new Tube(System.Windows.Controls.Orientation.Vertical, "InletFlowSource");
            Inlet2.Margin = new Thickness(App.Shared.TTubeCenter - App.Shared.HalfTubeWidth, 0, App.Shared.CellWidth - App.Shared.TTubeCenter - App.Shared.HalfTubeWidth, App.Shared.CellHeight - App.Shared.ManTubeCenter + App.Shared.HalfTubeWidth - App.Shared.Overlap);

            // Inlet3 is added first, so both elbows, added later, draw over the stretches of it
            // they cover.
            this.Children.Add(Inlet3);
            this.Children.Add(Inlet1);
            this.Children.Add(Outlet1);
            this.Children.Add(Cell_A_Out);
            this.Children.Add(_TRReturnManifold);
            this.Children.Add(Inlet2);
        }

    }
}
