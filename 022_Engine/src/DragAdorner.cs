/*
 * Draws a see-through copy of the element being dragged above the drag scope and moves it with
 * the pointer. The owner sets LeftOffset and TopOffset to the pointer position (in the scope's
 * coordinates); the copy keeps the pointer at the point where the element was grabbed.
 */
using System.Windows;
using System.Windows.Documents;
using System.Windows.Media;
using System.Windows.Shapes;

namespace Engine
{
    public class DragAdorner : Adorner
    {
        #region Fields
        private UIElement m_child;
        private Point m_grabOffset;
        private double m_leftOffset;
        private double m_topOffset;
        #endregion

        #region Constructor
        /// <summary>
        /// owner is the drag scope the adorner is drawn on; adornElement is the element dragged.
        /// With useVisualBrush the copy shows the element itself, else a plain rectangle of its
        /// size. grabOffset is the pointer position within the element when the drag started.
        /// </summary>
        public DragAdorner(UIElement owner, UIElement adornElement, bool useVisualBrush, double opacity, Point grabOffset)
            : base(owner)
        {
            m_grabOffset = grabOffset;
            Rectangle r = new Rectangle();
            r.Width = adornElement.RenderSize.Width;
            r.Height = adornElement.RenderSize.Height;
            if (useVisualBrush)
                r.Fill = new VisualBrush(adornElement) { Opacity = opacity };
            else
                r.Fill = new SolidColorBrush(Colors.Gray) { Opacity = opacity };
            r.IsHitTestVisible = false;
            m_child = r;
            IsHitTestVisible = false;
        }
        #endregion

        #region Properties
        public double LeftOffset
        {
            get { return m_leftOffset; }
            set { m_leftOffset = value; UpdatePosition(); }
        }

        public double TopOffset
        {
            get { return m_topOffset; }
            set { m_topOffset = value; UpdatePosition(); }
        }
        #endregion

        #region Adorner
        private void UpdatePosition()
        {
            AdornerLayer layer = Parent as AdornerLayer;
            if (layer != null)
                layer.Update(AdornedElement);
        }

        protected override Size MeasureOverride(Size constraint)
        {
            m_child.Measure(constraint);
            return m_child.DesiredSize;
        }

        protected override Size ArrangeOverride(Size finalSize)
        {
            m_child.Arrange(new Rect(m_child.DesiredSize));
            return finalSize;
        }

        protected override Visual GetVisualChild(int index)
        {
            return m_child;
        }

        protected override int VisualChildrenCount
        {
            get { return 1; }
        }

        public override GeneralTransform GetDesiredTransform(GeneralTransform transform)
        {
            GeneralTransformGroup result = new GeneralTransformGroup();
            result.Children.Add(base.GetDesiredTransform(transform));
            result.Children.Add(new TranslateTransform(m_leftOffset - m_grabOffset.X, m_topOffset - m_grabOffset.Y));
            return result;
        }
        #endregion
    }
}
