/*
 * Holds the options an application sets to shape its context menu: whether a menu is allowed at
 * all, whether copy, cut, paste and delete entries are included, and extra menu items to add.
 */
using System.Collections.Generic;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Documents;

namespace Engine
{
    /// <summary>
    /// This class has behavior that allows creating an application specific context menu
    /// Applications can have
    ///     1.) Allow copy,cut menu or not.
    /// </summary>
    public class ContextMenuClass
    {
        public bool AllowMenu = true;
        public bool IncludeCopyCut = true;
        public bool IncludePaste = true;
        public bool IncludeDelete = true;
        public List<MenuItem> ExtraContextItems = new List<MenuItem>();
    }
}
