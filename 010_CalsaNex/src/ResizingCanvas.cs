/*
 * A Canvas that reports a desired size covering all its children plus padding, never smaller than
 * its ancestor's current size. It therefore fills the available space and grows past it when
 * children extend further. It remeasures whenever its own size or that ancestor's size changes.
 */
using System;
using System.Windows;
using System.Windows.Controls;

// http://stackoverflow.com/questions/13366093/expand-control-container-to-fit-its-children-in-wpf
// http://stackoverflow.com/questions/9401300/wpf-expand-panel-to-window-size-and-pass-it-when-its-too-large
// http://stackoverflow.com/questions/2568425/wpf-invalidatearrange-invalidatemeasure-and-invalidatevisual-whats-the-difference

namespace CalsaNex
{
  public class ResizingCanvas : Canvas
  {
    private FrameworkElement MyParentFrameworkElement;

    protected override Size MeasureOverride(Size sizeAvailable)
    {
      double height = 0;
      double width = 0;
      foreach (UIElement child in Children)
      {
        // Children are measured without limits so DesiredSize is their natural size. A child
        // without Canvas.Left or Canvas.Top set yields NaN here, which compares false, so that
        // child does not widen the extent.
        child.Measure(new Size(Double.PositiveInfinity, Double.PositiveInfinity));

        double childWidth = (double)(child.GetValue(Canvas.LeftProperty)) + child.DesiredSize.Width;
        if (childWidth > width)
          width = childWidth;

        double childHeight = (double)(child.GetValue(Canvas.TopProperty)) + child.DesiredSize.Height;
        if (childHeight > height)
          height = childHeight;
      }
      // Example: children reaching 380 across gain 20 of padding to give 400, and an ancestor 600
      // wide then raises the width to 600.
      width += 20;
      height += 20;

      if (MyParentFrameworkElement != null)
      {
        if (MyParentFrameworkElement.ActualHeight > height)
          height = MyParentFrameworkElement.ActualHeight;
        if (MyParentFrameworkElement.ActualWidth > width)
          width = MyParentFrameworkElement.ActualWidth;
      }
      return new Size(width, height);
    }

    public ResizingCanvas()
    {
      this.Loaded += ResizingCanvas_Loaded;
      this.SizeChanged += ResizingCanvas_SizeChanged;
    }

    /// <summary>
    /// The ancestor is only reachable once the element is in the visual tree, so the lookup and
    /// subscription happen on Loaded, followed by a remeasure that now includes the ancestor's
    /// size.
    /// </summary>
    void ResizingCanvas_Loaded(object sender, RoutedEventArgs e)
    {
      MyParentFrameworkElement = UtilityFunctions.FindAncestor<FrameworkElement>(this);
      if (MyParentFrameworkElement != null)
        MyParentFrameworkElement.SizeChanged += ResizingCanvas_SizeChanged;

      this.InvalidateMeasure();
    }

    void ResizingCanvas_SizeChanged(object sender, SizeChangedEventArgs e)
    {
      this.InvalidateMeasure();
    }
  }
}
