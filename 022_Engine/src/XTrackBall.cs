/*
 * Turns and zooms a 3D view with the mouse. Dragging with the left button over EventSource
 * rotates about the view's centre (the pointer rolls a virtual ball); dragging with the right
 * button zooms. Transform, which the viewer puts on its camera, is the zoom (_scale) followed by
 * the rotation (_rotateTransform3D); the viewer may also set both directly.
 */
using System;
using System.Windows;
using System.Windows.Input;
using System.Windows.Media.Media3D;

namespace Engine
{
    public class XTrackball
    {
        #region Fields
        private FrameworkElement m_eventSource;
        private Point m_previousPosition2D;
        private Vector3D m_previousPosition3D = new Vector3D(0, 0, 1);
        private ProjectionCamera m_camera;

        public Transform3DGroup _transform;
        public ScaleTransform3D _scale = new ScaleTransform3D();
        public AxisAngleRotation3D _rotation = new AxisAngleRotation3D();
        public RotateTransform3D _rotateTransform3D;
        #endregion

        #region Constructor
        public XTrackball(ProjectionCamera camera)
        {
            m_camera = camera;
            _rotateTransform3D = new RotateTransform3D(_rotation);
            _transform = new Transform3DGroup();
            _transform.Children.Add(_scale);
            _transform.Children.Add(_rotateTransform3D);
        }
        #endregion

        #region Properties
        /// <summary>
        /// The transform to put on the camera.
        /// </summary>
        public Transform3D Transform
        {
            get { return _transform; }
        }

        /// <summary>
        /// The element whose mouse events move the view; null detaches the trackball.
        /// </summary>
        public FrameworkElement EventSource
        {
            get { return m_eventSource; }
            set
            {
                if (m_eventSource != null)
                {
                    m_eventSource.MouseDown -= OnMouseDown;
                    m_eventSource.MouseUp -= OnMouseUp;
                    m_eventSource.MouseMove -= OnMouseMove;
                }
                m_eventSource = value;
                if (m_eventSource != null)
                {
                    m_eventSource.MouseDown += OnMouseDown;
                    m_eventSource.MouseUp += OnMouseUp;
                    m_eventSource.MouseMove += OnMouseMove;
                }
            }
        }
        #endregion

        #region Mouse
        private void OnMouseDown(object sender, MouseEventArgs e)
        {
            Mouse.Capture(m_eventSource, CaptureMode.Element);
            m_previousPosition2D = e.GetPosition(m_eventSource);
            m_previousPosition3D = ProjectToTrackball(m_eventSource.ActualWidth, m_eventSource.ActualHeight, m_previousPosition2D);
        }

        private void OnMouseUp(object sender, MouseEventArgs e)
        {
            Mouse.Capture(m_eventSource, CaptureMode.None);
        }

        private void OnMouseMove(object sender, MouseEventArgs e)
        {
            Point currentPosition = e.GetPosition(m_eventSource);
            if (e.LeftButton == MouseButtonState.Pressed)
                Track(currentPosition);
            else if (e.RightButton == MouseButtonState.Pressed)
                Zoom(currentPosition);
            m_previousPosition2D = currentPosition;
        }
        #endregion

        #region Rotation and Zoom
        private void Track(Point currentPosition)
        {
            Vector3D currentPosition3D = ProjectToTrackball(m_eventSource.ActualWidth, m_eventSource.ActualHeight, currentPosition);
            Vector3D axis = Vector3D.CrossProduct(m_previousPosition3D, currentPosition3D);
            double angle = Vector3D.AngleBetween(m_previousPosition3D, currentPosition3D);
            if (axis.Length > 0 && angle > 0)
            {
                // The rotation turns the camera, so the view turns the other way.
                Quaternion delta = new Quaternion(axis, -angle);
                Quaternion q = new Quaternion(_rotation.Axis, _rotation.Angle);
                q *= delta;
                _rotation.Axis = q.Axis;
                _rotation.Angle = q.Angle;
            }
            m_previousPosition3D = currentPosition3D;
        }

        /// <summary>
        /// Maps a point of the element onto a ball of radius 1 that fills it.
        /// </summary>
        private static Vector3D ProjectToTrackball(double width, double height, Point point)
        {
            double x = point.X / (width / 2) - 1;
            double y = 1 - point.Y / (height / 2);
            double z2 = 1 - x * x - y * y;
            double z = z2 > 0 ? Math.Sqrt(z2) : 0;
            return new Vector3D(x, y, z);
        }

        private void Zoom(Point currentPosition)
        {
            double yDelta = currentPosition.Y - m_previousPosition2D.Y;
            double scale = Math.Exp(yDelta / 100);
            _scale.ScaleX *= scale;
            _scale.ScaleY *= scale;
            _scale.ScaleZ *= scale;
        }
        #endregion
    }
}
