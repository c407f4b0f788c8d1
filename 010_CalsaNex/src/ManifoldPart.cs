/*
 * Extends Part with two fitting values, one for each end of a manifold part. They are registered
 * with ManifoldPart as owner, so only manifold parts carry them. Both change callbacks are empty,
 * so setting a fitting only stores it and notifies bindings.
 */
using System.Windows;
using CalsaNexInterfaces;

namespace CalsaNex
{
    /// <summary>
    /// Part on a manifold, with a fitting at its start and its end.
    /// </summary>
    public class ManifoldPart : Part
    {
        /// <summary>
        /// Fitting at the start of the part
        /// </summary>
        public IOFittingType StartFitting
        {
            // An unset start fitting reads back as default(IOFittingType), the registered default.
            get { return (IOFittingType)GetValue(StartFittingProperty); }
            set { SetValue(StartFittingProperty, value); }
        }
        /// <summary>
        /// Fitting at the start of the part
        /// </summary>
        public static readonly DependencyProperty StartFittingProperty =
            DependencyProperty.Register("StartFitting", typeof(IOFittingType), typeof(ManifoldPart), new PropertyMetadata(default(IOFittingType), StartFittingPropertyChanged));

        /// <summary>
        /// Empty hook: the start and end fittings are independent and never checked against each
        /// other.
        /// </summary>
        private static void StartFittingPropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {

        }

        /// <summary>
        /// Fitting at the end of the part
        /// </summary>
        public IOFittingType EndFitting
        {
            // An unset end fitting also reads back as default(IOFittingType).
            get { return (IOFittingType)GetValue(EndFittingProperty); }
            set { SetValue(EndFittingProperty, value); }
        }
        /// <summary>
        /// Fitting at the end of the part
        /// </summary>
        public static readonly DependencyProperty EndFittingProperty =
            DependencyProperty.Register("EndFitting", typeof(IOFittingType), typeof(ManifoldPart), new PropertyMetadata(default(IOFittingType), EndFittingPropertyChanged));

        private static void EndFittingPropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {

        }
    }
}
