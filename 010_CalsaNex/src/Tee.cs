/*
 * Draws one tee fitting of the schematic: a square filled with a tube-like gradient, where a main
 * run crosses the element and a branch meets it at the centre. Rotation turns the whole element in
 * quarter turns through its LayoutTransform. The two colours are either set directly or follow a
 * flow source named by FlowSourcePropertyName, through bindings on the DataContext. Every property
 * change also raises the element's own PropertyChanged event.
 */
using System.Collections.Generic;
using System.ComponentModel;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Data;
using System.Windows.Media;

namespace CalsaNex
{
    public class Tee : FrameworkElement
    {
        public event PropertyChangedEventHandler PropertyChanged;
        public void NotifyPropertyChanged(string propertyName)
        {
            if (PropertyChanged != null)
            {
                PropertyChanged(this, new PropertyChangedEventArgs(propertyName));
            }
        }


        #region DependencyProperty Stuff for Properties

        public TeeRotationEnum Rotation
        {
            get { return (TeeRotationEnum)GetValue(RotationProperty); }
            set { SetValue(RotationProperty, value); }
        }

        /// <summary>
        /// Defaults to HorizontalUp, and the callback runs only when the value changes. An element
        /// left at or set to HorizontalUp therefore never gets a LayoutTransform, which draws the
        /// same as the 0 degree case.
        /// </summary>
        public static readonly DependencyProperty RotationProperty = DependencyProperty.Register("Rotation", typeof(TeeRotationEnum), typeof(Tee),
            new FrameworkPropertyMetadata(TeeRotationEnum.HorizontalUp, FrameworkPropertyMetadataOptions.AffectsRender, new PropertyChangedCallback(RotationPropertyChanged)));

        private static void RotationPropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {
            Tee o = (Tee)obj;

            // LayoutTransform makes the parent Grid lay out the rotated size. For example,
            // VerticalRight turns the drawing 90 degrees clockwise, so the branch drawn at the top
            // in HorizontalUp points right. A value outside the four cases leaves the transform as
            // it was.
            switch (o.Rotation)
            {
                case TeeRotationEnum.HorizontalDown:
                    o.LayoutTransform = new RotateTransform(180.0);
                    break;
                case TeeRotationEnum.HorizontalUp:
                    o.LayoutTransform = new RotateTransform(0.0);
                    break;
                case TeeRotationEnum.VerticalLeft:
                    o.LayoutTransform = new RotateTransform(270.0);
                    break;
                case TeeRotationEnum.VerticalRight:
                    o.LayoutTransform = new RotateTransform(90.0);
                    break;
            }
            o.NotifyPropertyChanged("Rotation");
        }

        public Color InsideColor
        {
            get { return (Color)GetValue(InsideColorProperty); }
            set { SetValue(InsideColorProperty, value); }
        }

        /// <summary>
        /// White and Black are the defaults, and the FlowSourcePropertyName bindings also show them
        /// when the bound value is null.
        /// </summary>
        public static readonly DependencyProperty InsideColorProperty = DependencyProperty.Register("InsideColor", typeof(Color), typeof(Tee),
            new FrameworkPropertyMetadata(Colors.White, FrameworkPropertyMetadataOptions.AffectsRender, new PropertyChangedCallback(InsideColorPropertyChanged)));

        private static void InsideColorPropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {
            Tee o = (Tee)obj;
            o.NotifyPropertyChanged("InsideColor");
        }

        public Color OutsideColor
        {
            get { return (Color)GetValue(OutsideColorProperty); }
            set { SetValue(OutsideColorProperty, value); }
        }

        public static readonly DependencyProperty OutsideColorProperty = DependencyProperty.Register("OutsideColor", typeof(Color), typeof(Tee),
            new FrameworkPropertyMetadata(Colors.Black, FrameworkPropertyMetadataOptions.AffectsRender, new PropertyChangedCallback(OutsideColorPropertyChanged)));

        private static void OutsideColorPropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {
            Tee o = (Tee)obj;
            o.NotifyPropertyChanged("OutsideColor");
        }

