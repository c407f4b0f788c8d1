/*
 * A toggle button with a CornerRadius dependency property whose default comes from the shared
 * settings object. It raises its own PropertyChanged event whenever that value changes. The
 * settings are read through the static ConfigureSettingsClass._me, both for the property default
 * and for the ConfigureSettings accessor.
 */
using System;
using System.Windows;
using System.Windows.Controls;
using System.ComponentModel;

namespace Engine
{
    /// <summary>
    /// Custom Toggle Button class added so that we could centralize styling across all toggle buttons 
    /// in the UI. The fewer shared resources used in the UI, the faster the initialization is.
    /// </summary>
    public class XToggleButton : System.Windows.Controls.Primitives.ToggleButton
    {
        #region INotifyPropertyChanged Members
        public event PropertyChangedEventHandler PropertyChanged;

        public void NotifyPropertyChanged(String propertyName)
        {
            if (null != PropertyChanged)
            {
                PropertyChanged(this, new PropertyChangedEventArgs(propertyName));
            }
        }

        /// <summary>
        /// Forwards to the string overload with the registered property name, so both overloads
        /// raise the same event.
        /// </summary>
        public void NotifyPropertyChanged(DependencyProperty property)
        {
            NotifyPropertyChanged(property.Name);
        }
        #endregion

        #region Properties
        /// <summary>
        /// Gets the singleton settings instance
        /// </summary>
        public ConfigureSettingsClass ConfigureSettings
        {
            get { return ConfigureSettingsClass._me; }
        }

        /// <summary>
        /// The default is read from ConfigureSettingsClass._me only once, when this static field
        /// initializes. Later changes to that setting do not alter the default for existing or new
        /// buttons.
        /// </summary>
        public static readonly DependencyProperty CornerRadiusProperty =
            DependencyProperty.Register("CornerRadius", typeof(CornerRadius), typeof(XToggleButton), new FrameworkPropertyMetadata(new CornerRadius(ConfigureSettingsClass._me.CornerRadius), new PropertyChangedCallback(CornerRadiusPropertyChanged)));
        public CornerRadius CornerRadius
        {
            get { return (CornerRadius)GetValue(CornerRadiusProperty); }
            set { SetValue(CornerRadiusProperty, value); }
        }
        private static void CornerRadiusPropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {
            XToggleButton xToggleButton = (XToggleButton)obj;
            xToggleButton.NotifyPropertyChanged("CornerRadius");
        }
        #endregion
    }
}
