/*
 * Draws Iso with the manifold passing through the cell under it: a full-width tube on the
 * ManTubeCenter row, coloured from ManifoldFlowSource and joined to nothing, since the component's
 * inlet and outlet stay on the centre column.
 */
using System.Windows;
using System.Windows.Controls;

namespace CalsaNex
{
  public class IsoThru : Iso
  {
    public IsoThru()
    {
      Tube manifold = new Tube(Orientation.Horizontal, "ManifoldFlowSource");
      manifold.Margin = new Thickness(0, App.Shared.ManTubeCenter - App.Shared.HalfTubeWidth,
          0, App.Shared.CellHeight - App.Shared.ManTubeCenter - App.Shared.HalfTubeWidth);

      Children.Insert(0, manifold);
    }
  }
}
