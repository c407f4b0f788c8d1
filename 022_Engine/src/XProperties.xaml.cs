/*
 * Base user control for property panels. Setting the Configurator dependency property raises both
 * PropertyChanged and ConfiguratorChanged, so bound views and other listeners can refresh. The
 * error-pane toggle collapses or restores the rule builder row (rowAnimated) with a 0.2 s height
 * animation. When the animation completes, its end height is written back as a local value and the
 * animation is removed. The height before collapsing is remembered so that unchecking the toggle
 * returns to it.
 */
using System;
using System.Diagnostics;
using System.Windows;
using System.Windows.Controls;
using System.ComponentModel;
using System.Windows.Media.Animation;
namespace Engine
{
    /// <summary>
    /// Interaction logic for XProperties.xaml
    /// </summary>
    public partial class XProperties : UserControl, INotifyPropertyChanged
    {

        #region Events
        public event PropertyChangedEventHandler PropertyChanged;
        public void NotifyPropertyChanged(string propertyName)
        {

            // Skipped when there are no subscribers.
            if (PropertyChanged != null)
            {
                this.PropertyChanged(this, new PropertyChangedEventArgs(propertyName));
            }
        }

        public event EventHandler ConfiguratorChanged;
        public void OnConfiguratorChanged()
        {
            if (ConfiguratorChanged != null)
                ConfiguratorChanged(this, new EventArgs());
        }

        #endregion

        #region Data Members
        public static readonly DependencyProperty ConfiguratorProperty = DependencyProperty.Register("Configurator", typeof(ConfiguratorProject), typeof(XProperties), new FrameworkPropertyMetadata(ConfiguratorPropertyChanged));

        /// <summary>
        /// Starts at 0.45 star, the row's initial XAML height, so a restore before any collapse
        /// still gives the default size.
        /// </summary>
        private GridLength m_lastRowAnimatedHeight = new GridLength(.45, GridUnitType.Star);
        
        #endregion

        #region Methods


        public XProperties()
        {
            
        }

        public virtual ConfiguratorProject Configurator
        {
            get { return (ConfiguratorProject)this.GetValue(ConfiguratorProperty); }
            set { this.SetValue(ConfiguratorProperty, value); }
        }

        /// <summary>
        /// Static callback registered in the property metadata; WPF calls it only when the stored
        /// value actually changes.
        /// </summary>
        private static void ConfiguratorPropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {
            XProperties control = (XProperties) obj;
            control.NotifyPropertyChanged("Configurator");
            control.OnConfiguratorChanged();
        }

        public ConfigureSettingsClass ConfigureSettings
        {
            get { return ConfigureSettingsClass._me; }
        }

        private void tglbtnErrorPane_Checked(object sender, RoutedEventArgs e)
        {
            // Saved before animating so that Unchecked can animate back to the height the user
            // last dragged the splitter to.
            m_lastRowAnimatedHeight = rowAnimated.Height;
            GridLengthAnimation animateDown = new GridLengthAnimation();
            animateDown.From = rowAnimated.Height;
            animateDown.To = new GridLength(0, GridUnitType.Star);
            animateDown.Duration = new Duration(TimeSpan.FromSeconds(.2));
            animateDown.AccelerationRatio = .5;
            animateDown.Completed += new EventHandler(GridLengthAnimationCompleted);
            rowAnimated.BeginAnimation(RowDefinition.HeightProperty, animateDown);

        }

        private void tglbtnErrorPane_Unchecked(object sender, RoutedEventArgs e)
        {
            // Lifts the cap set when the collapse completed; otherwise the row could not grow past
            // MinHeight.
            rowAnimated.MaxHeight = Double.PositiveInfinity;
            GridLengthAnimation animateUp = new GridLengthAnimation();
            animateUp.From = new GridLength(0, GridUnitType.Star);
            animateUp.To = m_lastRowAnimatedHeight;
            animateUp.Duration = new Duration(TimeSpan.FromSeconds(.2));
            animateUp.AccelerationRatio = .5;
            animateUp.Completed += new EventHandler(GridLengthAnimationCompleted);
            rowAnimated.BeginAnimation(RowDefinition.HeightProperty, animateUp);

        }

        private void GridLengthAnimationCompleted(Object sender, EventArgs e)
        {
            AnimationClock clock = sender as AnimationClock;

            Debug.Assert(clock != null);

            if (clock == null)
                return;

            GridLengthAnimation animation = clock.Timeline as GridLengthAnimation;

            Debug.Assert(animation != null);

            if (animation != null)
            {
                // While attached, an animation overrides the property. Setting To as the local
                // value and then detaching with null keeps the end height and lets the splitter
                // change it again.
                rowAnimated.Height = animation.To;
                rowAnimated.BeginAnimation(RowDefinition.HeightProperty, null);

                // While collapsed, MaxHeight is pinned to MinHeight so the splitter cannot drag
                // the row open.
                if (tglbtnErrorPane.IsChecked.Value)
                {
                    rowAnimated.MaxHeight = rowAnimated.MinHeight;
                }
            }
        }


        
        #endregion
    }
}
