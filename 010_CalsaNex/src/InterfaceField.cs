/*
 * Declares a DependencyObject that holds a reference to a DependencyProperty together with three
 * bool flags, each stored as its own dependency property. Because they are dependency properties,
 * the values can be set in XAML or bound. Their change callbacks have empty bodies, so a change
 * reaches only bindings and whatever code reads the values.
 */
using System.Windows;
using System.Windows.Controls;

namespace CalsaNex
{
    public class InterfaceField : DependencyObject
    {
        /// <summary>
        /// There is no default in the metadata, so this property reads null until a value is set.
        /// </summary>
        public DependencyProperty DP
        {
            get
            {
                return (DependencyProperty)GetValue(DPProperty);
            }
            set
            {
                SetValue(DPProperty, value);
            }
        }
        /// <summary>
        /// Registration runs once, in the static initializer. Registering the name "DP" a second
        /// time for the same owner type would throw.
        /// </summary>
        public static readonly DependencyProperty DPProperty = DependencyProperty.Register("DP", typeof(DependencyProperty), typeof(InterfaceField), new PropertyMetadata(new PropertyChangedCallback(DPPropertyChanged)));
        private static void DPPropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {
        }

        /// <summary>
        /// The metadata makes this flag default to true, so a new instance counts as required until
        /// it is set otherwise.
        /// </summary>
        public bool RequiredInComponentConfigurator
        {
            get
            {
                return (bool)GetValue(RequiredInComponentConfiguratorProperty);
            }
            set
            {
                SetValue(RequiredInComponentConfiguratorProperty, value);
            }
        }
        public static readonly DependencyProperty RequiredInComponentConfiguratorProperty = DependencyProperty.Register("RequiredInComponentConfigurator", typeof(bool), typeof(InterfaceField), new PropertyMetadata(true, new PropertyChangedCallback(RequiredInComponentConfiguratorPropertyChanged)));
        private static void RequiredInComponentConfiguratorPropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {
        }

        /// <summary>
        /// Defaults to false. It is registered separately from CompConfigToCell, so the two
        /// directions are independent and both may be true at once.
        /// </summary>
        public bool CellToCompConfig
        {
            get
            {
                return (bool)GetValue(CellToCompConfigProperty);
            }
            set
            {
                SetValue(CellToCompConfigProperty, value);
            }
        }
        public static readonly DependencyProperty CellToCompConfigProperty = DependencyProperty.Register("CellToCompConfig", typeof(bool), typeof(InterfaceField), new PropertyMetadata(false, new PropertyChangedCallback(CellToCompConfigPropertyChanged)));
        private static void CellToCompConfigPropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {
        }

        public bool CompConfigToCell
        {
            get
            {
                return (bool)GetValue(CompConfigToCellProperty);
            }
            set
            {
                SetValue(CompConfigToCellProperty, value);
            }
        }
        public static readonly DependencyProperty CompConfigToCellProperty = DependencyProperty.Register("CompConfigToCell", typeof(bool), typeof(InterfaceField), new PropertyMetadata(false, new PropertyChangedCallback(CompConfigToCellPropertyChanged)));
        private static void CompConfigToCellPropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {
        }
    }
}
