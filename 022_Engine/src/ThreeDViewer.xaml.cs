/*
 * Hosts a WPF 3D viewer that loads a XAML Viewport3D from a file or a package resource and shows
 * its models in the control's own view3D viewport. Both loaders read the text and assign it to
 * ModelXAMLString, whose setter does the work: it clears the scene, builds a fresh
 * OrthographicCamera and XTrackball, moves the loaded ModelVisual3D children across, and carries
 * the loaded camera's position and width over. The camera, trackball and view3D are shared state
 * that the setter rebuilds together, and the preset-view buttons only overwrite the trackball's
 * rotation afterwards.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Media;
using System.Windows.Media.Imaging;
using System.Windows.Resources;
using System.Windows.Media.Animation;
using System.Windows.Media.Media3D;
using System.IO;
using System.Xml;
using System.ComponentModel;

namespace Engine
{
  public partial class ThreeDViewer : UserControl, INotifyPropertyChanged
  {
    #region Notifiers\Properties
    public event PropertyChangedEventHandler PropertyChanged;

    public void NotifyPropertyChanged(String propertyName)
    {
      if (PropertyChanged != null)
        PropertyChanged(this, new PropertyChangedEventArgs(propertyName));
    }

    private OrthographicCamera _orthCamera;
    public OrthographicCamera OrthCamera
    {
      get { return _orthCamera; }
      // Setting the camera also makes it view3D's camera, so assigning null here detaches the
      // viewport's camera as well.
      set
      {
        _orthCamera = value;
        view3D.Camera = value;
        NotifyPropertyChanged("OrthCamera");
      }
    }

		
		private ModelVisual3D _model = new ModelVisual3D();

		public ModelVisual3D Model
		{
			get { return _model; }
			set
			{
				_model = value;
				NotifyPropertyChanged("Model");
			}
		}

    /// <summary>
    /// Recreated by each ModelXAMLString load, so handlers must not keep a reference across loads.
    /// </summary>
    private XTrackball _trackball;
    public XTrackball Trackball
    {
      get { return _trackball; }
      set { _trackball = value;  }
    }


		private string _modelXAMLString;

		public string ModelXAMLString
		{
			get { return _modelXAMLString; }
			set
			{
				// Errors in any step below land in the catch, but _modelXAMLString has already
				// been replaced and view3D already cleared by then, so a failed load leaves an
				// empty viewport.
				try
				{
					_modelXAMLString = value;
					view3D.Children.Clear();
					GC.Collect();
					GC.WaitForPendingFinalizers();

					if (OrthCamera != null)
						OrthCamera = null;

					// The old trackball's EventSource is cleared before it is dropped, and only
					// then is a new one bound to captureBorder, so only one trackball is attached
					// at a time.
					if (Trackball != null)
					{
						Trackball.EventSource = null;
						Trackball = null;
					}

					GC.Collect();
					GC.WaitForPendingFinalizers();

          // The new trackball is built around the new camera; camera position, transform and event
          // source are wired further down in a fixed order.
          OrthCamera = new OrthographicCamera();
          Trackball = new XTrackball(OrthCamera);

					XmlTextReader xmlReader = new XmlTextReader(new StringReader(value));
					// With no resolver, external resources that the markup refers to are not
					// fetched while it is read.
					xmlReader.XmlResolver = null;
					// The root element must be a Viewport3D, or the cast throws and the catch
					// shows the bad-XAML message.
					Viewport3D myViewport3D = (Viewport3D)System.Windows.Markup.XamlReader.Load(xmlReader);
					// Walks backwards because children are removed inside the loop, which would
					// skip items going forward. Each visual is detached before being added because
					// a visual can have only one parent. The type test matches ModelVisual3D
					// exactly, not subclasses, and when several match, Model ends up as the one
					// with the lowest index.
					for (int i = myViewport3D.Children.Count - 1; i >= 0; i--)
					{
						if (myViewport3D.Children[i].GetType().Equals(typeof(ModelVisual3D)))
						{
							ModelVisual3D myModelVisual3D = (ModelVisual3D)myViewport3D.Children[i];

							//remove the ModelVisual3D from the viewport being read
							myViewport3D.Children.Remove(myModelVisual3D);

							// and add it to the new viewport...
							view3D.Children.Add(myModelVisual3D);

							Model = myModelVisual3D;
						}
					}
          
          OrthCamera.NearPlaneDistance = -100000000;
          OrthCamera.FarPlaneDistance = 10000000;

          // These casts assume the loaded viewport's camera is an OrthographicCamera; any other
          // camera throws into the catch.
          Vector3D lookDirection = ((OrthographicCamera)myViewport3D.Camera).LookDirection;
          Vector3D position = new Vector3D(((OrthographicCamera)myViewport3D.Camera).Position.X, ((OrthographicCamera)myViewport3D.Camera).Position.Y, ((OrthographicCamera)myViewport3D.Camera).Position.Z);
          Vector3D up = new Vector3D(((OrthographicCamera)myViewport3D.Camera).UpDirection.X, ((OrthographicCamera)myViewport3D.Camera).UpDirection.Y, ((OrthographicCamera)myViewport3D.Camera).UpDirection.Z);

          // The loaded camera's Width moves into a uniform trackball scale while the new camera
          // keeps Width 1; for example, Width 50 gives scale (50, 50, 50).
          Trackball._scale.ScaleX = ((OrthographicCamera)myViewport3D.Camera).Width;
          Trackball._scale.ScaleY = ((OrthographicCamera)myViewport3D.Camera).Width;
          Trackball._scale.ScaleZ = ((OrthographicCamera)myViewport3D.Camera).Width;
          OrthCamera.Width = 1;

          #region "    Calcs for Axis, Pos, etc"
          // The same 45° about Y combined with −45° about X as btnIso_Click, written into the
          // trackball rotation as a single axis and angle.
          Vector3D YAxis = new Vector3D(0, 1, 0);
          Quaternion YRot = new Quaternion(YAxis, 45);
          Vector3D XAxis = new Vector3D(1, 0, 0);
          Quaternion XRot = new Quaternion(XAxis, -45);
          Quaternion actualRot = YRot * XRot;

          ((AxisAngleRotation3D)Trackball._rotateTransform3D.Rotation).Axis = actualRot.Axis;
          ((AxisAngleRotation3D)Trackball._rotateTransform3D.Rotation).Angle = actualRot.Angle;

          // The position becomes a pure quaternion (w = 0). Negating the axis at the same angle
          // gives the inverse of actualRot, and the product r·p·conj(r) rotates the loaded
          // camera's position by that inverse.
          Quaternion quaternionRepresentationOfCameraPosition = new Quaternion(position.X, position.Y, position.Z, 0);
          Quaternion orthCamRotation = new Quaternion(-actualRot.Axis, actualRot.Angle);
          Quaternion q = orthCamRotation;
          q.Conjugate();
          Quaternion rotatedPositionOfOrthCam = (orthCamRotation * quaternionRepresentationOfCameraPosition) * q;
          OrthCamera.Position = new Point3D(rotatedPositionOfOrthCam.X, rotatedPositionOfOrthCam.Y, rotatedPositionOfOrthCam.Z);
          #endregion
          // The camera takes the trackball's transform only after rotation, scale and position are
          // set, and input is hooked up last.
          OrthCamera.Transform = _trackball.Transform;
          Trackball.EventSource = captureBorder;
          
					NotifyPropertyChanged("ModelXAMLString");
				}
				catch (Exception e)
				{
					// Shows the resource message followed by the exception text.
					Microsoft.VisualBasic.Interaction.MsgBox(Properties.Resources.ThreeDViewerBadXAML + Environment.NewLine + Environment.NewLine + e.Message, Microsoft.VisualBasic.MsgBoxStyle.OkOnly, Properties.Resources.AppName);
				}
			}
		}

		public void ResetTransformsToDefault()
		{
		}

		public ThreeDViewer()
		{
			// The shared dictionary is merged before InitializeComponent so its resources exist
			// when the control's markup is loaded.
			Resources.MergedDictionaries.Add(SharedResourceDictionaryManager._me.SharedDictionary);
			InitializeComponent();
		}

		private void btnOpen_Click(object sender, RoutedEventArgs e)
		{
			Microsoft.Win32.OpenFileDialog openDialog = new Microsoft.Win32.OpenFileDialog();
			openDialog.Filter = "XAML files (*.xaml)|*.xaml";
			if ((bool)openDialog.ShowDialog())
			{
				OpenFromPath(openDialog.FileName);
			}
		}

		/// <summary>
		/// Loads a .XAML file model from the supplied resource stream and displays the model.
		/// </summary>
		/// <param name="config">Loaded ConfiguratorProject that contains our shared resource.</param>
		/// <param name="resourceName">Full Name of stream to open.</param>
		public void OpenFromPackage(ConfiguratorProject config, string resourceName)
		{
			StreamReader streamReader = null;
			try
			{
				// If the package returns no stream, the StreamReader constructor throws and the
				// error box below is shown. XAML parse errors are handled inside the
				// ModelXAMLString setter instead.
				streamReader = new StreamReader(UtilityFunctions.GetResourceStreamFromPackage(config, resourceName));
				if (streamReader != null)
					ModelXAMLString = streamReader.ReadToEnd();
			}
			catch (Exception e)
			{
				CustomMessageBox MsgBox = new CustomMessageBox(Properties.Resources.ErrorGettingResourceFromPackage + Environment.NewLine + e.Message, Properties.Resources.AppName, CustomMessageBox.CustomMessageBoxIconEnum.Stop, new string[] { Properties.Resources.OK }, e);
        MsgBox.ShowDialog();
			}
			finally
			{
				if (streamReader != null)
					streamReader.Close();
			}
		}

		/// <summary>
		/// Loads a .XAML file model from the supplied path and displays the model.
		/// </summary>
		/// <param name="fullFilename">Full path and filename for XAML file to load.</param>
		public void OpenFromPath(string fullFilename)
		{
			StreamReader streamReader = null;
			try
			{
				// Only errors from opening or reading the file reach this catch; malformed XAML is
				// reported by the setter's own message box.
				streamReader = new StreamReader(fullFilename);
				if (streamReader != null)
					ModelXAMLString = streamReader.ReadToEnd();
			}
			catch (Exception e)
			{
				MessageBox.Show("Cannot read file from disk. Original error: " + e.Message);
			}
			finally
			{
				if (streamReader != null)
					streamReader.Close();
			}
		}
    #endregion

    /// <summary>
    /// Each preset replaces the trackball rotation outright with one fixed axis and angle,
    /// discarding whatever rotation the user had applied. This one turns 270° about Y.
    /// </summary>
    private void btnLeft_Click(object sender, RoutedEventArgs e)
    {
      Vector3D YAxis = new Vector3D(0, 1, 0);
      Quaternion YRot = new Quaternion(YAxis,270);
      Quaternion actualRot = YRot;
      
      ((AxisAngleRotation3D)Trackball._rotateTransform3D.Rotation).Axis = actualRot.Axis;
      ((AxisAngleRotation3D)Trackball._rotateTransform3D.Rotation).Angle = actualRot.Angle;
    }
    /// <summary>
    /// Restores the isometric orientation that ModelXAMLString sets on load.
    /// </summary>
    private void btnIso_Click(object sender, RoutedEventArgs e)
    {
      Vector3D YAxis = new Vector3D(0, 1, 0);
      Quaternion YRot = new Quaternion(YAxis, 45);
      Vector3D XAxis = new Vector3D(1, 0, 0);
      Quaternion XRot = new Quaternion(XAxis, -45);
      Quaternion actualRot = YRot * XRot;

      ((AxisAngleRotation3D)Trackball._rotateTransform3D.Rotation).Axis = actualRot.Axis;
      ((AxisAngleRotation3D)Trackball._rotateTransform3D.Rotation).Angle = actualRot.Angle;

    }
    /// <summary>
    /// Turns 270° about the X axis, despite the variable names.
    /// </summary>
    private void btnBottom_Click(object sender, RoutedEventArgs e)
    {
      Vector3D YAxis = new Vector3D(1, 0, 0);
      Quaternion YRot = new Quaternion(YAxis, 270);
      Quaternion actualRot = YRot;

      ((AxisAngleRotation3D)Trackball._rotateTransform3D.Rotation).Axis = actualRot.Axis;
      ((AxisAngleRotation3D)Trackball._rotateTransform3D.Rotation).Angle = actualRot.Angle;
    }
    /// <summary>
    /// Turns 90° about Y, the reverse of btnLeft_Click's 270°.
    /// </summary>
    private void btnRight_Click(object sender, RoutedEventArgs e)
    {
      Vector3D YAxis = new Vector3D(0, 1, 0);
      Quaternion YRot = new Quaternion(YAxis, 90);
      Quaternion actualRot = YRot;

      ((AxisAngleRotation3D)Trackball._rotateTransform3D.Rotation).Axis = actualRot.Axis;
      ((AxisAngleRotation3D)Trackball._rotateTransform3D.Rotation).Angle = actualRot.Angle;
    }
    /// <summary>
    /// Turns 90° about X, the reverse of btnBottom_Click's 270°.
    /// </summary>
    private void btnTop_Click(object sender, RoutedEventArgs e)
    {
      Vector3D YAxis = new Vector3D(1, 0, 0);
      Quaternion YRot = new Quaternion(YAxis, 90);
      Quaternion actualRot = YRot;

      ((AxisAngleRotation3D)Trackball._rotateTransform3D.Rotation).Axis = actualRot.Axis;
      ((AxisAngleRotation3D)Trackball._rotateTransform3D.Rotation).Angle = actualRot.Angle;
    }
    /// <summary>
    /// A 0° rotation gives the identity orientation.
    /// </summary>
    private void btnFront_Click(object sender, RoutedEventArgs e)
    {
      Vector3D YAxis = new Vector3D(0, 1, 0);
      Quaternion YRot = new Quaternion(YAxis, 0);
      Quaternion actualRot = YRot;

      ((AxisAngleRotation3D)Trackball._rotateTransform3D.Rotation).Axis = actualRot.Axis;
      ((AxisAngleRotation3D)Trackball._rotateTransform3D.Rotation).Angle = actualRot.Angle;
    }
    /// <summary>
    /// Turns 180° about Y.
    /// </summary>
    private void btnBack_Click(object sender, RoutedEventArgs e)
    {
      Vector3D YAxis = new Vector3D(0, 1, 0);
      Quaternion YRot = new Quaternion(YAxis, 180);
      Quaternion actualRot = YRot;

      ((AxisAngleRotation3D)Trackball._rotateTransform3D.Rotation).Axis = actualRot.Axis;
      ((AxisAngleRotation3D)Trackball._rotateTransform3D.Rotation).Angle = actualRot.Angle;
    }
    private void btnFit_Click(object sender, RoutedEventArgs e)
    {
          
    }

    public static Rect Get2DBoundingBox(Viewport3D vp)
    {
      return new Rect();
    }
  }
}