        string m_flowSourcePropertyName;
        /// <summary>
        /// Plain CLR property. Each set first drops both colour bindings, so renaming the source
        /// never leaves a stale one. A null or empty name leaves both colours unbound, so a colour
        /// that had been bound falls back to its default.
        /// </summary>
        public string FlowSourcePropertyName
        {
            get
            {
                return m_flowSourcePropertyName;
            }
            set
            {
                m_flowSourcePropertyName = value;

                NotifyPropertyChanged("FlowSourcePropertyName");

                BindingOperations.ClearBinding(this, Tee.InsideColorProperty);
                BindingOperations.ClearBinding(this, Tee.OutsideColorProperty);

                if (!string.IsNullOrEmpty(value))
                {
                    // The path is resolved against the element's DataContext. For example, the
                    // name "InletFlowSource" binds to InletFlowSource.InsideColor on it. OneWay
                    // only reads the source, and TargetNullValue shows White when that value is
                    // null.
                    Binding insideColorBinding = new Binding(value + ".InsideColor");
                    insideColorBinding.Mode = BindingMode.OneWay;
                    insideColorBinding.TargetNullValue = Colors.White;
                    BindingOperations.SetBinding(this, Tee.InsideColorProperty, insideColorBinding);

                    Binding outsideColorBinding = new Binding(value + ".OutsideColor");
                    outsideColorBinding.Mode = BindingMode.OneWay;
                    outsideColorBinding.TargetNullValue = Colors.Black;
                    BindingOperations.SetBinding(this, Tee.OutsideColorProperty, outsideColorBinding);
                }
            }
        }


        #endregion

        #region Constructors

        public Tee()
            : base()
        {
        }

        public Tee(TeeRotationEnum rotation, string flowSourcePropertyName)
            : this()
        {
            Rotation = rotation;
            FlowSourcePropertyName = flowSourcePropertyName;
        }

        #endregion

        /// <summary>
        /// Draws at RenderSize with no pen, as two shapes that together cover the whole square.
        /// </summary>
        protected override void OnRender(DrawingContext drawingContext)
        {
            base.OnRender(drawingContext);
            // Stops run top to bottom as Outside, Inside, Outside, so the main run is shaded like
            // a horizontal tube that is lighter along its middle.
            LinearGradientBrush gradBrush = new LinearGradientBrush();

            GradientStop gradStop1 = new GradientStop(OutsideColor, 0);
            GradientStop gradStop2 = new GradientStop(InsideColor, 0.5);
            GradientStop gradStop3 = new GradientStop(OutsideColor, 1);
            gradBrush.GradientStops.Add(gradStop1);
            gradBrush.GradientStops.Add(gradStop2);
            gradBrush.GradientStops.Add(gradStop3);

            gradBrush.StartPoint = new Point(0, 0);
            gradBrush.EndPoint = new Point(0, 1);

            StreamGeometry streamGeom = new StreamGeometry();
            using (StreamGeometryContext ctx = streamGeom.Open())
            {
                // Main shape is the square with a triangular notch cut from the top edge down to
                // the centre. For a 10 by 10 element the points are (0,0), (5,5), (10,0), (10,10),
                // (0,10).
                ctx.BeginFigure(new Point(0, 0), true, true);
                List<Point> p = new List<Point> { new Point(RenderSize.Width / 2, RenderSize.Height / 2), new Point(RenderSize.Width, 0), 
                    new Point(RenderSize.Width, RenderSize.Height), new Point(0, RenderSize.Height) };
                ctx.PolyLineTo(p, false, true);
            }
            drawingContext.DrawGeometry(gradBrush, null, streamGeom);


            // Same stops turned to run left to right, so the branch is shaded across its width
            // like a vertical tube.
            LinearGradientBrush gradBrush90 = gradBrush.Clone();
            gradBrush90.StartPoint = new Point(0, 0);
            gradBrush90.EndPoint = new Point(1, 0);
            streamGeom = new StreamGeometry();
            using (StreamGeometryContext ctx = streamGeom.Open())
            {
                // Branch shape fills the notch exactly: (0,0), (10,0), (5,5) in the 10 by 10
                // example, with its gradient spread over its own 10 by 5 bounding box.
                ctx.BeginFigure(new Point(0, 0), true, true);
                List<Point> p = new List<Point> { new Point(RenderSize.Width, 0),
                    new Point(RenderSize.Width / 2, RenderSize.Height/2) };
                ctx.PolyLineTo(p, false, true);
            }
            drawingContext.DrawGeometry(gradBrush90, null, streamGeom);
        }
    }
}
