/*
 * Draws one continuous inlet pipe with every part tagged InletFlowSource. A vertical tube from the
 * bottom edge on the MidCell column meets an elbow on the ManTubeCenter line. A horizontal tube
 * then runs across to a second elbow on the TTubeCenter column, and a vertical tube rises from
 * there to the top edge. A Grid draws later children over earlier ones: the horizontal and lower
 * tubes come before the elbows, so the elbows cover their ends, while the top tube, added last,
 * lies over the second elbow.
 */
using System.Windows.Controls;
using System.Windows;
namespace CalsaNex
{
    public class DownInlineEnd : Grid
    {
        public DownInlineEnd()
        {
            //Main tube vertical:
            Tube mainVTube = new Tube(Orientation.Vertical, "InletFlowSource");
            mainVTube.Margin = new Thickness(App.Shared.MidCell - App.Shared.HalfTubeWidth, App.Shared.ManTubeCenter + App.Shared.HalfTubeWidth - App.Shared.Overlap, App.Shared.MidCell - App.Shared.HalfTubeWidth, 0);

            //Main tube horizontal:
            Tube mainHTube = new Tube(Orientation.Horizontal, "InletFlowSource");
            // Both side insets subtract Overlap so the tube reaches into each elbow's square. With
            // CellWidth 100, MidCell 50, HalfTubeWidth 5 and Overlap 1, the left inset is 54 while
            // mainElbow spans 45 to 55 across, so the tube starts one unit inside it and leaves no
            // gap at the joint.
            mainHTube.Margin = new Thickness(App.Shared.MidCell + App.Shared.HalfTubeWidth - App.Shared.Overlap, App.Shared.ManTubeCenter - App.Shared.HalfTubeWidth, App.Shared.CellWidth - App.Shared.TTubeCenter + App.Shared.HalfTubeWidth - App.Shared.Overlap, App.Shared.CellHeight - App.Shared.ManTubeCenter - App.Shared.HalfTubeWidth);

            Elbow mainElbow = new Elbow(ElbowRotationEnum.RightDown, "InletFlowSource");
            mainElbow.Margin = new Thickness(App.Shared.MidCell - App.Shared.HalfTubeWidth, App.Shared.ManTubeCenter - App.Shared.HalfTubeWidth, App.Shared.MidCell - App.Shared.HalfTubeWidth, App.Shared.CellHeight - App.Shared.ManTubeCenter - App.Shared.HalfTubeWidth);

            Elbow mainBElbow = new Elbow(ElbowRotationEnum.LeftUp, "InletFlowSource");
            mainBElbow.Margin = new Thickness(App.Shared.TTubeCenter - App.Shared.HalfTubeWidth, App.Shared.ManTubeCenter - App.Shared.HalfTubeWidth, App.Shared.CellWidth - App.Shared.TTubeCenter - App.Shared.HalfTubeWidth, App.Shared.CellHeight - App.Shared.ManTubeCenter - App.Shared.HalfTubeWidth);

            //Main tube vertical:
            Tube mainBHTube = new Tube(Orientation.Vertical, "InletFlowSource");
            mainBHTube.Margin = new Thickness(App.Shared.TTubeCenter - App.Shared.HalfTubeWidth, 0, App.Shared.CellWidth - App.Shared.TTubeCenter - App.Shared.HalfTubeWidth, App.Shared.CellHeight - App.Shared.ManTubeCenter + App.Shared.HalfTubeWidth - App.Shared.Overlap);

            //Add New Components:
            Children.Add(mainHTube);
            Children.Add(mainVTube);
            Children.Add(mainElbow);
            Children.Add(mainBElbow);
            Children.Add(mainBHTube);
            
            
        }
    }
}
