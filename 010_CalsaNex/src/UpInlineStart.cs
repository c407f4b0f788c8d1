/*
 * Draws a cell where a supply line falls from the top edge at MidCell, turns through an elbow into
 * a horizontal run at ManTubeCenter, turns again at TTubeCenter and leaves through the bottom edge
 * as a control tube. All pieces share one Grid cell and are positioned by margins, with each
 * straight tube reaching Overlap into the neighbouring elbow.
 */
using System.Windows;
using System.Windows.Controls;

namespace CalsaNex
{
    public class UpInlineStart : Grid
    {
        public UpInlineStart()
        {
            // Ends at ManTubeCenter − HalfTubeWidth + Overlap from the top, which places its end
            // Overlap inside elbowRight.
            Tube SupplyTube = new Tube(Orientation.Vertical, "InletFlowSource")            
            {
                Margin = new Thickness(App.Shared.MidCell - App.Shared.HalfTubeWidth, 0, App.Shared.MidCell - App.Shared.HalfTubeWidth, App.Shared.CellHeight - App.Shared.ManTubeCenter + App.Shared.HalfTubeWidth - App.Shared.Overlap)
            };

            // The left margin starts it Overlap inside elbowRight's right edge, and the right
            // margin ends it Overlap inside elbowLeft's left edge.
            Tube ManTube = new Tube(Orientation.Horizontal, "InletFlowSource")
            {
                Margin = new Thickness(App.Shared.MidCell + App.Shared.HalfTubeWidth - App.Shared.Overlap, App.Shared.ManTubeCenter - App.Shared.HalfTubeWidth, App.Shared.CellWidth - App.Shared.TTubeCenter + App.Shared.HalfTubeWidth - App.Shared.Overlap, App.Shared.CellHeight - App.Shared.ManTubeCenter - App.Shared.HalfTubeWidth)
            };

            var elbowRight = new Elbow(ElbowRotationEnum.UpRight, "InletFlowSource")
            {
                Margin = new Thickness(App.Shared.MidCell - App.Shared.HalfTubeWidth, App.Shared.ManTubeCenter - App.Shared.HalfTubeWidth, App.Shared.MidCell - App.Shared.HalfTubeWidth, App.Shared.CellHeight - App.Shared.ManTubeCenter - App.Shared.HalfTubeWidth)
            };
            var elbowLeft = new Elbow(ElbowRotationEnum.DownLeft, "InletFlowSource")
            {
                Margin = new Thickness(App.Shared.TTubeCenter - App.Shared.HalfTubeWidth, App.Shared.ManTubeCenter - App.Shared.HalfTubeWidth, App.Shared.CellWidth - App.Shared.TTubeCenter - App.Shared.HalfTubeWidth, App.Shared.CellHeight - App.Shared.ManTubeCenter - App.Shared.HalfTubeWidth)
            };

            Tube CtrlTube = new Tube(Orientation.Vertical, "InletFlowSource")
            {
                Margin = new Thickness(App.Shared.TTubeCenter - App.Shared.HalfTubeWidth, App.Shared.ManTubeCenter + App.Shared.HalfTubeWidth - App.Shared.Overlap, App.Shared.CellWidth - App.Shared.TTubeCenter - App.Shared.HalfTubeWidth, 0)
            };

            // Straight tubes are added before the elbows so the elbows draw over their overlapping
            // ends.
            Children.Add(ManTube);
            Children.Add(SupplyTube);
            Children.Add(elbowRight);
            Children.Add(elbowLeft);
            Children.Add(CtrlTube);
        }
    }
}
