/*
 * Draws a pipe elbow as two gradient-filled triangles that together fill its rectangle, like a
 * mitred joint between a vertical tube shaded across x and a horizontal tube shaded across y. The
 * edges use OutsideColor and the centre line uses InsideColor. Setting FlowSourcePropertyName
 * binds both colours one-way to the InsideColor and OutsideColor of a named object on the
 * inherited DataContext, so the elbow recolours with its flow source. Rotation turns the whole
 * element through a LayoutTransform in quarter turns. Cell layouts such as DownLeft and
 * ThreeWayLeft build it with a rotation and a source name, then place it by margin as a square one
 * tube wide.
 */
using System;
using System.Collections.Generic;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Documents;
using System.Windows.Media;
using System.ComponentModel;
using System.Windows.Data;
using CalsaNexInterfaces;

namespace CalsaNex
{
    public class Elbow : FrameworkElement
    {
        /// <summary>
        /// This is raised with the property name after Rotation, InsideColor, OutsideColor or
        /// FlowSourcePropertyName changes, alongside WPF's own dependency property notifications.
        /// </summary>
        public event PropertyChangedEventHandler PropertyChanged;
        public void NotifyPropertyChanged(String propertyName)
        {
            if (PropertyChanged != null)
            {
                PropertyChanged(this, new PropertyChangedEventArgs(propertyName));
            }
        }

        /// <summary>
        /// Defaults to UpRight, which is drawn unrotated. AffectsRender makes WPF redraw the elbow
        /// when the value changes.
        /// </summary>
        public static readonly DependencyProperty RotationProperty =
            DependencyProperty.Register("Rotation", typeof(ElbowRotationEnum), typeof(Elbow), new FrameworkPropertyMetadata(ElbowRotationEnum.UpRight, FrameworkPropertyMetadataOptions.AffectsRender, RotationPropertyChanged));
        public ElbowRotationEnum Rotation
        {
            get { return (ElbowRotationEnum)GetValue(RotationProperty); }
            set { SetValue(RotationProperty, value); }
        }
        private static void RotationPropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {
            Elbow elbow = (Elbow)obj;
            // Angles are clockwise on screen: RightDown 90, DownLeft 180, LeftUp 270. Because this
            // is a LayoutTransform, it applies before layout, so the 90 and 270 cases swap the
            // measured width and height. The UpRight case assigns no transform.
            switch (elbow.Rotation)
            {
                case ElbowRotationEnum.DownLeft:
                    elbow.LayoutTransform = new RotateTransform(180);
                    break;
                case ElbowRotationEnum.LeftUp:
                    elbow.LayoutTransform = new RotateTransform(270);
                    break;
                case ElbowRotationEnum.RightDown:
                    elbow.LayoutTransform = new RotateTransform(90);
                    break;
                case ElbowRotationEnum.UpRight:
                    break;
                default:
                    break;
            }
            elbow.NotifyPropertyChanged("Rotation");
        }

        /// <summary>
        /// Default white. It is used at the 0.5 gradient stop, the centre line of each half of the
        /// elbow.
        /// </summary>
        public static readonly DependencyProperty InsideColorProperty =
            DependencyProperty.Register("InsideColor", typeof(System.Windows.Media.Color), typeof(Elbow), new FrameworkPropertyMetadata(System.Windows.Media.Colors.White, FrameworkPropertyMetadataOptions.AffectsRender, InsideColorPropertyChanged));
        public System.Windows.Media.Color InsideColor
        {
            get { return (System.Windows.Media.Color)GetValue(InsideColorProperty); }
            set { SetValue(InsideColorProperty, value); }
        }
        private static void InsideColorPropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {
            Elbow elbow = (Elbow)obj;
            elbow.NotifyPropertyChanged("InsideColor");
        }

        /// <summary>
        /// Default black. It is used at the 0 and 1 gradient stops, the outer edges.
        /// </summary>
        public static readonly DependencyProperty OutsideColorProperty =
            DependencyProperty.Register("OutsideColor", typeof(System.Windows.Media.Color), typeof(Elbow), new FrameworkPropertyMetadata(System.Windows.Media.Colors.Black, FrameworkPropertyMetadataOptions.AffectsRender, OutsideColorPropertyChanged));
        public System.Windows.Media.Color OutsideColor
        {
            get { return (System.Windows.Media.Color)GetValue(OutsideColorProperty); }
            set { SetValue(OutsideColorProperty, value); }
        }
        private static void OutsideColorPropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {
            Elbow elbow = (Elbow)obj;
            elbow.NotifyPropertyChanged("OutsideColor");
        }

