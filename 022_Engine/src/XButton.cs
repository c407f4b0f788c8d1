/*
 * A Button with a CornerRadius dependency property and a ConfigureSettings accessor for the shared
 * settings instance. The default radius is built once, when the type registers the property, as a
 * uniform radius from ConfigureSettingsClass._me.CornerRadius. Every change to CornerRadius also
 * raises PropertyChanged, so both dependency-property and INotifyPropertyChanged listeners see it.
 */
using System;
using System.ComponentModel;
using System.Windows;
using System.Windows.Controls;

namespace Engine
{
    public class XButton : Button, INotifyPropertyChanged
    {
        #region Declarations
        public event PropertyChangedEventHandler PropertyChanged;
        /// <summary>
        /// Raises PropertyChanged only when someone has subscribed.
        /// </summary>
        public void NotifyPropertyChanged(String propertyName)
        {
            if (null != PropertyChanged)
            {
                PropertyChanged(this, new System.ComponentModel.PropertyChangedEventArgs(propertyName));
            }
        }
        public ConfigureSettingsClass ConfigureSettings
        {
            get { return ConfigureSettingsClass._me; }
        }
        //This dependency property is a pixel value radious from 0 to the max.
        //eg: - in the Design xaml - CornerRadius="{Binding ElementName=x, Path=someRadex}
        public static readonly DependencyProperty CornerRadiusProperty =
        DependencyProperty.Register("CornerRadius", typeof(CornerRadius),
        typeof(XButton), new FrameworkPropertyMetadata(new CornerRadius(ConfigureSettingsClass._me.CornerRadius), new PropertyChangedCallback(CornerRadiusPropertyChanged)));

        /// <summary>
        /// Gets or sets the corner radius of the button.
        /// </summary>
        public CornerRadius CornerRadius
        {
            get { return (CornerRadius)GetValue(CornerRadiusProperty); }
            set { SetValue(CornerRadiusProperty, value); } //sets the underlying system value for CornerRadius
        }
        /// <summary>
        /// Provides for the 'Changes' made to the "CornerRadius" which updates host user control.
        /// </summary>
        private static void CornerRadiusPropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {
            // The callback is registered only on XButton's property, so the object is always an
            // XButton or a subclass.
            XButton theControl = (XButton)obj;
            theControl.NotifyPropertyChanged("CornerRadius"); //update bindings
        }

        #endregion
    }
}
