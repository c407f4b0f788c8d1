/*
 * Tab item that exposes the shared ConfigureSettingsClass._me instance as ConfigureSettings.
 */
using System.Windows;
using System.Windows.Controls;

namespace Engine
{
    public class XTabItem : TabItem
    {
        public ConfigureSettingsClass ConfigureSettings
        {
            get
            {
                return ConfigureSettingsClass._me;
            }
        }

    }
}