        /// <summary>
        /// This holds the property path on the DataContext that supplies both colours, for example
        /// "InletFlowSource".
        /// </summary>
        private string m_flowSourcePropertyName;
        public string FlowSourcePropertyName
        {
            get { return m_flowSourcePropertyName; }
            set
            {
                m_flowSourcePropertyName = value;
                NotifyPropertyChanged("FlowSourcePropertyName");

                //Clear out the old binding(s)
                BindingOperations.ClearBinding(this, InsideColorProperty);
                BindingOperations.ClearBinding(this, OutsideColorProperty);

                //set the new binding(s)
                if (!string.IsNullOrEmpty(value))
                {
                    // The binding path is the name plus ".InsideColor", for example
                    // "InletFlowSource.InsideColor", resolved against the elbow's DataContext.
                    // OneWay means the elbow never writes the colour back. A null source value
                    // shows as white here and black for the outside colour.
                    Binding myBinding = new Binding(value + ".InsideColor");
                    myBinding.Mode = BindingMode.OneWay;
                    myBinding.TargetNullValue = System.Windows.Media.Colors.White;
                    BindingOperations.SetBinding(this, Elbow.InsideColorProperty, myBinding);

                    Binding myBinding2 = new Binding(value + ".OutsideColor");
                    myBinding2.Mode = BindingMode.OneWay;
                    myBinding2.TargetNullValue = System.Windows.Media.Colors.Black;
                    BindingOperations.SetBinding(this, Elbow.OutsideColorProperty, myBinding2);
                }
            }
        }

        public Elbow()
        {

        }

        /// <summary>
        /// Rotation is set first. Passing UpRight, which is already the default, does not run
        /// RotationPropertyChanged, because the value does not change.
        /// </summary>
        public Elbow(ElbowRotationEnum rotation, string flowSourcePropertyName)
        {
            this.Rotation = rotation;
            this.FlowSourcePropertyName = flowSourcePropertyName;
        }

        protected override void OnRender(DrawingContext drawingContext)
        {
            //base class should have no render
            base.OnRender(drawingContext);

            // The stops run outside, inside, outside at 0, 0.5 and 1. The direction (0,0) to (1,0)
            // is relative to the bounding box, so the colour varies only across x.
            LinearGradientBrush brush = new LinearGradientBrush();
            GradientStop gs1 = new GradientStop(this.OutsideColor, 0);
            GradientStop gs2 = new GradientStop(this.InsideColor, 0.5);
            GradientStop gs3 = new GradientStop(this.OutsideColor, 1);
            brush.GradientStops.Add(gs1);
            brush.GradientStops.Add(gs2);
            brush.GradientStops.Add(gs3);
            brush.StartPoint = new Point(0,0);
            brush.EndPoint = new Point(1,0);

            StreamGeometry geometry = new StreamGeometry();
            using (StreamGeometryContext ctx = geometry.Open())
            {
                // This is the upper-left triangle, with corners top-left, bottom-left and
                // top-right. It is filled and closed, and drawn with no pen, so it has no outline.
                ctx.BeginFigure(new Point(0, 0), true, true);
                ctx.PolyLineTo(new System.Collections.Generic.List<Point>()
                {
                    new Point(0, this.RenderSize.Height),
                    new Point(this.RenderSize.Width, 0)
                }, false, true);
            }
            drawingContext.DrawGeometry(brush, null, geometry);

            // Clone copies the gradient stops; only the direction changes, to (0,0) to (0,1), so
            // the colour varies only down y.
            LinearGradientBrush brush2 = brush.Clone();
            brush2.StartPoint = new Point(0,0);
            brush2.EndPoint = new Point(0,1);

            geometry = new StreamGeometry();
            using (StreamGeometryContext ctx = geometry.Open())
            {
                // This is the lower-right triangle, with corners bottom-left, top-right and
                // bottom-right. It shares the diagonal with the first triangle, so the two
                // together cover the whole RenderSize, for example a 10 by 10 square split from
                // (0,10) to (10,0).
                ctx.BeginFigure(new Point(0, this.RenderSize.Height), true, true);
                ctx.PolyLineTo(new System.Collections.Generic.List<Point>()
                {
                    new Point(this.RenderSize.Width, 0),
                    new Point(this.RenderSize.Width, this.RenderSize.Height)
                }, false, true);
            }
            drawingContext.DrawGeometry(brush2, null, geometry);            
        }
    }
}
