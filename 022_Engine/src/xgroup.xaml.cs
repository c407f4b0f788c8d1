/*
 * A collapsible group panel whose body is a stack panel inside an expander, both taken from a
 * control template rather than from XAML of its own. Expanding, collapsing, and any size change of
 * the body while expanded each start a 0.2-second height animation. When open it animates toward
 * the body's content height plus border spacing, and when closed toward the group's ControlHeight.
 * Initialize must set up the name scope and apply the template before the template parts can be
 * found, registered and hooked up.
 */
using System;
using System.Windows;
using System.Windows.Controls;

using System.Diagnostics;

namespace Engine
{
    /// <summary>
    /// Interaction logic for XGroup.xaml
    /// </summary>
    public class XGroup : UserControl
    {
        #region Members

        /// <summary>
        /// Cached template parts, looked up on first use by the stackpanel and brdStackpanel
        /// properties.
        /// </summary>
        private StackPanel m_stackpanel;
        private Border m_brdStackpanel;

        public static readonly DependencyProperty ParentGroupProperty = 
            DependencyProperty.Register("ParentGroup", typeof(ConfiguratorGroup), typeof(XGroup),
            new FrameworkPropertyMetadata(
            new PropertyChangedCallback(ParentGroupPropertyChanged)
            )
            );

        public XGroup(ConfiguratorGroup parentGroup)
        {
            Debug.Assert(parentGroup != null);
            ParentGroup = parentGroup;
            Initialize();
        }

        // Need this for Archived bean initialization and file loading
        public XGroup()
        {
            Initialize();
        }

        private void Initialize()
        {
            this.Resources.MergedDictionaries.Add(SharedResourceDictionaryManager._me.SharedDictionary); //Fixes the rightclick contextmenu unable to find DynamicResource issue
            // The control is its own DataContext, so bindings in its template resolve against
            // XGroup properties such as ParentGroup.
            this.DataContext = this;

            // Ideally we would like the ControlTemplate to be global for all XGroup objects, not just instance specific.
            NameScope.SetNameScope(this, new NameScope());
            // A new name scope lets this instance register names. OnApplyTemplate later adds the
            // stack panel and expander to it.
            this.RegisterName("userControl", this);
            // Applying the template now runs OnApplyTemplate during construction, so the event
            // hooks exist before the group is shown.
            this.ApplyTemplate();

            // Fixes the group header not filling its parent control
            Width = Double.NaN;
        }

        #endregion

        #region Properties

        /// <summary>
        /// Gets or sets the parent group
        /// </summary>
        public ConfiguratorGroup ParentGroup
        {
            get
            {
                return (ConfiguratorGroup)GetValue(ParentGroupProperty);
            }

            set
            {
                SetValue(ParentGroupProperty, value);
            }
        }

        public double GetFillHeight()
        {
            // Example: a stack panel 100 high, in a border with padding 5 and margin 2 on every
            // side, gives 100 + 5 + 2 + 2 + 5 + 5 + 20 = 139, since the bottom padding is added
            // twice. Both template parts must exist.
            double height = stackpanel.ActualHeight + brdStackpanel.Padding.Bottom + brdStackpanel.Margin.Bottom + brdStackpanel.Margin.Top + brdStackpanel.Padding.Bottom + brdStackpanel.Padding.Top + 20;
            return height;
        }

        public override void OnApplyTemplate()
        {
            // Hooked here rather than in the constructor, so the handler is attached each time a
            // template is applied.
            IsEnabledChanged += new DependencyPropertyChangedEventHandler(userControl_IsEnabledChanged);

            StackPanel stackpanel = this.GetTemplateChild("stackpanel") as StackPanel;
            if (stackpanel != null)
            {
                // Registering the part under its own name makes it findable by name in this
                // control's scope. A template that lacks the part is simply skipped.
                RegisterName(stackpanel.Name, stackpanel);
                stackpanel.SizeChanged += new SizeChangedEventHandler(stackpanel_SizeChanged);
            }

            Expander expander = this.GetTemplateChild("expander") as Expander;
            if (expander != null)
            {
                RegisterName(expander.Name, expander);
                expander.Collapsed += new RoutedEventHandler(expander_Collapsed);
                expander.Expanded += new RoutedEventHandler(expander_Expanded);
            }
        }

        private void expander_Expanded(object sender, RoutedEventArgs e)
        {
            ExpandWithAnimation();
        }

        private void expander_Collapsed(object sender, RoutedEventArgs e)
        {
            System.Windows.Media.Animation.DoubleAnimation doubleAnimation = new System.Windows.Media.Animation.DoubleAnimation();
            // Animates from the current rendered height down to the configured ControlHeight over
            // 0.2 s. An AccelerationRatio of 0.5 makes it speed up through the first half.
            doubleAnimation.From = ActualHeight;
            doubleAnimation.To = ParentGroup.ConfigureSettings.ControlHeight;
            doubleAnimation.Duration = new Duration(TimeSpan.FromSeconds(0.2));
            doubleAnimation.AccelerationRatio = 0.5;
            // The animation then holds Height at its end value, overriding any locally set Height
            // until the next animation starts.
            this.BeginAnimation(XGroup.HeightProperty, doubleAnimation);
        }

        private void stackpanel_SizeChanged(object sender, SizeChangedEventArgs e)
        {
            Expander expander = this.GetTemplateChild("expander") as Expander;
            // Re-fits only while open, so content that changes in a collapsed group leaves its
            // collapsed height alone.
            if (expander.IsExpanded)
                ExpandWithAnimation();
        }

        private void userControl_IsEnabledChanged(object sender, DependencyPropertyChangedEventArgs e)
        {
            if ((bool)e.OldValue != (bool)e.NewValue)
            {
                // Forwards real enabled transitions to the parent group.
                ParentGroup.Enabled = (bool)e.NewValue;
            }
        }

        private static void ParentGroupPropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {
        }

        public UIElementCollection Children
        {
            get
            {
                // Callers add a group's controls here. This needs the template applied, otherwise
                // stackpanel is null.
                return stackpanel.Children;
            }
        }

        public StackPanel stackpanel
        {
            get
            {
                // A null result is not cached, so the lookup is retried on the next access.
                if (m_stackpanel == null)
                {
                    m_stackpanel = this.GetTemplateChild("stackpanel") as StackPanel;
                }
                return m_stackpanel;
            }
        }

        public Border brdStackpanel
        {
            get
            {
                if (m_brdStackpanel == null)
                {
                    m_brdStackpanel = this.GetTemplateChild("brdStackPanel") as Border;
                }
                return m_brdStackpanel;
            }
        }

        public void ExpandWithAnimation()
        {
            System.Windows.Media.Animation.DoubleAnimation doubleAnimation = new System.Windows.Media.Animation.DoubleAnimation();
            // Without the body there is nothing to measure, so the target falls back to the
            // collapsed ControlHeight.
            if (stackpanel == null)
            {
                doubleAnimation.To = ParentGroup.ConfigureSettings.ControlHeight;
            }
            else
            {
                doubleAnimation.To = GetFillHeight();
            }
            doubleAnimation.From = ActualHeight;
            doubleAnimation.Duration = new Duration(TimeSpan.FromSeconds(0.2));
            doubleAnimation.AccelerationRatio = 0.5;
            this.BeginAnimation(XGroup.HeightProperty, doubleAnimation);
        }

        #endregion

        
    }
}
