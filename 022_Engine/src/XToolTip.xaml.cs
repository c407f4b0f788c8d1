/*
 * A tooltip user control exposing three string dependency properties, Title, Description and
 * ImageName, each defaulting to an empty string so bindings can read and set them. The change
 * callbacks are empty, so a new value does nothing in this class beyond the property system's own
 * notification. The constructor merges the shared resource dictionary into the control before
 * loading its XAML.
 */
using System;
using System.Windows;
using System.Windows.Controls;

namespace Engine
{
    /// <summary>
    /// Interaction logic for XToolTip.xaml
    /// </summary>
    public partial class XToolTip : UserControl
    {
        #region create DependencyProperty: Title

        public string Title
        {
            get { return (string)GetValue(TitleProperty); }
            set 
            {
                SetValue(TitleProperty, value);
            }
        }

        /// <summary>
        /// Registered under the same name as the CLR wrapper, which XAML and bindings rely on; the
        /// wrapper itself only forwards to GetValue and SetValue, so bindings bypass it.
        /// </summary>
        public static readonly DependencyProperty TitleProperty =
            DependencyProperty.Register
            (
                "Title", //Property name
                typeof(string), //Type of the property
                typeof(XToolTip), //Type of the owner
                new PropertyMetadata
                (
                    "",//Default value
                    TitlePropertyChanged //PropertyChangedCallback
                )
            );

        /// <summary>
        /// Empty callback: a Title change has no side effect here.
        /// </summary>
        private static void TitlePropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {

        }

        #endregion "Start Property: Title"

        #region create DependencyProperty: Description

        public string Description
        {
            get { return (string)GetValue(DescriptionProperty); }
            set 
            {
                SetValue(DescriptionProperty, value);
            }
        }

        public static readonly DependencyProperty DescriptionProperty =
            DependencyProperty.Register
            (
                "Description", //Property name
                typeof(string), //Type of the property
                typeof(XToolTip), //Type of the owner
                new PropertyMetadata
                (
                    "",//Default value
                    DescriptionPropertyChanged //PropertyChangedCallback
                )
            );

        private static void DescriptionPropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {

        }

        #endregion "Start Property: Description"

        #region create DependencyProperty: ImageName

        /// <summary>
        /// ImageName is kept as a plain string; nothing in this class resolves it to an image.
        /// </summary>
        public string ImageName
        {
            get { return (string)GetValue(ImageNameProperty); }
            set 
            {
                SetValue(ImageNameProperty, value);
            }
        }

        public static readonly DependencyProperty ImageNameProperty =
            DependencyProperty.Register
            (
                "ImageName", //Property name
                typeof(string), //Type of the property
                typeof(XToolTip), //Type of the owner
                new PropertyMetadata
                (
                    "",//Default value
                    ImageNamePropertyChanged //PropertyChangedCallback
                )
            );

        private static void ImageNamePropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {

        }

        #endregion "Start Property: ImageName"

        public XToolTip()
        {
            // Merged before InitializeComponent so resources referenced while the XAML loads can
            // already be found in this control's resources; XConfiguratorProperties uses the same
            // order.
            this.Resources.MergedDictionaries.Add(SharedResourceDictionaryManager._me.SharedDictionary);
            InitializeComponent();
        }
    } //Class
}
