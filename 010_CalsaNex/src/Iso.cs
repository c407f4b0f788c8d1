/*
 * Draws an isolated cell: an inlet tube runs down from the top edge to the middle gap and an
 * outlet tube runs on from the gap to the bottom edge, with no manifold, since an Iso layout is
 * not connected to the manifold.
 */
using System.Windows;
using System.Windows.Controls;

namespace CalsaNex
{
  public class Iso : Grid
  {
    public Iso()
    {
      Tube inlet = new Tube(Orientation.Vertical, "InletFlowSource");
      inlet.Margin = new Thickness(App.Shared.MidCell - App.Shared.HalfTubeWidth, 0,
          App.Shared.MidCell - App.Shared.HalfTubeWidth, App.Shared.MidCell + App.Shared.HalfIOTubeGap);

      Tube outlet = new Tube(Orientation.Vertical, "OutletFlowSource");
      outlet.Margin = new Thickness(App.Shared.MidCell - App.Shared.HalfTubeWidth, App.Shared.MidCell + App.Shared.HalfIOTubeGap,
          App.Shared.MidCell - App.Shared.HalfTubeWidth, 0);

      Children.Add(inlet);
      Children.Add(outlet);
    }
  }
}
