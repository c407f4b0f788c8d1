/*
 * Draws one schematic cell as a Grid of tubes and elbows whose positions come entirely from
 * margins computed from the shared cell dimensions in App.Shared. A vertical inlet and a vertical
 * outlet are centred on MidCell and held apart around the middle by HalfIOTubeGap. A manifold path
 * leaves the inlet's side on the MidCell row, runs to TTubeCenter, turns along TTubeCenter to the
 * ManTubeCenter row, and continues to the cell's right edge.
 */
using System.Windows;
using System.Windows.Controls;

namespace CalsaNex
{
  public class ThreeWayRight : Grid
  {
    public ThreeWayRight()
    {
      Tube inlet = new Tube(Orientation.Vertical, "InletFlowSource");
      // Thickness is left, top, right, bottom. Equal left and right margins of MidCell minus
      // HalfTubeWidth centre the tube on MidCell, and the bottom margin ends it MidCell plus
      // HalfIOTubeGap above the bottom edge.
      inlet.Margin = new Thickness(App.Shared.MidCell - App.Shared.HalfTubeWidth, 0, App.Shared.MidCell - App.Shared.HalfTubeWidth, 
        App.Shared.MidCell + App.Shared.HalfIOTubeGap);

      Tube outlet = new Tube(Orientation.Vertical, "OutletFlowSource");
      outlet.Margin = new Thickness(App.Shared.MidCell - App.Shared.HalfTubeWidth, App.Shared.MidCell + App.Shared.HalfIOTubeGap, 
        App.Shared.MidCell - App.Shared.HalfTubeWidth, 0);

      Tube top = new Tube(Orientation.Horizontal, "ManifoldFlowSource");
      // Spans from the inlet tube's right side to the elbow at TTubeCenter on the MidCell row;
      // both ends are lengthened by Overlap so they run into the neighbouring pieces.
      top.Margin = new Thickness(
        App.Shared.MidCell + App.Shared.HalfTubeWidth - App.Shared.Overlap,
        App.Shared.MidCell - App.Shared.HalfTubeWidth,
        App.Shared.CellWidth - App.Shared.TTubeCenter + App.Shared.HalfTubeWidth - App.Shared.Overlap,
        App.Shared.MidCell - App.Shared.HalfTubeWidth);

      Tube left = new Tube(Orientation.Vertical, "ManifoldFlowSource");
      left.Margin = new Thickness(
        App.Shared.TTubeCenter - App.Shared.HalfTubeWidth,
        App.Shared.MidCell + App.Shared.HalfTubeWidth - App.Shared.Overlap,
        App.Shared.CellWidth - App.Shared.TTubeCenter - App.Shared.HalfTubeWidth,
        App.Shared.CellHeight - App.Shared.ManTubeCenter + App.Shared.HalfTubeWidth - App.Shared.Overlap);

      Tube right = new Tube(Orientation.Horizontal, "ManifoldFlowSource");
      right.Margin = new Thickness(
        App.Shared.TTubeCenter + App.Shared.HalfTubeWidth - App.Shared.Overlap,
        App.Shared.ManTubeCenter - App.Shared.HalfTubeWidth,
        0,
        App.Shared.CellHeight - App.Shared.ManTubeCenter - App.Shared.HalfTubeWidth);

      Elbow topLeft = new Elbow(ElbowRotationEnum.DownLeft, "ManifoldFlowSource");
      // Each elbow sits on a corner of the manifold path: this one at TTubeCenter on the MidCell
      // row, the next at TTubeCenter on the ManTubeCenter row.
      topLeft.Margin = new Thickness(
        App.Shared.TTubeCenter - App.Shared.HalfTubeWidth,
        App.Shared.MidCell - App.Shared.HalfTubeWidth,
        App.Shared.CellWidth - App.Shared.TTubeCenter - App.Shared.HalfTubeWidth,
        App.Shared.MidCell - App.Shared.HalfTubeWidth);

      Elbow botRight = new Elbow(ElbowRotationEnum.UpRight, "ManifoldFlowSource");
      botRight.Margin = new Thickness(
        App.Shared.TTubeCenter - App.Shared.HalfTubeWidth,
        (App.Shared.ManTubeCenter - App.Shared.HalfTubeWidth),
        App.Shared.CellWidth - App.Shared.TTubeCenter - App.Shared.HalfTubeWidth,
        App.Shared.CellHeight - App.Shared.ManTubeCenter - App.Shared.HalfTubeWidth);

      // Later Grid children draw on top, so the right manifold tube lies underneath and the
      // elbows, added last, cover the overlapping tube ends.
      Children.Add(right);
      Children.Add(inlet);
      Children.Add(outlet);
      Children.Add(top);
      Children.Add(left);
      Children.Add(topLeft);
      Children.Add(botRight);
    }
  }
}
