/*
 * Draws one cell's tubing as a Grid of six tube, tee and elbow pieces, each placed by margins
 * computed from App.Shared cell dimensions. A vertical inlet and a vertical outlet share the
 * MidCell column and stop MidCell + HalfIOTubeGap from the bottom and top edges respectively. A
 * tee at ManTubeCenter on that column feeds a horizontal tube to an elbow on the TTubeCenter
 * column, and a second vertical tube drops from the top edge into that elbow. Each piece carries
 * one of the two flow-source strings passed to its constructor.
 */
using System;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Shapes;

namespace CalsaNex
{
    /// <summary>
    /// Type Bottom In-Line Tube that goes to the right side of the Cell
    /// </summary>
    public class TBotInlineEnd : Grid
    {
        /// <summary>
        /// Constructor
        /// </summary>
        public TBotInlineEnd()
        {
            // Left and right margins are equal, so the tube keeps a width of 2 × HalfTubeWidth
            // centred on MidCell.
            Tube Inlet1 = new Tube(System.Windows.Controls.Orientation.Vertical, "InletFlowSource");
            Inlet1.Margin = new Thickness(App.Shared.MidCell - App.Shared.HalfTubeWidth, 0, App.Shared.MidCell - App.Shared.HalfTubeWidth, App.Shared.MidCell + App.Shared.HalfIOTubeGap);

            Tube Outlet1 = new Tube(System.Windows.Controls.Orientation.Vertical, "OutletFlowSource");
            Outlet1.Margin = new Thickness(App.Shared.MidCell - App.Shared.HalfTubeWidth, App.Shared.MidCell + App.Shared.HalfIOTubeGap, App.Shared.MidCell - App.Shared.HalfTubeWidth, 0);

            // The left margin starts the tube Overlap inside the tee, and the right margin ends it
            // Overlap past the left edge of the elbow at TTubeCenter. Vertically it is a 2 ×
            // HalfTubeWidth band centred on ManTubeCenter, measured against CellHeight, matching
            // the tee and elbow.
            Tube Outlet2 = new Tube(System.Windows.Controls.Orientation.Horizontal, "OutletFlowSource");
            Outlet2.Margin = new Thickness(App.Shared.MidCell + App.Shared.HalfTubeWidth - App.Shared.Overlap, App.Shared.ManTubeCenter - App.Shared.HalfTubeWidth, App.Shared.CellWidth - App.Shared.TTubeCenter + App.Shared.HalfTubeWidth - App.Shared.Overlap, App.Shared.CellHeight - App.Shared.ManTubeCenter - App.Shared.HalfTubeWidth);

            Tee _TLSupplyManifold = new Tee(TeeRotationEnum.VerticalRight, "OutletFlowSource");
            _TLSupplyManifold.Margin = new Thickness(App.Shared.MidCell - App.Shared.HalfTubeWidth, App.Shared.ManTubeCenter - App.Shared.HalfTubeWidth, App.Shared.MidCell - App.Shared.HalfTubeWidth, App.Shared.CellHeight - App.Shared.ManTubeCenter - App.Shared.HalfTubeWidth);

            Elbow _TRReturnManifold = new Elbow(ElbowRotationEnum.LeftUp, "InletFlowSource");
            _TRReturnManifold.Margin = new Thickness(App.Shared.TTubeCenter - App.Shared.HalfTubeWidth, App.Shared.ManTubeCenter - App.Shared.HalfTubeWidth, App.Shared.CellWidth - App.Shared.TTubeCenter - App.Shared.HalfTubeWidth, App.Shared.CellHeight - App.Shared.ManTubeCenter - App.Shared.HalfTubeWidth);

            // The bottom margin stops this tube Overlap below the top edge of the elbow, so the
            // two pieces join without a visible gap.
            Tube Inlet2 = new Tube(System.Windows.Controls.Orientation.Vertical, "InletFlowSource");
            Inlet2.Margin = new Thickness(App.Shared.TTubeCenter - App.Shared.HalfTubeWidth, 0, App.Shared.CellWidth - App.Shared.TTubeCenter - App.Shared.HalfTubeWidth, App.Shared.CellHeight - App.Shared.ManTubeCenter + App.Shared.HalfTubeWidth - App.Shared.Overlap);

            // Later children draw over earlier ones, so the tee and elbow cover Outlet2's
            // overlapping ends, and Inlet2 is drawn over the elbow's top.
            this.Children.Add(Inlet1);
            this.Children.Add(Outlet1);
            this.Children.Add(Outlet2);
            this.Children.Add(_TLSupplyManifold);
            this.Children.Add(_TRReturnManifold);
            this.Children.Add(Inlet2);
        }
    }
}
