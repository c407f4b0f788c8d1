/*
 * Builds one schematic cell as a Grid whose pieces all share its single default row and column, so
 * each tube and elbow is placed only by its Thickness margins (left, top, right, bottom) measured
 * from the cell edges. Two horizontal runs sit on bands centred CellHeight − ManTubeCenter and
 * ManTubeCenter from the top. A vertical control tube at x = TTubeCenter joins them, and the
 * supply line at MidCell is split by a gap into inlet and outlet halves.
 */
using System.Windows;
using System.Windows.Controls;

namespace CalsaNex
{
    public class BowTopRight : Grid
    {
        public BowTopRight()
        {
            // Left and right margins are equal, so the tube is a strip of width CellWidth −
            // 2·(MidCell − HalfTubeWidth); with, say, CellWidth 100, MidCell 50 and HalfTubeWidth
            // 5 that is 10. Its top reaches Overlap into ManTubeElbow's lower edge.
            Tube SupplyTubeIn = new Tube(Orientation.Vertical, "InletFlowSource")
            {
                Margin = new Thickness(App.Shared.MidCell - App.Shared.HalfTubeWidth, App.Shared.CellHeight - App.Shared.ManTubeCenter + App.Shared.HalfTubeWidth - App.Shared.Overlap, App.Shared.MidCell - App.Shared.HalfTubeWidth, App.Shared.MidCell + App.Shared.HalfIOTubeGap)
            };

            // With MidCell at half of CellHeight, this top margin leaves a gap of 2·HalfIOTubeGap
            // below SupplyTubeIn.
            Tube SupplyTubeOut = new Tube(Orientation.Vertical, "OutletFlowSource")
            {
                Margin = new Thickness(App.Shared.MidCell - App.Shared.HalfTubeWidth, App.Shared.MidCell + App.Shared.HalfIOTubeGap, App.Shared.MidCell - App.Shared.HalfTubeWidth, 0)
            };

            // Starts Overlap inside ManTubeElbow's right edge and ends Overlap inside
            // ControlTubeLeftElbow's left edge, at x = TTubeCenter − HalfTubeWidth + Overlap.
            Tube ManTubeIn = new Tube(Orientation.Horizontal, "InletFlowSource")
            {
                Margin = new Thickness(App.Shared.MidCell + App.Shared.HalfTubeWidth - App.Shared.Overlap, App.Shared.CellHeight - App.Shared.ManTubeCenter - App.Shared.HalfTubeWidth, App.Shared.CellWidth - App.Shared.TTubeCenter + App.Shared.HalfTubeWidth - App.Shared.Overlap, App.Shared.ManTubeCenter - App.Shared.HalfTubeWidth)
            };

            // Top and bottom margins are the same expression, so the tube runs from just below the
            // band at CellHeight − ManTubeCenter to just above the band at ManTubeCenter. Its
            // height is positive only while ManTubeCenter exceeds CellHeight/2 + HalfTubeWidth −
            // Overlap.
            Tube ControlTube = new Tube(Orientation.Vertical, "InletFlowSource")
            {
                Margin = new Thickness(App.Shared.TTubeCenter - App.Shared.HalfTubeWidth, App.Shared.CellHeight - App.Shared.ManTubeCenter + App.Shared.HalfTubeWidth - App.Shared.Overlap, App.Shared.CellWidth - App.Shared.TTubeCenter - App.Shared.HalfTubeWidth, App.Shared.CellHeight - App.Shared.ManTubeCenter + App.Shared.HalfTubeWidth - App.Shared.Overlap)
            };

            Tube OverTube = new Tube(Orientation.Horizontal, "InletFlowSource")
            {
                Margin = new Thickness(App.Shared.TTubeCenter - App.Shared.HalfTubeWidth + App.Shared.Overlap, App.Shared.ManTubeCenter - App.Shared.HalfTubeWidth, 0, App.Shared.CellHeight - App.Shared.ManTubeCenter - App.Shared.HalfTubeWidth)
            };


            Elbow ManTubeElbow = new Elbow(ElbowRotationEnum.RightDown, "InletFlowSource")
            {
                Margin = new Thickness(App.Shared.MidCell - App.Shared.HalfTubeWidth, App.Shared.CellHeight - App.Shared.ManTubeCenter - App.Shared.HalfTubeWidth, App.Shared.MidCell - App.Shared.HalfTubeWidth, App.Shared.ManTubeCenter - App.Shared.HalfTubeWidth)
            };

            Elbow ControlTubeLeftElbow = new Elbow(ElbowRotationEnum.DownLeft, "InletFlowSource")
            {
                Margin = new Thickness(App.Shared.TTubeCenter - App.Shared.HalfTubeWidth, App.Shared.CellHeight - App.Shared.ManTubeCenter - App.Shared.HalfTubeWidth, App.Shared.CellWidth - App.Shared.TTubeCenter - App.Shared.HalfTubeWidth, App.Shared.ManTubeCenter - App.Shared.HalfTubeWidth)
            };
            
            Elbow OverTubeElbow = new Elbow(ElbowRotationEnum.UpRight, "InletFlowSource")
            {
                Margin = new Thickness(App.Shared.TTubeCenter - App.Shared.HalfTubeWidth, App.Shared.ManTubeCenter - App.Shared.HalfTubeWidth, App.Shared.CellWidth - App.Shared.TTubeCenter - App.Shared.HalfTubeWidth, App.Shared.CellHeight - App.Shared.ManTubeCenter - App.Shared.HalfTubeWidth)
            };

            // Children added later draw on top, so OverTube goes first and the elbows go last,
            // covering the overlapping ends of the straight tubes.
            Children.Add(OverTube);
            Children.Add(SupplyTubeIn);
            Children.Add(SupplyTubeOut);
            Children.Add(ManTubeIn);
            Children.Add(ControlTube);
            Children.Add(ManTubeElbow);
            Children.Add(ControlTubeLeftElbow);
            Children.Add(OverTubeElbow);
        }
    }
}
