/*
 * Draws a cell that starts like TBotInlineStart, with an inlet piece from the top edge and an
 * outlet piece below it on the MidCell column. Here, though, the outlet piece stops at an UpRight
 * elbow on the ManTubeCenter line instead of passing a tee down to the bottom edge. An outlet
 * horizontal tube runs from that elbow to an inlet elbow on the TTubeCenter column, and an inlet
 * tube leads from there down to the bottom edge.
 */
using System.Windows.Controls;
using System.Windows;
namespace CalsaNex
{
    public class BowBotInlineStart : Grid
    {
        public BowBotInlineStart()
        {
            Tube leftVTube = new Tube(Orientation.Vertical, "InletFlowSource");
            leftVTube.Margin = new Thickness(App.Shared.MidCell - App.Shared.HalfTubeWidth, 0, App.Shared.MidCell - App.Shared.HalfTubeWidth, App.Shared.MidCell + App.Shared.HalfIOTubeGap);

            Tube rightVTube = new Tube(Orientation.Vertical, "OutletFlowSource");
            // The bottom inset ends this tube just inside outputElbow's square. With CellHeight
            // 100, ManTubeCenter 70, HalfTubeWidth 5 and Overlap 1, the inset is 34, so the tube
            // stops at 66 while the elbow spans 65 to 75.
            rightVTube.Margin = new Thickness(App.Shared.MidCell - App.Shared.HalfTubeWidth, App.Shared.MidCell + App.Shared.HalfIOTubeGap, App.Shared.MidCell - App.Shared.HalfTubeWidth, App.Shared.CellHeight - App.Shared.ManTubeCenter + App.Shared.HalfTubeWidth -App.Shared.Overlap);

            //Main tube horizontal:
            Tube mainHTube = new Tube(Orientation.Horizontal, "OutletFlowSource");
            // The insets run this tube from one Overlap inside outputElbow's left edge to the
            // right edge of inletElbow's square. It is added first, so both elbows draw over it.
            mainHTube.Margin = new Thickness(App.Shared.MidCell - App.Shared.HalfTubeWidth + App.Shared.Overlap, App.Shared.ManTubeCenter - App.Shared.HalfTubeWidth, App.Shared.CellWidth - App.Shared.TTubeCenter- App.Shared.HalfTubeWidth, App.Shared.CellHeight - App.Shared.ManTubeCenter - App.Shared.HalfTubeWidth);

            //Output Elbow
            Elbow outputElbow = new Elbow(ElbowRotationEnum.UpRight, "OutletFlowSource");
            outputElbow.Margin = new Thickness(App.Shared.MidCell - App.Shared.HalfTubeWidth, App.Shared.ManTubeCenter - App.Shared.HalfTubeWidth, App.Shared.MidCell - App.Shared.HalfTubeWidth, App.Shared.CellHeight - App.Shared.ManTubeCenter - App.Shared.HalfTubeWidth);

            Elbow inletElbow = new Elbow(ElbowRotationEnum.DownLeft, "InletFlowSource");
            inletElbow.Margin = new Thickness(App.Shared.TTubeCenter - App.Shared.HalfTubeWidth, App.Shared.ManTubeCenter - App.Shared.HalfTubeWidth, App.Shared.CellWidth - App.Shared.TTubeCenter - App.Shared.HalfTubeWidth, App.Shared.CellHeight - App.Shared.ManTubeCenter - App.Shared.HalfTubeWidth);

            Tube inputSegmentTube = new Tube(Orientation.Vertical, "InletFlowSource");
            inputSegmentTube.Margin = new Thickness(App.Shared.TTubeCenter - App.Shared.HalfTubeWidth, App.Shared.ManTubeCenter + App.Shared.HalfTubeWidth - App.Shared.Overlap, App.Shared.CellWidth - App.Shared.TTubeCenter - App.Shared.HalfTubeWidth, 0);

            //Add New Components:
            Children.Add(mainHTube);

            Children.Add(leftVTube);
            Children.Add(rightVTube);

            Children.Add(outputElbow);
            Children.Add(inletElbow);       
            Children.Add(inputSegmentTube);
            
        }
    }
}
