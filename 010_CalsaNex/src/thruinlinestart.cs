/*
 * Draws an inlet cell in which a full-height vertical tube feeds a tee that faces right. From the
 * tee, a horizontal tube runs to an elbow at the TTubeCenter column, and a second vertical tube
 * leaves the elbow and goes down to the bottom edge. Every piece uses the "InletFlowSource" key.
 */
using System.Windows;
using System.Windows.Controls;

namespace CalsaNex
{
    public class ThruInlineStart : Grid
    {
        public ThruInlineStart()
        {
            Tube inletVTube = new Tube(System.Windows.Controls.Orientation.Vertical, "InletFlowSource");
            inletVTube.Margin = new Thickness(App.Shared.MidCell - App.Shared.HalfTubeWidth, 0, App.Shared.MidCell - App.Shared.HalfTubeWidth, 0);

            Tube tubeH = new Tube(System.Windows.Controls.Orientation.Horizontal, "InletFlowSource");
            // The right margin puts the tube's right end at TTubeCenter − HalfTubeWidth + Overlap
            // from the left, which is Overlap past the elbow's left edge. This leaves no seam
            // between the tube and the elbow.
            tubeH.Margin = new Thickness(App.Shared.MidCell + App.Shared.HalfTubeWidth - App.Shared.Overlap, App.Shared.ManTubeCenter - App.Shared.HalfTubeWidth, App.Shared.CellWidth - App.Shared.TTubeCenter + App.Shared.HalfTubeWidth - App.Shared.Overlap, App.Shared.CellHeight - App.Shared.ManTubeCenter - App.Shared.HalfTubeWidth);

            Tee tee = new Tee(TeeRotationEnum.VerticalRight, "InletFlowSource");
            tee.Margin = new Thickness(App.Shared.MidCell - App.Shared.HalfTubeWidth, App.Shared.ManTubeCenter - App.Shared.HalfTubeWidth, App.Shared.MidCell - App.Shared.HalfTubeWidth, App.Shared.CellHeight - App.Shared.ManTubeCenter - App.Shared.HalfTubeWidth);

            Elbow elbow = new Elbow(ElbowRotationEnum.DownLeft, "InletFlowSource");
            elbow.Margin = new Thickness(App.Shared.TTubeCenter - App.Shared.HalfTubeWidth, App.Shared.ManTubeCenter - App.Shared.HalfTubeWidth, App.Shared.CellWidth - App.Shared.TTubeCenter - App.Shared.HalfTubeWidth, App.Shared.CellHeight - App.Shared.ManTubeCenter - App.Shared.HalfTubeWidth);

            Tube tubeV = new Tube(System.Windows.Controls.Orientation.Vertical, "InletFlowSource");
            // The top edge sits at ManTubeCenter + HalfTubeWidth − Overlap, so the tube starts
            // Overlap above the elbow's bottom edge.
            tubeV.Margin = new Thickness(App.Shared.TTubeCenter - App.Shared.HalfTubeWidth, App.Shared.ManTubeCenter + App.Shared.HalfTubeWidth - App.Shared.Overlap, App.Shared.CellWidth - App.Shared.TTubeCenter - App.Shared.HalfTubeWidth, 0);

            // The tubes are added before the tee and the elbow so that the fittings draw over the
            // overlapping tube ends.
            this.Children.Add(inletVTube);
            this.Children.Add(tubeH);
            this.Children.Add(tee);
            this.Children.Add(elbow);
            this.Children.Add(tubeV);
        }
    }
}
