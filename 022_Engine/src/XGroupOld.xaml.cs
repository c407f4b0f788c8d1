/*
 * Hosts a collapsible group of field controls and animates its own height: collapsing shrinks it
 * to the configured control height, and expanding grows it to fit the inner StackPanel. Controls
 * added through Children go into that panel. While the group is expanded, every size change of the
 * panel runs the expand animation again, so the group follows its content. Changes to the
 * control's enabled state are pushed to ParentGroup, which must be set before any collapse, expand
 * or enable change.
 */
using System;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Media.Animation;
using System.Diagnostics;

namespace Engine
{
    /// <summary>
    /// Interaction logic for XGroup.xaml
    /// </summary>
    public partial class XGroupOld : UserControl
    {

        #region ParentGroup
        public ConfiguratorGroup ParentGroup
        {
            get { return (ConfiguratorGroup)GetValue(ParentGroupProperty); }
            set { SetValue(ParentGroupProperty, value); }
        }
        // Using a DependencyProperty as the backing store for ParentGroup.  This enables animation, styling, binding, etc...
        public static readonly DependencyProperty ParentGroupProperty =
            DependencyProperty.Register("ParentGroup", typeof(ConfiguratorGroup), typeof(XGroupOld),
                new FrameworkPropertyMetadata(new PropertyChangedCallback(XGroupOld.ParentGroupPropertyChanged)));
        private static void ParentGroupPropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {
        }
        #endregion


        public UIElementCollection Children
        {
            get { return StackPanel1.Children; }
        }

        public StackPanel StackPanel
        {
            get { return this.StackPanel1; }
        }


        public double GetFillHeight()
        {
            // Adds the inner border's spacing and a fixed 20 to the panel's measured height; for
            // example, a 120-high panel with no margins or padding gives 140.
            return StackPanel1.ActualHeight + BorderStackPanel1.Padding.Bottom + BorderStackPanel1.Margin.Bottom + BorderStackPanel1.Margin.Top + BorderStackPanel1.Padding.Bottom + BorderStackPanel1.Padding.Top + 20;
        }


        private void Expander1_Collapsed(object sender, RoutedEventArgs e)
        {

            DoubleAnimation da = new DoubleAnimation();
            da.To = this.ParentGroup.ConfigureSettings.ControlHeight;
            da.Duration = new Duration(TimeSpan.FromSeconds(0.2));
            da.AccelerationRatio = 0.5;
            // With the default HoldEnd fill, the animation keeps overriding Height after it ends,
            // so a new height only takes effect through another animation like this one.
            BeginAnimation(FrameworkElement.HeightProperty, da);

        }

        public void ExpandWithAnimation()
        {

            DoubleAnimation da = new DoubleAnimation();
            // StackPanel1 is null only before InitializeComponent has run; in that case the target
            // falls back to the collapsed height.
            if (StackPanel1 != null)
            {
                
                da.To = this.GetFillHeight();

            }
            else
            {
                da.To = this.ParentGroup.ConfigureSettings.ControlHeight;
            }

            da.Duration = new Duration(TimeSpan.FromSeconds(0.2));
            da.AccelerationRatio = 0.5;
            BeginAnimation(FrameworkElement.HeightProperty, da);

        }

        private void Expander1_Expanded(object sender, RoutedEventArgs e)
        {
            this.ExpandWithAnimation();
        }

        #region Constructors
        public XGroupOld(ConfiguratorGroup parentGroup)
        {
            Debug.Assert(parentGroup != null);
            this.ParentGroup = parentGroup;
            this.Initialize();
        }
        public XGroupOld()
        {
            this.Initialize();
        }
        private void Initialize()
        {

            // The shared dictionary is merged before InitializeComponent so the XAML's resources
            // can be found while it loads; the SizeChanged hookup must come after, once
            // StackPanel1 exists.
            this.Resources.MergedDictionaries.Add(SharedResourceDictionaryManager._me.SharedDictionary);
            this.DataContext = this;
            this.InitializeComponent();
            StackPanel1.SizeChanged += new SizeChangedEventHandler(StackPanelSizeChanged);
            // NaN makes the width automatic, so the layout sizes it.
            this.Width = double.NaN;

        }
        #endregion

        public void StackPanelSizeChanged(object sender, SizeChangedEventArgs e)
        {
            // Runs only while expanded; a collapsed group keeps its header height when hidden
            // content resizes.
            if (Expander1.IsExpanded)
            {
                this.ExpandWithAnimation();
            }
         
        }

        private void Me_IsEnabledChanged(object sender, DependencyPropertyChangedEventArgs e)
        {
            if ((bool)e.OldValue != (bool)e.NewValue)
            {
                this.ParentGroup.Enabled = (bool)e.NewValue;
            }           
        }
    }
}
