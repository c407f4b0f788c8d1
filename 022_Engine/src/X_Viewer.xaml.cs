/*
 * Shows one file at a time in the grid, choosing a viewer by file extension and cross-fading from
 * the previous viewer. OpenViewerFile stores the request and runs the switch at once on the
 * calling thread, and asking for the same filename twice does nothing. Images and 3D packages get
 * a viewer that starts fully transparent and fades in over 0.3 seconds while the previous one
 * fades out, both using one shared animation object.
 */
using System;
using System.IO;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Media;
using System.Windows.Media.Animation;
using System.Windows.Threading;
using System.ComponentModel;
using Engine;
using Microsoft.VisualBasic;

namespace Engine
{
    public partial class XViewer : UserControl, INotifyPropertyChanged
    {

        //
        //-----PROPERTIES----
        //

        #region INotify

        public event PropertyChangedEventHandler PropertyChanged;

        // helper function
        public void NotifyPropertyChanged(string propertyName)
        {
            // Validate, if the event has any listeners
            if (PropertyChanged != null)
            {
                // Raise the property changed event
                PropertyChanged(this, new PropertyChangedEventArgs(propertyName));
            }
        }

        #endregion

        #region Private

        /// <summary>
        /// m_activeViewer and m_activeFilename describe what is shown now; m_requestedFilename
        /// holds the file asked for and becomes active at the end of OpenViewerFileThread.
        /// </summary>
        private UIElement m_activeViewer;
        private string m_activeFilename;
        private string m_requestedFilename;
        private ConfiguratorProject m_ParentConfigurator;


        #endregion

        //Animation variables
        public DoubleAnimation da = new DoubleAnimation();



        //
        //-----METHODS----
        //

        #region Constructors

        // Configurator Import Constructor
        public XViewer()
        {
            //merge resources
            this.Resources.MergedDictionaries.Add(Engine.SharedResourceDictionaryManager._me.SharedDictionary);



            InitializeComponent();
        }


        #endregion

        #region Public Methods
    

        // call this to bring a file to the top
        public void OpenViewerFile(string Filename, ConfiguratorProject ParentConfigurator)
        {
            m_requestedFilename = Filename;
            m_ParentConfigurator = ParentConfigurator;
            OpenViewerFileThread();
        }


        #endregion

        #region Private Methods

        // call this to bring a file to the top
        public void OpenViewerFileThread()
        {
            //if the file listed is the same, ignore it.
            if (m_requestedFilename == m_activeFilename) return;

            //get the file extension and lowercase it
            string ext = Path.GetExtension(m_requestedFilename);
            // Lowercasing lets .PNG and .png reach the same case below.
            ext = Strings.LCase(ext);


            UIElement newViewer = null;
            
           
            //detect file type and make correct viewer
            switch (ext)
            {
                //if image, create and image viewer (fit in grid)
                case ".jpg":
                case ".png":    
                case ".bmp":
                case ".gif":
                    System.Windows.Controls.Image newImageViewer = new System.Windows.Controls.Image();            
                    newImageViewer.Stretch = System.Windows.Media.Stretch.None;

                    // Starts transparent, so FadeIn, which sets only a target value, animates it
                    // from 0 to 1.
                    newImageViewer.Opacity = 00;

                    newImageViewer.Source = UtilityFunctions.GetImageFromConfigurator(m_ParentConfigurator, m_requestedFilename,0);

                    // A null Source leaves the maximum size unbounded.
                    if (newImageViewer.Source != null)
                    {
                        // Capping the maximum to the image's own size lets Uniform stretch shrink
                        // it but never enlarge it: an 800 x 600 image in a 400 x 400 grid shows at
                        // 400 x 300, and in a 2000 x 2000 grid it stays 800 x 600.
                        newImageViewer.MaxHeight = newImageViewer.Source.Height;
                        newImageViewer.MaxWidth = newImageViewer.Source.Width;
                    }
                    newImageViewer.Stretch = System.Windows.Media.Stretch.Uniform;
               

                    newViewer = newImageViewer;
                    break;

                // PDF not supported yet.
                case ".pdf":
                    // Here and in the other empty cases newViewer stays null, so nothing is added,
                    // yet the current viewer still fades out and the file is recorded as active.
                    break;

                    //if 3dxml, create 3d viewer
                case ".xaml":
                    Engine.ThreeDViewer newThreeDViewer = new ThreeDViewer();
                    newThreeDViewer.Opacity = 00;
                    // The 3D viewer loads from the configurator's package using the requested
                    // name, and it also starts transparent for the fade-in.
                    newThreeDViewer.OpenFromPackage(m_ParentConfigurator, m_requestedFilename);
                    newViewer = newThreeDViewer;
                    break;
                    
                case ".xls":
                    break;

                case ".doc":
                    break;
                case ".txt":
                case ".xml":
                    break;

                default:
                    break;
            }

            if(newViewer!=null)
                grViewer.Children.Add(newViewer);

            //fade out old viewer
            fadeout(m_activeViewer);

            //fade in new viewer
            FadeIn(newViewer);
         
            //make old viewer null
            m_activeViewer = null;
            GC.WaitForPendingFinalizers();

            //set active viewer
            m_activeViewer = newViewer;

            //set active filename
            m_activeFilename = m_requestedFilename;
        }

        public void FadeIn(UIElement Viewer)
        {
            if (Viewer == null) return;
            // BeginAnimation with no From value animates from the current opacity, which is the 0
            // set when the viewer was created.
            da.To = 1;  //needs to get to 1
            da.Duration = new Duration(TimeSpan.FromSeconds(.3));

            // Half of the 0.3 second duration, the first 0.15 seconds, is spent accelerating.
            da.AccelerationRatio = .5;

            // animate viewer!!!!!!!!
            Viewer.BeginAnimation(UIElement.OpacityProperty, da);
        }
        public void fadeout(UIElement Viewer)
        {
            if (Viewer == null) return;
            // Reuses the same da instance as FadeIn and only changes its target to 0.
            da.To = 0; //needs to get to 0
            da.Duration = new Duration(TimeSpan.FromSeconds(.3));

            da.AccelerationRatio = .5;

            // animate viewer!!!!!!!!
            // When the fade ends the old viewer is taken out of the grid, so hidden viewers do
            // not pile up.
            AnimationClock clock = da.CreateClock();
            clock.Completed += delegate { grViewer.Children.Remove(Viewer); };
            Viewer.ApplyAnimationClock(UIElement.OpacityProperty, clock);
        }

        #endregion
    }
}
