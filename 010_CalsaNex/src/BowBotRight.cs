/*
 * Draws a cell whose inlet runs down from the top edge to the middle gap, while the outlet stops
 * at the ManTubeCenter row. There an elbow turns the outlet into a horizontal manifold that exits
 * at the right edge, and the outlet side carries OutletFlowSource throughout.
 */
using System.Windows;
using System.Windows.Controls;

namespace CalsaNex
{
  public class BowBotRight : Grid
  {
    public BowBotRight()
    {
      //  Left
      Tube inlet = new Tube(Orientation.Vertical, "InletFlowSource");
      inlet.Margin = new Thickness(App.Shared.MidCell - App.Shared.HalfTubeWidth, 0,
          App.Shared.MidCell - App.Shared.HalfTubeWidth, App.Shared.MidCell + App.Shared.HalfIOTubeGap);

      Tube outlet = new Tube(Orientation.Vertical, "OutletFlowSource");
      // The bottom margin ends the outlet at the ManTubeCenter row, extended by Overlap into the
      // elbow.
      outlet.Margin = new Thickness(App.Shared.MidCell - App.Shared.HalfTubeWidth, App.Shared.MidCell + App.Shared.HalfIOTubeGap,
          App.Shared.MidCell - App.Shared.HalfTubeWidth,
          App.Shared.CellHeight - App.Shared.ManTubeCenter + App.Shared.HalfTubeWidth - App.Shared.Overlap);

      Tube manifold = new Tube(Orientation.Horizontal, "OutletFlowSource");
      // Starts Overlap past the elbow's left side on the ManTubeCenter row and runs to the right
      // edge. It is added first so the other pieces draw over its start.
      manifold.Margin = new Thickness(
          App.Shared.MidCell - App.Shared.HalfTubeWidth + App.Shared.Overlap,
          App.Shared.ManTubeCenter - App.Shared.HalfTubeWidth,
          0,
          App.Shared.CellHeight - App.Shared.ManTubeCenter - App.Shared.HalfTubeWidth);

      Elbow topRight = new Elbow(ElbowRotationEnum.UpRight, "OutletFlowSource");
      topRight.Margin = new Thickness(
          App.Shared.MidCell - App.Shared.HalfTubeWidth,
          App.Shared.ManTubeCenter - App.Shared.HalfTubeWidth,
          App.Shared.MidCell - App.Shared.HalfTubeWidth,
          App.Shared.CellHeight - App.Shared.ManTubeCenter - App.Shared.HalfTubeWidth);

      Children.Add(manifold);
      Children.Add(inlet);
      Children.Add(outlet);
      Children.Add(topRight);
    }
  }
}
