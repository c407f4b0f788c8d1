/*
 * Animates a GridLength from From to To so that a grid row or column can change size smoothly. WPF
 * calls GetCurrentValue on each tick with the clock's progress from 0 to 1, and the result always
 * takes the unit type of To.
 */
using System.Windows;
using System.Windows.Media.Animation;

namespace Engine
{
    public class GridLengthAnimation : AnimationTimeline
    {
        public static readonly DependencyProperty FromProperty;
        public static readonly DependencyProperty ToProperty;

        static GridLengthAnimation()
        {
            FromProperty = DependencyProperty.Register("From", typeof(GridLength),
                typeof(GridLengthAnimation));
            ToProperty = DependencyProperty.Register("To", typeof(GridLength),
                typeof(GridLengthAnimation));
        }

        public override System.Type TargetPropertyType
        {
            get
            {
                return typeof(GridLength);
            }
        }

        /// <summary>
        /// Freezable cloning needs a fresh instance of this exact type.
        /// </summary>
        protected override System.Windows.Freezable CreateInstanceCore()
        {
            return new GridLengthAnimation();
        }

        public GridLength From
        {
            get { return (GridLength)GetValue(GridLengthAnimation.FromProperty); }
            set { SetValue(GridLengthAnimation.FromProperty, value); }
        }

        public GridLength To
        {
            get { return (GridLength)GetValue(GridLengthAnimation.ToProperty); }
            set { SetValue(GridLengthAnimation.ToProperty, value); }
        }
        public override object GetCurrentValue(object defaultOriginValue,
            object defaultDestinationValue, AnimationClock animationClock)
        {
            GridUnitType type = To.GridUnitType;
            // Both branches give the same straight-line blend. Example: From 200, To 50 at
            // progress 0.25 gives 0.75 × 150 + 50 = 162.5, and From 50, To 200 at progress 0.25
            // gives 0.25 × 150 + 50 = 87.5. The unit type of From is never read, and
            // CurrentProgress must have a value.
            if (From.Value > To.Value)
                return new GridLength(((1 - animationClock.CurrentProgress.Value) * (From.Value - To.Value)) + To.Value, type);
            else
                return new GridLength((animationClock.CurrentProgress.Value) * (To.Value - From.Value) + From.Value, type);
        }
    }
}
