/*
 * A ListBoxItem that adds read access to the shared ConfigureSettingsClass._me instance.
 */
using System.Windows;
using System.Windows.Controls;
using ACadComExtender.Interop;

namespace Engine
{
    public class XListBoxItem : ListBoxItem
    {
        #region Declarations
        public ConfigureSettingsClass ConfigureSettings
        {
            get { return ConfigureSettingsClass._me; }
        }

        #endregion
    }
}
