/*
 * Hosts a configurator page as a stack of field controls: Children exposes spProperties.Children
 * directly, so adding or removing controls there changes what the page shows. The constructor that
 * takes a page links both ways through ParentPage and the page's PageControl. Both constructors
 * merge the shared resources and point DataContext at the control before loading the XAML. Name
 * and UserDefined come from the parent page, and changes are reported through PropertyChanged.
 */
using System;
using System.ComponentModel;
using System.Diagnostics;
using System.Linq;
using System.Windows;
using System.Windows.Controls;
using System.Resources;
using System.Windows.Controls.Primitives;

namespace Engine
{
    /// <summary>
    /// Interaction logic for XPageOld.xaml
    /// This page control contains an ordered collection of FieldControls. It is 
    /// different from the XPage in that it these controls are in a StackPanel instead
    /// of a TabControl.
    /// </summary>
    [KBObject(true, true, false, new string[] { "ParentPage" })]
    public partial class XPageOld : System.Windows.Controls.UserControl, IPageControl, INotifyPropertyChanged
    {
        #region Create and attach
        ///<summary>
        ///Constructor for XPageOld objects.
        ///</summary>
        ///<param name="parentPage">The ConfiguratorPage that this control is attached to.</param>
        public XPageOld(ConfiguratorPage parentPage)
        {
            this.Resources.MergedDictionaries.Add(SharedResourceDictionaryManager._me.SharedDictionary);
            // DataContext is the control itself, so XAML bindings resolve against its own
            // properties.
            this.DataContext = this;
            Debug.Assert(parentPage != null);

            // The page reaches this control through PageControl, and Name and UserDefined read
            // back through ParentPage.
            ParentPage = parentPage;
            ParentPage.PageControl = this;

            InitializeComponent();
        }

        ///<summary>
        ///Constructor for XPageOld objects.
        ///</summary>
        public XPageOld()
        {
            this.Resources.MergedDictionaries.Add(SharedResourceDictionaryManager._me.SharedDictionary);
            this.DataContext = this;
            InitializeComponent();
        }

        // -1 is the default for both markers; setters notify even when the value is unchanged.
        private int m_codeLineEnd = -1;
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        [System.ComponentModel.DefaultValue(-1)]
        public virtual int CodeLineEnd
        {
            get { return m_codeLineEnd; }
            set
            {
                m_codeLineEnd = value;
                this.NotifyPropertyChanged("CodeLineEnd");
            }
        }

        private int m_codeLineStart = -1;
        [System.ComponentModel.DefaultValue(-1)]
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        public virtual int CodeLineStart
        {
            get { return m_codeLineStart; }
            set
            {
                m_codeLineStart = value;
                this.NotifyPropertyChanged("CodeLineStart");
            }
        }

        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        public ICodeOwner IncludeRuleEventsFrom
        {
            get
            {
                return null;
            }
        }

        // Follows the parent page and is false without one; assigned values are discarded.
        public bool UserDefined
        {
            get
            {
                if (ParentPage != null)
                {
                    return ParentPage.UserDefined;
                }
                else
                {
                    return false;
                }
            }
            set
            {
            }
        }
        #endregion

        #region Properties

        ///<summary>
        ///DependencyProperty for the ParentPage property.
        ///</summary>
        public static readonly DependencyProperty ParentPageProperty =
       DependencyProperty.Register("ParentPage", typeof(ConfiguratorPage), typeof(XPageOld),
       new FrameworkPropertyMetadata(new PropertyChangedCallback(ParentPagePropertyChanged)));
        ///<summary>
        ///ParentPage is the page this control is mapped to. 
        ///</summary>
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        public ConfiguratorPage ParentPage
        {
            get { return (ConfiguratorPage)GetValue(ParentPageProperty); }
            set { SetValue(ParentPageProperty, value); }
        }
        // Bridges the dependency property to INotifyPropertyChanged under the name ParentPage.
        private static void ParentPagePropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {
            XPageOld theXPage = (XPageOld)obj;
            theXPage.NotifyPropertyChanged("ParentPage");
        }

        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        public System.Windows.Controls.UIElementCollection Children
        {
            // Not a copy: this is the panel's live collection, kept in display order.
            get { return spProperties.Children; }
        }

        #endregion

        #region Methods
        public IPageControl Clone(ConfiguratorPage newParentPage)
        {
            // Builds a fresh control for the new page; the current children are not carried over.
            return new XPageOld(newParentPage);
        }


        #endregion

        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        public ConfigureSettingsClass ConfigureSettings
        {
            get
            {
                // Every page returns the same shared ConfigureSettingsClass._me instance.
                return ConfigureSettingsClass._me;
            }
        }

        #region Name property to create control Property

        [System.ComponentModel.DefaultValue("")]
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        public string Name
        {
            get
            {
                // A page named Options gives OptionsControl; without a page the name is empty.
                if (ParentPage != null)
                {
                    return ParentPage.Name + "Control";
                }
                else
                {
                    return "";
                }
            }
            //just to make the rule dialog happy, not really needed.
            set
            {
            }
        }
        #endregion

        #region Project explorer methods
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        public bool IsWatched
        {
            get { return m_isWatched; }
            set
            {
                // Notifies only on a real change; the value starts as true.
                var hasChanged = !Object.Equals(m_isWatched, value);
                m_isWatched = value;

                if (hasChanged)
                {
                    this.NotifyPropertyChanged("IsWatched");
                }
            }
        }

        private bool m_isWatched = true;
        #endregion
        public event PropertyChangedEventHandler PropertyChanged;
        public void NotifyPropertyChanged(string propertyName)
        {
            // Nothing is raised when no listener is attached.
            if (PropertyChanged != null)
                PropertyChanged(this, new PropertyChangedEventArgs(propertyName));
        }
    }
}
