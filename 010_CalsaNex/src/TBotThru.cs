/*
 * Builds one schematic cell graphic by stacking tube and cross pieces in a single Grid, with each
 * piece's Margin giving its offsets from the four cell edges. A vertical inlet tube comes down
 * from the top and a vertical outlet tube goes to the bottom, and their margins mirror each other
 * so a gap stays between them. Two horizontal outlet tubes meet at a cross at the ManTubeCenter
 * height. Every size comes from App.Shared, so the pieces line up only while those shared
 * dimensions agree with each other.
 */
using System.Windows;
using System.Windows.Controls;

namespace CalsaNex
{
    public class TBotThru : Grid
    {
        public TBotThru()
        {
            Tube inletVTube = new Tube(System.Windows.Controls.Orientation.Vertical, "InletFlowSource");
            // The bottom margin of MidCell + HalfIOTubeGap is the mirror of the outlet tube's top
            // margin, which keeps inlet and outlet apart.
            inletVTube.Margin = new Thickness(App.Shared.MidCell - App.Shared.HalfTubeWidth, 0, App.Shared.MidCell - App.Shared.HalfTubeWidth, App.Shared.MidCell + App.Shared.HalfIOTubeGap);

            Tube outletVTube = new Tube(System.Windows.Controls.Orientation.Vertical, "OutletFlowSource");
            outletVTube.Margin = new Thickness(App.Shared.MidCell - App.Shared.HalfTubeWidth, App.Shared.MidCell + App.Shared.HalfIOTubeGap, App.Shared.MidCell - App.Shared.HalfTubeWidth, 0);

            Tube tubeHLeft = new Tube(System.Windows.Controls.Orientation.Horizontal, "OutletFlowSource");
            // The top and bottom margins leave a band 2 × HalfTubeWidth high around ManTubeCenter:
            // with CellHeight 100, ManTubeCenter 30 and HalfTubeWidth 5 they are 25 and 65, so the
            // band runs from 25 to 35.
            tubeHLeft.Margin = new Thickness(0, App.Shared.ManTubeCenter - App.Shared.HalfTubeWidth, App.Shared.MidCell + App.Shared.HalfTubeWidth - App.Shared.Overlap, App.Shared.CellHeight - App.Shared.ManTubeCenter - App.Shared.HalfTubeWidth);

            Tube tubeHRight = new Tube(System.Windows.Controls.Orientation.Horizontal, "OutletFlowSource");
            // Subtracting Overlap lets this tube start slightly under the cross instead of flush
            // against it.
            tubeHRight.Margin = new Thickness(App.Shared.MidCell + App.Shared.HalfTubeWidth - App.Shared.Overlap, App.Shared.ManTubeCenter - App.Shared.HalfTubeWidth, 0, App.Shared.CellHeight - App.Shared.ManTubeCenter - App.Shared.HalfTubeWidth);

            Cross cross = new Cross("OutletFlowSource");
            cross.Margin = new Thickness(App.Shared.MidCell - App.Shared.HalfTubeWidth, App.Shared.ManTubeCenter - App.Shared.HalfTubeWidth, App.Shared.MidCell - App.Shared.HalfTubeWidth, App.Shared.CellHeight - App.Shared.ManTubeCenter - App.Shared.HalfTubeWidth);

            this.Children.Add(inletVTube);
            this.Children.Add(outletVTube);

            this.Children.Add(tubeHLeft);
            this.Children.Add(tubeHRight);

            // The cross is added last because later Grid children draw on top, so it covers the
            // tube ends that run into it.
            this.Children.Add(cross);
        }
    }
}
