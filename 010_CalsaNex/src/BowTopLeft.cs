/*
 * Draws a cell whose inlet path winds through the cell before reaching the vertical inlet and
 * outlet on MidCell. From the left edge, a tube runs along the ManTubeCenter row to TTubeCenter
 * and turns through an elbow. It then runs along TTubeCenter to the mirrored row at CellHeight
 * minus ManTubeCenter, turns back along that row to MidCell, and a third elbow joins it to the
 * inlet. Every piece except the outlet is tagged InletFlowSource, and all positions come from
 * margins on the shared App.Shared dimensions.
 */
using System.Windows;
using System.Windows.Controls;

namespace CalsaNex
{
  public class BowTopLeft : Grid
  {
    public BowTopLeft()
    {
      //  Lower right
      Tube inlet = new Tube(Orientation.Vertical, "InletFlowSource");
      // Starts Overlap inside the elbow on the mirrored row at CellHeight minus ManTubeCenter, and
      // ends MidCell plus HalfIOTubeGap above the bottom edge.
      inlet.Margin = new Thickness(
          App.Shared.MidCell - App.Shared.HalfTubeWidth,
          App.Shared.CellHeight - App.Shared.ManTubeCenter + App.Shared.HalfTubeWidth - App.Shared.Overlap,
          App.Shared.MidCell - App.Shared.HalfTubeWidth,
          App.Shared.MidCell + App.Shared.HalfIOTubeGap);

      Tube outlet = new Tube(Orientation.Vertical, "OutletFlowSource");
      outlet.Margin = new Thickness(
          App.Shared.MidCell - App.Shared.HalfTubeWidth,
          App.Shared.MidCell + App.Shared.HalfIOTubeGap,
          App.Shared.MidCell - App.Shared.HalfTubeWidth,
          0);

      Tube right = new Tube(Orientation.Horizontal, "InletFlowSource");
      right.Margin = new Thickness(App.Shared.MidCell + App.Shared.HalfTubeWidth - App.Shared.Overlap,
          App.Shared.CellHeight - App.Shared.ManTubeCenter - App.Shared.HalfTubeWidth,
          App.Shared.CellWidth - App.Shared.TTubeCenter + App.Shared.HalfTubeWidth - App.Shared.Overlap,
          (App.Shared.ManTubeCenter - App.Shared.HalfTubeWidth));

      // Upper right
      Tube top = new Tube(Orientation.Vertical, "InletFlowSource");
      // Runs along TTubeCenter between the two rows. Its equal top and bottom margins are each
      // trimmed by HalfTubeWidth and widened by Overlap, so it reaches from one elbow into the
      // other.
      top.Margin = new Thickness(App.Shared.TTubeCenter - App.Shared.HalfTubeWidth,
          App.Shared.CellHeight - App.Shared.ManTubeCenter + App.Shared.HalfTubeWidth - App.Shared.Overlap,
          App.Shared.CellWidth - App.Shared.TTubeCenter - App.Shared.HalfTubeWidth,
          App.Shared.CellHeight - App.Shared.ManTubeCenter + App.Shared.HalfTubeWidth - App.Shared.Overlap);

      // Left
      Tube left = new Tube(Orientation.Horizontal, "InletFlowSource");
      // Starts at the left edge, with a zero margin, on the ManTubeCenter row, and ends Overlap
      // inside the elbow at TTubeCenter.
      left.Margin = new Thickness(0,
          App.Shared.ManTubeCenter - App.Shared.HalfTubeWidth,
          App.Shared.CellWidth - App.Shared.TTubeCenter + App.Shared.HalfTubeWidth - App.Shared.Overlap,
          (App.Shared.CellHeight - App.Shared.ManTubeCenter - App.Shared.HalfTubeWidth));

      // The three elbows sit at MidCell on the mirrored row, at TTubeCenter on the mirrored row,
      // and at TTubeCenter on the ManTubeCenter row, the corners of the winding path.
      Elbow botLeft = new Elbow(ElbowRotationEnum.RightDown, "InletFlowSource");
      botLeft.Margin = new Thickness(
          App.Shared.MidCell - App.Shared.HalfTubeWidth,
          App.Shared.CellHeight - App.Shared.ManTubeCenter - App.Shared.HalfTubeWidth,
          App.Shared.MidCell - App.Shared.HalfTubeWidth, (App.Shared.ManTubeCenter - App.Shared.HalfTubeWidth));

      Elbow botRight = new Elbow(ElbowRotationEnum.DownLeft, "InletFlowSource");
      botRight.Margin = new Thickness(
          App.Shared.TTubeCenter - App.Shared.HalfTubeWidth,
          App.Shared.CellHeight - App.Shared.ManTubeCenter - App.Shared.HalfTubeWidth,
          App.Shared.CellWidth - App.Shared.TTubeCenter - App.Shared.HalfTubeWidth,
          (App.Shared.ManTubeCenter - App.Shared.HalfTubeWidth));

      Elbow topLeft = new Elbow(ElbowRotationEnum.LeftUp, "InletFlowSource");
      topLeft.Margin = new Thickness(
          App.Shared.TTubeCenter - App.Shared.HalfTubeWidth, App.Shared.ManTubeCenter - App.Shared.HalfTubeWidth,
          App.Shared.CellWidth - App.Shared.TTubeCenter - App.Shared.HalfTubeWidth,
          App.Shared.CellHeight - App.Shared.ManTubeCenter - App.Shared.HalfTubeWidth);

      // Tubes are added before elbows so that, with later Grid children drawn on top, the elbows
      // cover the overlapping tube ends.
      Children.Add(left);
      Children.Add(inlet);
      Children.Add(outlet);
      Children.Add(right);
      Children.Add(top);
      Children.Add(botLeft);
      Children.Add(botRight);
      Children.Add(topLeft);
    }
  }
}
