/*
 * Wraps every item that is not already an XTabItem in a new XTabItem, so generated tabs always get
 * that container type. It also exposes the shared ConfigureSettingsClass._me instance as
 * ConfigureSettings for bindings.
 */
using System.Windows;
using System.Windows.Controls;

namespace Engine
{
    public class XTabControl : TabControl
    {
        public ConfigureSettingsClass ConfigureSettings
        {
            get { return ConfigureSettingsClass._me; }
        }

        protected override DependencyObject GetContainerForItemOverride()
        {
            return new XTabItem();
        }
        protected override bool IsItemItsOwnContainerOverride(object item)
        {
            return (item is XTabItem);
        }

    }
}
