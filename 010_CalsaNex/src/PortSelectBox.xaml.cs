/*
 * Lets the user choose a Port value from a combo box inside a grey-bordered box. Port is a
 * dependency property registered on this control with a default of Port.ManifoldPort. The
 * combo's {Binding Port} reads and writes it through the DataContext that the constructor sets to
 * the control itself.
 */
using System.ComponentModel;
using System.Windows;
using System.Windows.Controls;
using Microsoft.Win32;
using CalsaNexInterfaces;


namespace CalsaNex
{
    public partial class PortSelectBox : UserControl, INotifyPropertyChanged
    {
        #region Properties of the selected block

        #region INotifyPropertyChanged Members and Helper

        public event PropertyChangedEventHandler PropertyChanged;

        /// <summary>
        /// Raises PropertyChanged for the given name; when no handler is attached, the null check
        /// skips the call and nothing happens.
        /// </summary>
        public void NotifyPropertyChanged(string propertyName)
        {
            if (PropertyChanged != null)
            {
                PropertyChanged(this, new PropertyChangedEventArgs(propertyName));
            }
        }
        #endregion INotifyPropertyChanged Members and Helper

        //***** Port Property
        //Port Dependency Property items
        public static readonly DependencyProperty PortProperty =
            DependencyProperty.Register("Port", typeof(Port), typeof(PortSelectBox),
            new PropertyMetadata(Port.ManifoldPort, new PropertyChangedCallback(PortPropertyChanged)));

        //Port Property wrapper
        public Port Port
        {
            get { return (Port)GetValue(PortProperty); }
            set { SetValue(PortProperty, value); }
        }

        private static void PortPropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e) {
            PortSelectBox psb = (PortSelectBox)obj;
        }

        #endregion

        /// <summary>
        /// DataContext is set to the control so the inner combo box's binding finds this Port
        /// property.
        /// </summary>
        public PortSelectBox()
        {
            DataContext = this;
            this.InitializeComponent();
        }
    }
}
