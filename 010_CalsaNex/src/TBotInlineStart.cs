/*
 * Draws a cell with two vertical pieces on the MidCell column: an inlet piece from the top edge
 * and an outlet piece down to the bottom edge. An outlet tee sits on the ManTubeCenter line at
 * that column. From the tee, an outlet horizontal tube runs across to an inlet elbow on the
 * TTubeCenter column, and an inlet tube leads from that elbow down to the bottom edge. The order
 * of adding sets which part covers which where they overlap, since a Grid draws later children on
 * top.
 */
using System.Windows.Controls;
using System.Windows;
namespace CalsaNex
{
    public class TBotInlineStart : Grid
    {
        public TBotInlineStart()
        {
            Tube leftVTube = new Tube(Orientation.Vertical, "InletFlowSource");
            leftVTube.Margin = new Thickness(App.Shared.MidCell - App.Shared.HalfTubeWidth, 0, App.Shared.MidCell - App.Shared.HalfTubeWidth, App.Shared.MidCell + App.Shared.HalfIOTubeGap);

            Tube rightVTube = new Tube(Orientation.Vertical, "OutletFlowSource");
            // Its top inset and leftVTube's bottom inset both use MidCell + HalfIOTubeGap. With
            // CellHeight 100, MidCell 50 and HalfIOTubeGap 4, leftVTube covers 0 to 46 and this
            // tube covers 54 to 100, leaving an 8-unit gap between them.
            rightVTube.Margin = new Thickness(App.Shared.MidCell - App.Shared.HalfTubeWidth, App.Shared.MidCell + App.Shared.HalfIOTubeGap, App.Shared.MidCell - App.Shared.HalfTubeWidth, 0);

            //Main tube horizontal:
            Tube mainHTube = new Tube(Orientation.Horizontal, "OutletFlowSource");
            mainHTube.Margin = new Thickness(App.Shared.MidCell + App.Shared.HalfTubeWidth - App.Shared.Overlap, App.Shared.ManTubeCenter - App.Shared.HalfTubeWidth, App.Shared.CellWidth - App.Shared.TTubeCenter + App.Shared.HalfTubeWidth - App.Shared.Overlap, App.Shared.CellHeight - App.Shared.ManTubeCenter - App.Shared.HalfTubeWidth);

            Tee topTee = new Tee(TeeRotationEnum.VerticalRight, "OutletFlowSource");
            topTee.Margin = new Thickness(App.Shared.MidCell - App.Shared.HalfTubeWidth, App.Shared.ManTubeCenter - App.Shared.HalfTubeWidth, App.Shared.MidCell - App.Shared.HalfTubeWidth, App.Shared.CellHeight - App.Shared.ManTubeCenter - App.Shared.HalfTubeWidth);

            Elbow inletElbow = new Elbow(ElbowRotationEnum.DownLeft, "InletFlowSource");
            inletElbow.Margin = new Thickness(App.Shared.TTubeCenter - App.Shared.HalfTubeWidth, App.Shared.ManTubeCenter - App.Shared.HalfTubeWidth, App.Shared.CellWidth - App.Shared.TTubeCenter - App.Shared.HalfTubeWidth, App.Shared.CellHeight - App.Shared.ManTubeCenter - App.Shared.HalfTubeWidth);

            Tube inletVTube = new Tube(Orientation.Vertical, "InletFlowSource");
            inletVTube.Margin = new Thickness(App.Shared.TTubeCenter - App.Shared.HalfTubeWidth, App.Shared.ManTubeCenter + App.Shared.HalfTubeWidth - App.Shared.Overlap, App.Shared.CellWidth - App.Shared.TTubeCenter - App.Shared.HalfTubeWidth, 0);

            //Add New Components:
            Children.Add(leftVTube);
            Children.Add(rightVTube);
            Children.Add(mainHTube);
            // The tee and elbow come after mainHTube so they cover its ends, while inletVTube,
            // added last, lies over the elbow where the two meet.
            Children.Add(topTee);
            Children.Add(inletElbow);
            Children.Add(inletVTube);
            
        }
    }
}
