/*
 * Draws a cell where the supply line comes down at MidCell, splits into inlet and outlet segments,
 * and ends in a tee on a horizontal run that spans the full cell width at ManTubeCenter.
 */
using System.Windows;
using System.Windows.Controls;

namespace CalsaNex
{
    public class BowBotThru : Grid
    {
        public BowBotThru()
        {
            Tube SupplyTubeIn = new Tube(Orientation.Vertical, "InletFlowSource")            
            {
                Margin = new Thickness(App.Shared.MidCell - App.Shared.HalfTubeWidth, 0, App.Shared.MidCell - App.Shared.HalfTubeWidth, App.Shared.MidCell + App.Shared.HalfIOTubeGap)
            };

            // Its bottom margin stops it Overlap inside the tee's top edge, so the vertical line
            // reaches the band centred at ManTubeCenter.
            Tube SupplyTubeOut = new Tube(Orientation.Vertical, "OutletFlowSource")
            {
                Margin = new Thickness(App.Shared.MidCell - App.Shared.HalfTubeWidth, App.Shared.MidCell + App.Shared.HalfIOTubeGap, App.Shared.MidCell - App.Shared.HalfTubeWidth, App.Shared.CellHeight - App.Shared.ManTubeCenter + App.Shared.HalfTubeWidth - App.Shared.Overlap)
            };

            Tube ManTubeOut = new Tube(Orientation.Horizontal, "OutletFlowSource")
            {
                Margin = new Thickness(0, App.Shared.ManTubeCenter - App.Shared.HalfTubeWidth, 0, App.Shared.CellHeight - App.Shared.ManTubeCenter - App.Shared.HalfTubeWidth)
            };

            var ManTubeTee = new Tee(TeeRotationEnum.HorizontalUp, "OutletFlowSource")
            {
                Margin = new Thickness(App.Shared.MidCell - App.Shared.HalfTubeWidth, App.Shared.ManTubeCenter - App.Shared.HalfTubeWidth, App.Shared.MidCell - App.Shared.HalfTubeWidth, App.Shared.CellHeight - App.Shared.ManTubeCenter - App.Shared.HalfTubeWidth)
            };

            // ManTubeOut is added first so the tee, drawn later, covers the junction where the
            // full-width run passes under it.
            Children.Add(ManTubeOut);
            Children.Add(SupplyTubeIn);
            Children.Add(SupplyTubeOut);
            Children.Add(ManTubeTee);
        }
    }
}
