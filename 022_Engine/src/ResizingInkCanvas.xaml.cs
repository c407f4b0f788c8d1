/*
 * InkCanvas that measures itself to enclose all its children plus a 20-pixel margin, and never
 * smaller than its nearest FrameworkElement ancestor's current size, so the scrollbars around it
 * follow the content. Moving or resizing a selection, changes to its own size and, once loaded,
 * changes to the ancestor's size all invalidate measure to recompute this size.
 */
using System;
using System.Windows.Controls;
using System.Windows;
using System.Windows.Media.Animation;

namespace Engine
{
    /*
     * Resizing InkCanvas
     * This takes care of scrollbars that don't resize when elements are added to the InkCanvas that stretch beyond the client
     * area when initialized.
    */
    public class ResizingInkCanvas : InkCanvas
    {
        #region methods
        private FrameworkElement MyParentFrameworkElement;

        protected override Size MeasureOverride(Size sizeAvailable)
        {
            double w = 0, h = 0;

            // Find the size needed to hold all children of the InkCanvas.
            foreach (UIElement c in Children)
            {
                // Infinite space lets each child report its full natural size. Example: a child at
                // Left 100 with desired width 250 needs w of at least 350, which becomes 370 with
                // the margin. A child with no Left or Top reads NaN, which fails the comparison
                // and adds nothing.
                c.Measure(new Size(Double.PositiveInfinity, Double.PositiveInfinity));
                double FarRight = (double)c.GetValue(InkCanvas.LeftProperty) + c.DesiredSize.Width;
                if (FarRight > w)
                    w = FarRight;
                double FarBottom = (double)c.GetValue(InkCanvas.TopProperty) + c.DesiredSize.Height;
                if (FarBottom > h)
                    h = FarBottom;
            }
            // Include a modicum of space around the element (20 pixels).
            w += 20;
            h += 20;

            // The ancestor's actual size acts as a floor so the canvas fills the visible area. For
            // example, content needing 370x200 inside a 600x400 ancestor measures 600x400.
            if (MyParentFrameworkElement != null)
            {
                if (MyParentFrameworkElement.ActualHeight > h) 
                    h = MyParentFrameworkElement.ActualHeight;
                if (MyParentFrameworkElement.ActualWidth > w)
                    w = MyParentFrameworkElement.ActualWidth;
            }

            return new Size(w, h);
        }

        public ResizingInkCanvas()
        {

            SelectionMoved += new EventHandler(ResizingInkCanvas_SelectionMoved);
            SelectionResized += new EventHandler(ResizingInkCanvas_SelectionResized);

            base.Loaded += new RoutedEventHandler(ResizingInkCanvas_Loaded);
            base.SizeChanged += new SizeChangedEventHandler(ResizingInkCanvas_SizeChanged);

        }

        void ResizingInkCanvas_SelectionMoved(object sender, EventArgs e)
        {
            InvalidateMeasure();
        }

        void ResizingInkCanvas_SelectionResized(object sender, EventArgs e)
        {
            InvalidateMeasure();
        }

        void ResizingInkCanvas_Loaded(object sender, RoutedEventArgs e)
        {
            // Resolved on Loaded, once the canvas is in the tree; the ancestor's SizeChanged
            // reuses this canvas's own size handler.
            MyParentFrameworkElement = UtilityFunctions.FindAncestor<FrameworkElement>(this);

            if (MyParentFrameworkElement != null)
            {
                MyParentFrameworkElement.SizeChanged += ResizingInkCanvas_SizeChanged;
            }

            this.InvalidateMeasure();
        }

        void ResizingInkCanvas_SizeChanged(object sender, SizeChangedEventArgs e)
        {
            this.InvalidateMeasure();
        }
        #endregion
    }
}
