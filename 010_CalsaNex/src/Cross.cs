/*
 * Draws one cross fitting of the schematic, where a horizontal and a vertical run meet at the
 * centre of a square. It is a Tee with a fourth way: the left and right quarters are shaded like a
 * horizontal tube and the top and bottom quarters like a vertical one, with the colours and flow
 * source handled by Tee.
 */
using System.Collections.Generic;
using System.Windows;
using System.Windows.Media;

namespace CalsaNex
{
    public class Cross : Tee
    {
        public Cross(string flowSourcePropertyName)
            : base(TeeRotationEnum.HorizontalUp, flowSourcePropertyName)
        {
        }

        /// <summary>
        /// Draws the four triangles from the corners to the centre with no pen.
        /// </summary>
        protected override void OnRender(DrawingContext drawingContext)
        {
            LinearGradientBrush gradBrush = new LinearGradientBrush();
            gradBrush.GradientStops.Add(new GradientStop(OutsideColor, 0));
            gradBrush.GradientStops.Add(new GradientStop(InsideColor, 0.5));
            gradBrush.GradientStops.Add(new GradientStop(OutsideColor, 1));
            gradBrush.StartPoint = new Point(0, 0);
            gradBrush.EndPoint = new Point(0, 1);
            LinearGradientBrush gradBrush90 = gradBrush.Clone();
            gradBrush90.EndPoint = new Point(1, 0);

            double w = RenderSize.Width;
            double h = RenderSize.Height;
            Point centre = new Point(w / 2, h / 2);
            // Left and right quarters belong to the horizontal run, top and bottom to the
            // vertical one.
            DrawTriangle(drawingContext, gradBrush, new Point(0, 0), centre, new Point(0, h));
            DrawTriangle(drawingContext, gradBrush, new Point(w, 0), centre, new Point(w, h));
            DrawTriangle(drawingContext, gradBrush90, new Point(0, 0), centre, new Point(w, 0));
            DrawTriangle(drawingContext, gradBrush90, new Point(0, h), centre, new Point(w, h));
        }

        private static void DrawTriangle(DrawingContext drawingContext, Brush brush, Point a, Point b, Point c)
        {
            StreamGeometry streamGeom = new StreamGeometry();
            using (StreamGeometryContext ctx = streamGeom.Open())
            {
                ctx.BeginFigure(a, true, true);
                ctx.PolyLineTo(new List<Point> { b, c }, false, true);
            }
            drawingContext.DrawGeometry(brush, null, streamGeom);
        }
    }
}
