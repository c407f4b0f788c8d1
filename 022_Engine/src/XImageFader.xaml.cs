/*
 * Cross-fades between images inside a grid. Setting ParentPage binds ImageSource one-way to that
 * page's ActiveFieldImageSource. Each new value adds a fresh Image at zero opacity, fades the
 * previously active image out and the new one in over 0.3 seconds. Every instance merges one
 * ResourceDictionary that SharedResourceDictionaryManager loads once and shares.
 */
using System;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Data;
using System.Windows.Media;
using System.ComponentModel;
using System.Diagnostics;
using System.Windows.Media.Animation;
using Color = System.Windows.Media.Color;
using ColorConverter = System.Windows.Media.ColorConverter;
using Image = System.Windows.Controls.Image;

namespace Engine
{
	/// <summary>
	/// Interaction logic for XImageFader.xaml
	/// </summary>

	public partial class XImageFader : UserControl, INotifyPropertyChanged
    {

        #region Events
        public event System.ComponentModel.PropertyChangedEventHandler PropertyChanged;
        public void NotifyPropertyChanged(string propertyName)
        {
            if (PropertyChanged != null)
            {
                PropertyChanged(this, new System.ComponentModel.PropertyChangedEventArgs(propertyName));
            }
        }
        #endregion
		public ImageSource ImageSource
		{
			get
			{ 
				return (ImageSource)this.GetValue(ImageSourceProperty); 
			}
			set 
            { 
                this.SetValue(ImageSourceProperty, value); 
            }

		}
        /// <summary>
        /// Order matters: the new image is added last, so it draws above the older ones. The old
        /// active image fades out, the new one fades in, and only then does m_activeImg move to it.
        /// On the first value m_activeImg is null and the fade-out returns at once.
        /// </summary>
        private static void ImageSourcePropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {
            XImageFader sender = (XImageFader)obj;
            sender.NotifyPropertyChanged("ImageSource");
            Image myImage = new Image();

            myImage.Stretch = Stretch.Uniform;
            myImage.Opacity = 0;
            myImage.Source = (ImageSource)e.NewValue;
            sender.grFader.Children.Add(myImage);
            sender.fadeout(sender.m_activeImg);
            sender.FadeIn(myImage);
            sender.m_activeImg = null;
            sender.m_activeImg = myImage;
        }

        /// <summary>
        /// The image currently faded in; null until the first ImageSource arrives.
        /// </summary>
        private Image m_activeImg;
        
        private ConfiguratorPage m_ParentPage;
        public ConfiguratorPage ParentPage
        {
            get
            {
                return m_ParentPage;
            }
            set
            {
                // Drops the binding to the previous page before binding to the new one, so only
                // one page drives ImageSource.
                System.Windows.Data.BindingOperations.ClearBinding(this, XImageFader.ImageSourceProperty);
                m_ParentPage = value;

                Binding myImageBinding = new Binding("ActiveFieldImageSource");
                myImageBinding.Mode = BindingMode.OneWay;
                myImageBinding.Source = this.ParentPage;
                myImageBinding.UpdateSourceTrigger = UpdateSourceTrigger.PropertyChanged;
                BindingOperations.SetBinding(this, XImageFader.ImageSourceProperty, myImageBinding);
               
            }
        }

        /// <summary>
        /// Default null. WPF calls ImageSourcePropertyChanged only when the effective value
        /// changes, so setting the same source again starts no fade.
        /// </summary>
        public static readonly DependencyProperty ImageSourceProperty = DependencyProperty.Register("ImageSource", typeof(ImageSource), typeof(XImageFader), new FrameworkPropertyMetadata(null, new PropertyChangedCallback(ImageSourcePropertyChanged)));

		/// <summary>
		/// Shared by FadeIn and fadeout: each call rewrites To and Duration before BeginAnimation.
		/// With no From set, every fade starts at the image's current opacity.
		/// </summary>
		public DoubleAnimation da = new DoubleAnimation();
		public void FadeIn(Image Img)
		{

			if (Img == null)
			{
				return;
			}

					
			da.To = 1;
			da.Duration = new Duration(TimeSpan.FromSeconds(0.3));
			// Opacity speeds up over the first 0.15 s, then changes at a constant rate.
			da.AccelerationRatio = 0.5;
			Img.BeginAnimation(Image.OpacityProperty, da);
		}

        public void fadeout(Image Img)
        {
            if (Img == null)
            {
                return;
            }
            da.To = 0;
            da.Duration = new Duration(TimeSpan.FromSeconds(0.3));
            da.AccelerationRatio = 0.5;
            // When the fade ends the old image is taken out of the grid, so hidden images do not
            // pile up.
            AnimationClock clock = da.CreateClock();
            clock.Completed += delegate { grFader.Children.Remove(Img); };
            Img.ApplyAnimationClock(Image.OpacityProperty, clock);
        }

		#region "Constructors"
        public XImageFader(ConfiguratorPage parentPage)
		{
			// The shared dictionary is merged before InitializeComponent, so resources the XAML
			// looks up are present when it loads.
			this.Resources.MergedDictionaries.Add(SharedResourceDictionaryManager._me.SharedDictionary);
            Debug.Assert(parentPage != null);
			InitializeComponent();            
            this.ParentPage = parentPage;
		}

        /// <summary>
        /// ParentPage stays unset here, so ImageSource remains unbound until a page is assigned.
        /// </summary>
        public XImageFader()
        {
            this.Resources.MergedDictionaries.Add(SharedResourceDictionaryManager._me.SharedDictionary);
            InitializeComponent();            
        }

		#endregion
	}

    /// <summary>
    /// Holds one lazily loaded ResourceDictionary for the application behind the static _me
    /// instance; the private constructor prevents other instances.
    /// </summary>
    public sealed class SharedResourceDictionaryManager
    {
        public static SharedResourceDictionaryManager _me = new SharedResourceDictionaryManager();
        ResourceDictionary _sharedDictionary;
        private SharedResourceDictionaryManager()
        {
        }

        public ResourceDictionary SharedDictionary
        {
            get
            {
                // Loaded on first access only; later reads return the same dictionary object.
                if (_sharedDictionary == null)
                {
                    Uri oUri = new Uri("/Engine;component/xamlResources/SharedResourceDictionary.xaml", UriKind.Relative);
                    _sharedDictionary =
                      (ResourceDictionary)Application.LoadComponent(oUri);
                }
                return _sharedDictionary;
            }
        }

        //This class provides a single instance in our application for the ResourceDictionary, 
        //so multiple controls in our app share this instance.
    }
}
