/*
 * Represents one entry in a path bar: a label, whether it stands for a configurator or a page, and
 * an image. Item and ItemType are dependency properties whose callbacks re-raise PropertyChanged,
 * while ImageSource is a plain field. Each item subscribes to the PropertyChanged event of
 * ConfigureSettingsClass._me. When a property there matches the PathBar pattern, the item reports
 * ItemType as changed so anything bound to it reads it again.
 */
using System.ComponentModel;
using System.Text.RegularExpressions;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Media;

namespace Engine
{
    public class XPathBarItem : FrameworkElement, INotifyPropertyChanged
    { 
        #region INotifyPropertyChanged
        public event PropertyChangedEventHandler PropertyChanged = null;

        public void NotifyPropertyChanged(string propertyName)
        {
            if (PropertyChanged != null)
            {
                PropertyChanged(this, new PropertyChangedEventArgs(propertyName));
            }
        }
        #endregion

        #region properties
        public string Item
        {
            get { return (string)GetValue(ItemProperty); }
            set { SetValue(ItemProperty, value); }
        }

        /// <summary>
        /// Defaults to an empty string; the callback forwards each change under the name Item.
        /// </summary>
        public static readonly DependencyProperty ItemProperty =
            DependencyProperty.Register("Item", typeof(string), typeof(XPathBarItem),
            new PropertyMetadata("", new PropertyChangedCallback(ItemPropertyChanged)));

        private static void ItemPropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {
            XPathBarItem me = (XPathBarItem)obj;
            me.NotifyPropertyChanged("Item");
        }

        public enum ItemTypeEnum
        {
            Configurator,
            Page
        }

        public ItemTypeEnum ItemType
        {
            get { return (ItemTypeEnum)GetValue(ItemTypeProperty); }
            set { SetValue(ItemTypeProperty, value); }
        }

        /// <summary>
        /// Defaults to Configurator, so an item built with the parameterless constructor is a
        /// configurator entry.
        /// </summary>
        public static readonly DependencyProperty ItemTypeProperty =
            DependencyProperty.Register("ItemType", typeof(ItemTypeEnum), typeof(XPathBarItem),
            new PropertyMetadata(ItemTypeEnum.Configurator, new PropertyChangedCallback(ItemTypePropertyChanged)));

        private static void ItemTypePropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {
            XPathBarItem me = (XPathBarItem)obj;
            me.NotifyPropertyChanged("ItemType");
        }

        /// <summary>
        /// Image
        /// </summary>
        public ImageSource ImageSource
        {
            get { return _imageSource; }
            // Stored in a plain field rather than a dependency property, so unlike Item it cannot
            // be the target of a binding or a style setter.
            set
            {
                _imageSource = value;
                if (PropertyChanged != null)
                {
                    NotifyPropertyChanged("ImageSource");
                }
            }
        }
        private ImageSource _imageSource = null;
        #endregion
        #region Constructor
        /// <summary>
        /// Sets the values before Initialize subscribes to the settings, and while no
        /// PropertyChanged handler exists yet, so these assignments notify no one.
        /// </summary>
        public XPathBarItem(string MyItem, ItemTypeEnum MyItemType, ImageSource MyImageSource)
        {
            Item = MyItem;
            ItemType = MyItemType;
            ImageSource = MyImageSource;
            Initialize();
        }
        public XPathBarItem()
        {
            Initialize();
        }

        /// <summary>
        /// Each item adds its own handler to ConfigureSettingsClass._me.PropertyChanged.
        /// </summary>
        private void Initialize()
        {
            //listen for changes to menu group size
            ConfigureSettingsClass._me.PropertyChanged += WizardSettingPropertyChanged;
        }
        #endregion
        #region Event Handlers
        /// <summary>
        /// if a pathbar button editor changes, change the visibility 
        /// for the path bar buttons
        /// </summary>
        /// <param name="sender"></param>
        /// <param name="e"></param>
        public void WizardSettingPropertyChanged(object sender,
            PropertyChangedEventArgs e)
        {
            // The pattern has no anchors, so it matches any property name that contains PathBar,
            // for example PathBarButtonSize.
            if (Regex.IsMatch(e.PropertyName, "PathBar*"))
            {
                if (PropertyChanged != null)
                {
                    // ItemType itself does not change; raising its name only makes bindings on
                    // ItemType evaluate again against the new settings.
                    NotifyPropertyChanged("ItemType");
                }
            }
        }

        #endregion
    }
}
