/*
 * Shows the chain of nested configurators and pages that leads to the current page, as
 * XPathBarItem entries in a ListBox. UpdatePathBar rebuilds PathBarItems from a page, and AddNests
 * climbs through the parent configurators, each time putting the calling page and its configurator
 * in front. Every change to the collection raises PropertyChanged for PathBarItems. A style in the
 * XAML wires a mouse press on any item to PathBarItem_MouseDown, which passes it on through
 * PathBarItemMouseDown.
 */
using System.Collections.ObjectModel;
using System.Windows;
using System.Windows.Input;
using System.Windows.Controls;
using System.ComponentModel;

namespace Engine
{
    /// <summary>
    /// Interaction logic for XPathBar.xaml
    /// </summary>
    public partial class XPathBar : UserControl, INotifyPropertyChanged
    {
        /// <summary>
        /// Subscribers receive the XPathBarItem that was pressed.
        /// </summary>
        public delegate void PathBarItemMouseDownEventHandler(XPathBarItem xPathBarItem);
        public event PathBarItemMouseDownEventHandler PathBarItemMouseDown;

        #region INotifyPropertyChanged implementation

        public event PropertyChangedEventHandler PropertyChanged;
        public void NotifyPropertyChanged(string propertyName)
        {
		    if (PropertyChanged != null)
                PropertyChanged(this, new PropertyChangedEventArgs(propertyName));
        }
        #endregion //INotifyPropertyChanged implementation

        /// <summary>
        /// Allow subordinates to access some stuff easily
        /// </summary>
        public ConfigureSettingsClass ConfigureSettings
        {
            get
            {
                return ConfigureSettingsClass._me;
            }
        }


        /// <summary>
        /// This collection should always reflect the current state of the app. It's just easier this way.
        /// 
        /// Bind the ListBox to this collection...
        /// 
        /// </summary>
        ObservableCollection<XPathBarItem> _pathBarItems = new ObservableCollection<XPathBarItem>();
        public ObservableCollection<XPathBarItem> PathBarItems { get { return _pathBarItems; } }


        public XPathBar()
        {
            // The shared dictionary is merged before InitializeComponent so that resource lookups
            // made while the XAML loads can find it.
            this.Resources.MergedDictionaries.Add(SharedResourceDictionaryManager._me.SharedDictionary);
            InitializeComponent();

            // so we can update the XPathBar when things change in the collection
            PathBarItems.CollectionChanged += new System.Collections.Specialized.NotifyCollectionChangedEventHandler(PathBarItemsChanged);
        }

        private void PathBarItemsChanged(object sender, System.Collections.Specialized.NotifyCollectionChangedEventArgs e)
        {
            NotifyPropertyChanged("PathBarItems");
        }

        /// <summary>
        /// The EventSetter in the control's style attaches this handler to every XPathBarItem, so
        /// sender is always the pressed item and the cast holds.
        /// </summary>
        private void PathBarItem_MouseDown(object sender, MouseButtonEventArgs e)
        {
            if (null != PathBarItemMouseDown)
            {
                PathBarItemMouseDown((XPathBarItem)sender);
            }
        }

        /// <summary>
        /// Items are always inserted at index 0, so the item inserted last ends up first. Take page
        /// P in configurator C2, where C2 was called from page P1 of root configurator C1. The list
        /// grows from [P] to [C2, P], then AddNests makes it [P1, C2, P] and finally [C1, P1, C2,
        /// P]. A null page leaves the bar empty after the Clear.
        /// </summary>
        public void UpdatePathBar(ConfiguratorPage CurrentPage)
        {
            PathBarItems.Clear();

            XPathBarItem newItem;
            if (CurrentPage != null)
            {
                newItem = new XPathBarItem(CurrentPage.Caption, XPathBarItem.ItemTypeEnum.Page, CurrentPage.IconSource);
                PathBarItems.Insert(0, newItem);

                newItem = new XPathBarItem(CurrentPage.ParentConfigurator.Name, XPathBarItem.ItemTypeEnum.Configurator, null);
                PathBarItems.Insert(0, newItem);

                AddNests(CurrentPage.ParentConfigurator);
            }
        }

        /// <summary>
        /// The caller has already inserted configProject itself; this adds the page it was called
        /// from and its parent, then recurses one level up. It stops at the first configurator
        /// whose ParentConfigurator is null.
        /// </summary>
        private void AddNests(ConfiguratorProject configProject)
        {
            XPathBarItem newItem;
            if (configProject.ParentConfigurator != null)
            {
                newItem = new XPathBarItem(configProject.CallingPage.Caption, XPathBarItem.ItemTypeEnum.Page, configProject.CallingPage.IconSource);
                PathBarItems.Insert(0, newItem);

                newItem = new XPathBarItem(configProject.ParentConfigurator.Name, XPathBarItem.ItemTypeEnum.Configurator, null);
                PathBarItems.Insert(0, newItem);

                AddNests(configProject.ParentConfigurator);


            }
        }

    }
}
