/*
 * Models one wizard page that owns an ordered Groups collection of input-field groups, a page
 * control hosted inside ControlFrame, and user rule code for load, next and back. The rule code is
 * kept both as plain text and as an encoded string, and only the encoded form carries the kbc file
 * attribute. LoadPage, NextPage and BackPage each run the matching rule event with the root
 * configurator's RecordCommandQ switched off, and report handler exceptions through KBMessage.
 * Caption, description and viewer file come from the active field first and fall back to
 * page-level values, with localized text picked by the current UI culture. The ParentConfigurator
 * and PageControl setters detach and re-attach every group so each group sees the new owner, and
 * the tree-view members handle drag checks, reordering, context menus and cloning.
 */
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Linq;
using System.Windows;
using System.Windows.Media;
using System.Data;
using System.Windows.Controls;
using System.Windows.Documents;
using System.Windows.Media.Effects;
using System.ComponentModel;
using System.Collections.Specialized;
using System.Diagnostics;
using Microsoft.Win32;
using ACET = System.Windows.Media;
using Inventor;
using System.Windows.Threading;
using System.Threading;

namespace Engine
{
    /// <summary>
    /// Rule code, Name, Enabled and UseCustomCaption are dependency properties whose change
    /// callbacks raise PropertyChanged, while every other setting is a plain field whose setter
    /// calls NotifyPropertyChanged itself.
    /// </summary>
    [KBObject(true, true, false, new string[] { "ParentConfigurator", "Name" })]
    public class ConfiguratorPage : DependencyObject, ITreeviewInterop, IHierarchicalObject, ICodeOwner, IKBObject, INotifyPropertyChanged, INamedObject
    {
        public event PropertyChangedEventHandler PropertyChanged;
        // Central notification point; many setters and callbacks call it several times so that
        // derived properties such as Caption, ActiveFieldCaption or EncodedOnLoadPageCode refresh
        // together with the value they depend on.
        public void NotifyPropertyChanged(string propertyName)
        {
            if (PropertyChanged != null)
                PropertyChanged(this, new PropertyChangedEventArgs(propertyName));
        }

        #region "Rule Event"

        public delegate void OnLoadPageEventHandler();
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.kbc)]
        [RuleEvent("", "RuleEventOnLoadPageDesc", false)]
        public event OnLoadPageEventHandler OnLoadPage;
        public void LoadPage()
        {
            // Command recording is turned off while user rule code runs and turned back on
            // afterwards, so changes made by the handler are not recorded as user commands.
            ParentConfigurator.RootConfigurator.RecordCommandQ = false;
            try 
            {
                // A page with no subscribed handler simply does nothing here, but recording is
                // still toggled off and on.
                if (null != OnLoadPage) OnLoadPage();
            }
            catch (Exception ex)
            {
                // Handler exceptions are not rethrown; the user sees the page name, the event name
                // and the exception message, and loading carries on, so LoadPage never reports
                // failure to its caller.
                string msg = String.Format(Properties.Resources.RuleError, this.Name, "OnLoadPage", ex.Message);
                KBMessage.ShowError(msg, new string[]{Properties.Resources.OK}, ex);
            }
            ParentConfigurator.RootConfigurator.RecordCommandQ = true;
        }

        #endregion


        #region "OnLoadPageCodeProperty"
        // Holds the plain rule text. Its change callback also announces EncodedOnLoadPageCode,
        // because that property is computed from this one on every read.
        public static readonly DependencyProperty OnLoadPageCodeProperty = DependencyProperty.Register("OnLoadPageCode", typeof(string), typeof(ConfiguratorPage), new PropertyMetadata("", OnLoadPageCodePropertyChanged));
        // Marked FileTypeEnum.None; the text reaches kbc files only through EncodedOnLoadPageCode.
        [System.ComponentModel.DefaultValue("")]
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        public string OnLoadPageCode 
        {
            get { return (string)GetValue(OnLoadPageCodeProperty); }
            set { SetValue(OnLoadPageCodeProperty, value); }
        }
        static private void OnLoadPageCodePropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {
            var control = ((ConfiguratorPage)obj);
            control.NotifyPropertyChanged("OnLoadPageCode");
            control.NotifyPropertyChanged("EncodedOnLoadPageCode");
        }

        // Encoding happens on every get and decoding on every set. Assigning OnLoadPageCode in the
        // setter already fires both notifications through the change callback, so the extra
        // notification after it repeats one of them.
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.kbc)]
        [IncludeWhenNotUserDefined]
        [System.ComponentModel.DefaultValue("")]
        public virtual string EncodedOnLoadPageCode
        {
            get
            {
                return UtilityFunctions.EncodeString(OnLoadPageCode);
            }
            set
            {
                OnLoadPageCode = UtilityFunctions.DecodeString(value);
                NotifyPropertyChanged("EncodedOnLoadPageCode");
            }
        }

        #endregion

        #region "OnNextPag"

        public delegate void OnNextPageEventHandler();
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.kbc)]
        [RuleEvent("", "RuleEventOnNextPageDesc", true)]
        public event OnNextPageEventHandler OnNextPage;
        public bool NextPage()
        {
            // Only the configurator's PropertiesPage, on a top-level configurator (one whose own
            // ParentConfigurator is null), checks that ConfigurationCode is not empty. If it is
            // empty, the user gets an error and false comes back before any rule code runs.
            if (ParentConfigurator != null && ParentConfigurator.ParentConfigurator == null && Equals(ParentConfigurator.PropertiesPage, this))
            {
                if (String.IsNullOrEmpty(ParentConfigurator.ConfigurationCode.ValueAsType))
                {
                    KBMessage.ShowError(Properties.Resources.ConfigurationCodeCannotBeEmpty, new string[] { Properties.Resources.OK }, null);
                    return false;
                }
            }
            // GoToNextPage is reset to true before the handler runs, so the result reflects only
            // this call: a handler that sets it to false keeps the wizard on the page.
            GoToNextPage = true;
            ParentConfigurator.RootConfigurator.RecordCommandQ = false;
            try 
            {
                if (null != OnNextPage) OnNextPage();
            }
            catch (Exception ex)
            {
                // A throwing handler is reported and also blocks navigation by forcing
                // GoToNextPage to false, so NextPage returns false.
                string msg = String.Format(Properties.Resources.RuleError, this.Name, "OnNextPage", ex.Message);
                KBMessage.ShowError(msg, new string[] { Properties.Resources.OK }, ex);
                GoToNextPage = false;
            }
            ParentConfigurator.RootConfigurator.RecordCommandQ = true;
            
            // The returned value is whatever GoToNextPage holds after the handler, for example
            // true when no handler is attached and false when the handler vetoed or threw.
            return GoToNextPage;
        }

        #endregion

        #region "OnNextPageCodeProperty"
        // Plain OnNextPage rule text. As with the load code, the change callback also announces
        // the encoded form derived from it.
        public static readonly DependencyProperty OnNextPageCodeProperty = DependencyProperty.Register("OnNextPageCode", typeof(string), typeof(ConfiguratorPage), new PropertyMetadata("", OnNextPageCodePropertyChanged));

        [System.ComponentModel.DefaultValue("")]
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        public string OnNextPageCode
        {
            get { return (string)GetValue(OnNextPageCodeProperty); }
            set { SetValue(OnNextPageCodeProperty, value); }
        }
        static private void OnNextPageCodePropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {
            var control = ((ConfiguratorPage)obj);
            control.NotifyPropertyChanged("OnNextPageCode");
            control.NotifyPropertyChanged("EncodedOnNextPageCode");
        }

        // Marked FileTypeEnum.kbc, while OnNextPageCode is marked None. The value round-trips
        // through UtilityFunctions.EncodeString and DecodeString.
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.kbc)]
        [IncludeWhenNotUserDefined]
        [System.ComponentModel.DefaultValue("")]
        public virtual string EncodedOnNextPageCode
        {
            get
            {
                return UtilityFunctions.EncodeString(OnNextPageCode);
            }
            set
            {
                OnNextPageCode = UtilityFunctions.DecodeString(value);
                NotifyPropertyChanged("EncodedOnNextPageCode");
            }
        }

        #endregion

        #region "OnBackPageCodeProperty"
        // Plain OnBackPage rule text; its change callback also announces EncodedOnBackPageCode.
        public static readonly DependencyProperty OnBackPageCodeProperty = DependencyProperty.Register("OnBackPageCode", typeof(string), typeof(ConfiguratorPage), new PropertyMetadata("", OnBackPageCodePropertyChanged));
        [System.ComponentModel.DefaultValue("")]
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        public string OnBackPageCode 
        {
            get { return (string)GetValue(OnBackPageCodeProperty); }
            set { SetValue(OnBackPageCodeProperty, value); }
        }
        static private void OnBackPageCodePropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {
            var control = ((ConfiguratorPage)obj);
            control.NotifyPropertyChanged("OnBackPageCode");
            control.NotifyPropertyChanged("EncodedOnBackPageCode");
        }
        
        // Encoded form of OnBackPageCode, computed on each read and decoded into OnBackPageCode on
        // each write.
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.kbc)]
        [IncludeWhenNotUserDefined]
        [System.ComponentModel.DefaultValue("")]
        public virtual string EncodedOnBackPageCode
        {
            get
            {
                return UtilityFunctions.EncodeString(OnBackPageCode);
            }
            set
            {
                OnBackPageCode = UtilityFunctions.DecodeString(value);
                NotifyPropertyChanged("EncodedOnBackPageCode");
            }
        }
     
        
        #endregion

        #region "OnBackPag rule event"
        public delegate void OnBackPageEventHandler();
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.kbc)]
        [RuleEvent("", "RuleEventOnBackPageDesc", false)]
        public event OnBackPageEventHandler OnBackPage;
        public bool BackPage()
        {
            // Mirrors NextPage: GoToBackPage is reset to true, the handler may clear it, and an
            // exception forces it to false.
            GoToBackPage = true;
            Debug.Assert(false);
            ParentConfigurator.RootConfigurator.RecordCommandQ = false;
            try 
            {
                if (null != OnBackPage) OnBackPage();
            }
            catch (Exception ex)
            {
                string msg = String.Format(Properties.Resources.RuleError, this.Name, "OnBackPage", ex.Message);
                KBMessage.ShowError(msg, new string[]{Properties.Resources.OK}, ex);
                GoToBackPage = false;
            }
            ParentConfigurator.RootConfigurator.RecordCommandQ = true;
            
            return GoToBackPage;
        }
        #endregion

        #region "EnabledProperty"
        // Uses FrameworkPropertyMetadata with a default of true; the change callback only forwards
        // a PropertyChanged notification for Enabled.
        public static readonly DependencyProperty EnabledProperty = DependencyProperty.Register("Enabled", typeof(bool), typeof(ConfiguratorPage), new FrameworkPropertyMetadata(true, EnabledPropertyChanged));
        [System.ComponentModel.DefaultValue(true)]
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.Both)]
        [IncludeWhenNotUserDefined]
        public bool Enabled 
        {
            get { return (bool)GetValue(EnabledProperty); }
            set { SetValue(EnabledProperty, value); }
        }
        static private void EnabledPropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {
            var control = ((ConfiguratorPage)obj);
            control.NotifyPropertyChanged("Enabled");
        }
        #endregion

        // Set to the page's position when the ParentConfigurator setter appends it to a
        // configurator's Pages.
        int _index;
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.Both)]
        [System.ComponentModel.DefaultValue(0)]
        public int Index
        {
            get
            {
                return _index;
            }
           set
           {
               _index = value;
               NotifyPropertyChanged("Index");
           }
        }

        // Defaults to true. ValidateTarget refuses drags for pages where this is false, and
        // GetContextMenuInfo hides their menu.
        bool m_userDefined = true;
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        [System.ComponentModel.DefaultValue(true)]
        public bool UserDefined
        {
            get
            {
                return m_userDefined;
            }
            set
            {
                m_userDefined = value;
                NotifyPropertyChanged("UserDefined");

            }
        }

	
        bool m_isWatched = true;
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        public bool IsWatched
        {
            get
            {
                return m_isWatched;
            }
            set
            {
                // prev holds whether the value actually changes, so assigning the same value
                // raises no notification, unlike most setters in this class.
                bool prev = m_isWatched != value;
                m_isWatched = value;
                if (prev)
                {
                    NotifyPropertyChanged("IsWatched");
                }
            }
        }

        string m_nextPageName = "";
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.kbc)]
        [IncludeWhenNotUserDefined]
        [System.ComponentModel.DefaultValue("")]
        public string NextPageName
        {
            get
            {
                return m_nextPageName;
            }
            set
            {
                m_nextPageName = value;
                NotifyPropertyChanged("NextPageName");

            }
        }

        // Defaults to true and is reset to true at the start of every NextPage call, so a false
        // value set by a handler lasts only until the next attempt.
        bool m_goToNextPage = true;
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        [System.ComponentModel.DefaultValue(true)]
        public bool GoToNextPage
        {
            get
            {
                return m_goToNextPage;
            }
            set
            {
                m_goToNextPage = value;
                NotifyPropertyChanged("GoToNextPage");
            }
        }
        /// <summary>
        /// back page not used currently
        /// </summary>
        bool m_goToBackPage = true;
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        [System.ComponentModel.DefaultValue(true)]
        public bool GoToBackPage
        {
            get
            {
                return m_goToBackPage;
            }
            set
            {
                m_goToBackPage = value;
                NotifyPropertyChanged("GoToBackPage");
            }
        }

        bool m_skipOnNextPage = false;
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        public bool SkipOnNextPage
        {
            get
            {
                return m_skipOnNextPage;
            }
            set
            {
                m_skipOnNextPage = value;
                NotifyPropertyChanged("SkipOnNextPage");
            }
        }

        bool m_skipOnLoadPage = false;
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        public bool SkipOnLoadPage
        {
            get
            {
                return m_skipOnLoadPage;
            }
            set
            {
                m_skipOnLoadPage = value;
                NotifyPropertyChanged("SkipOnLoadPage");
            }
        }

        // The initial color and the DefaultValue attribute below repeat the same color string, so
        // a change to one must be made to the other as well.
        ACET.Color m_backColor = (ACET.Color)ACET.ColorConverter.ConvertFromString("#FF595959");
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.kbc)]
        [System.ComponentModel.DefaultValue(typeof(ACET.Color), "#FF595959")]
        public ACET.Color BackColor
        {
            get
            {
                return m_backColor;
            }
            set
            {
                m_backColor = value;
                NotifyPropertyChanged("BackColor");
            }
        }

        
        IPageControl m_pageControl;
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.kbc, 100)]
        public IPageControl PageControl
        {
            get
            {
                return m_pageControl;
            }
            set
            {
                // Groups are detached only when a previous control exists and the control really
                // changes, and re-attached only when the new control is not null. Setting the same
                // control again skips both steps but still rebuilds ControlFrame.
                bool change = !Equals(m_pageControl, value);
                Stack<ConfiguratorGroup> GroupStack = new Stack<ConfiguratorGroup>();
                if (change && m_pageControl != null)
                {
                    // Walking backwards and pushing onto a stack makes the pops below come out in
                    // the original order: for groups A, B, C the pushes are C, B, A and the pops
                    // are A, B, C.
                    for (int i = Groups.Count - 1; i >= 0; i--)
                    {
                        GroupStack.Push(Groups[i]);
                        Groups[i].ParentPage = null;
                    }
                }
                m_pageControl = value;
                if (change && value != null)
                {
                    while (GroupStack.Count > 0)
                    {
                        ConfiguratorGroup g = GroupStack.Pop();
                        g.ParentPage = this;
                    }

                }
                if (m_pageControl != null)
                {
                    m_pageControl.ParentPage = this;
                }
                // ControlFrame only ever holds the current page control, so it is emptied first
                // and the new control, if any, is added as its only child.
                ControlFrame.Children.Clear();
                if (m_pageControl != null)
                {
                    ControlFrame.Children.Add((UIElement)m_pageControl);
                }
                NotifyPropertyChanged("PageControl");
                // IsCustomPage and IncludeRuleEventsFrom both read PageControl, so they are
                // announced together with it.
                NotifyPropertyChanged("IsCustomPage");
                NotifyPropertyChanged("IncludeRuleEventsFrom");

            }
        }

        // Created once with the page and never replaced; only its Children change, through the
        // PageControl setter.
        Grid m_controlFrame = new Grid();
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        public Grid ControlFrame
        {
            get
            {
                return m_controlFrame;
            }            
        }

        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        public bool IsCustomPage
        {
            get
            {
                Debug.Assert(PageControl != null);
                // An exact type match, so a subclass of XCustomPage does not count as a custom
                // page; with no page control the result is false.
                return PageControl != null ? PageControl.GetType().Equals(typeof(XCustomPage)) : false;
            }
        }

        

        string m_note = "";
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.Both)]
        [System.ComponentModel.DefaultValue("")]
        public string Note {
            get
            {
                return m_note;
            }
            set
            {
                m_note = value;
                NotifyPropertyChanged("Note");
            }
        }

        string m_iconFilename = "";
        [IncludeWhenNotUserDefined]
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.kbc)]
        [System.ComponentModel.DefaultValue("")]
        public string IconFilename
        {
            get
            {
                return m_iconFilename;
            }
            set
            {
                m_iconFilename = value;
                // Only IconSource is announced, since the image is resolved lazily from this
                // filename; no notification for IconFilename itself is raised.
                if (null != PropertyChanged)
                {
                    NotifyPropertyChanged("IconSource");
                }
            }
        }

        // Not set by IconFilename; it is updated as a side effect each time IconSource is read.
        bool m_hasIcon = false;
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        [System.ComponentModel.DefaultValue(false)]
        public bool HasIcon
        {
            get
            {
                return m_hasIcon;
            }
            set
            {
                m_hasIcon = value;
                NotifyPropertyChanged("HasIcon");
            }
        }

        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        public ImageSource IconSource
        {
            get
            {
                if (ParentConfigurator == null)
                {
                    return null;
                }
                else
                {
                    // Resolves the file through the parent configurator at size 32 on every read.
                    // A null result clears HasIcon and a found image sets it, so binding to
                    // IconSource keeps HasIcon current.
                    ImageSource r = UtilityFunctions.GetImageFromConfigurator(ParentConfigurator, IconFilename, 32);
                    if (r == null)
                    {
                        HasIcon = false;
                        return null;
                    }
                    HasIcon = true;
                    return r;
                }
            }
        }

        string m_viewerFilename = "";
        [IncludeWhenNotUserDefined]
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.kbc)]
        [System.ComponentModel.DefaultValue("")]
        public string ViewerFilename
        {
            get
            {
                return m_viewerFilename;
            }
            set
            {
                m_viewerFilename = value;
                // The page-level file only becomes active when no focused field supplies its own
                // file, so the choice is re-evaluated whenever this changes.
                ChooseViewerFileBasedOnFocus();
                NotifyPropertyChanged("ViewerFilename");
            }
        }
        // Picks the file for the viewer: the active field's ViewerFilename when it is non-null and
        // non-empty, otherwise the page's ViewerFilename. Every call assigns ActiveViewerFilename,
        // which raises the parent's open-viewer request even if the file is unchanged.
        public void ChooseViewerFileBasedOnFocus()
        {
            if (ActiveField == null)
            {
                ActiveViewerFilename = ViewerFilename;
            }
            else if (ActiveField.ViewerFilename == null || ActiveField.ViewerFilename == "")
            {
                ActiveViewerFilename = ViewerFilename;
            }
            else
            {
                ActiveViewerFilename = ActiveField.ViewerFilename;
            }
        }

        IGenericInputField m_activeField;
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        public IGenericInputField ActiveField
        {
            get
            {
                return m_activeField;
            }
            set
            {
                // Changing focus can change the viewer file, caption and description, so all three
                // are refreshed here.
                m_activeField = value;
                ChooseViewerFileBasedOnFocus();
                NotifyPropertyChanged("ActiveField");
                NotifyPropertyChanged("ActiveFieldDescription");
                NotifyPropertyChanged("ActiveFieldCaption");
            }
        }

        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        public string ActiveFieldCaption
        {
            get
            {
                // With no focused field the page caption is shown; otherwise the field's caption
                // is shown even if it is empty.
                if (ActiveField == null)
                {
                    return Caption;
                }
                else
                {
                    return ActiveField.Caption;
                }
            }
        }

        // Registered with a coerce callback, so the stored name can differ from the assigned one
        // when the parent configurator adjusts it for uniqueness.
        public static readonly DependencyProperty NameProperty = DependencyProperty.Register("Name", typeof(string), typeof(ConfiguratorPage), new FrameworkPropertyMetadata("", NamePropertyChanged, NamePropertyCoerce));
        [System.ComponentModel.DefaultValue("")]
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.Both)]
        public string Name 
        {
            get { return (string)GetValue(NameProperty); }
            set { SetValue(NameProperty, value); }
        }
        static private void NamePropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {
            var control = ((ConfiguratorPage)obj);
            control.NotifyPropertyChanged("Name");
            // Caption and ActiveFieldCaption fall back to Name, so they are announced as well.
            control.NotifyPropertyChanged("Caption");
            control.NotifyPropertyChanged("ActiveFieldCaption");
        }
        // With a parent configurator the requested name goes through GetUniqueName with this page
        // passed in; without one, the value is kept as given. The ParentConfigurator setter
        // reassigns Name so this runs again once a parent is known.
        private static string NamePropertyCoerce(DependencyObject sender, object value)
        {
            var control = (ConfiguratorPage)sender;
            if (control.ParentConfigurator != null)
            {
                return control.ParentConfigurator.GetUniqueName(value.ToString(), control);
            }
            else
            {
                return (string)value;
            }
        }

        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        public ConfigureSettingsClass ConfigureSettings
        {
            get
            {
                // Every page returns the same shared static instance, ConfigureSettingsClass._me.
                return ConfigureSettingsClass._me;
            }
        }

        #region "CaptionProperty"
        // Switches Caption between Name and the localized captions; the callback announces every
        // property whose value depends on that choice.
        public static readonly DependencyProperty UseCustomCaptionProperty = DependencyProperty.Register("UseCustomCaption", typeof(bool), typeof(ConfiguratorPage), new FrameworkPropertyMetadata(false, UseCustomCaptionPropertyChanged));
        [System.ComponentModel.DefaultValue(false)]
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.kbc)]
        public virtual bool UseCustomCaption
        {
            get { return (bool)GetValue(UseCustomCaptionProperty); }
            set { SetValue(UseCustomCaptionProperty, value); }
        }
        static private void UseCustomCaptionPropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {
            var control = ((ConfiguratorPage)obj);
            control.NotifyPropertyChanged("UseCustomCaption");
            control.NotifyPropertyChanged("Caption");
            control.NotifyPropertyChanged("Name");
            control.NotifyPropertyChanged("ActiveFieldCaption");
        }

        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        public string Caption
        {
            get
            {
                if (!UseCustomCaption)
                {
                    return Name;
                }
                else
                {
                    // The current UI culture's three-letter ISO name is lowercased and compared
                    // exactly with each tag's Lang, so tags must hold lowercase codes to match,
                    // for example "eng" for an English UI.
                    string iso = Thread.CurrentThread.CurrentUICulture.ThreeLetterISOLanguageName.ToLower();
                    foreach (LanguageTag tag in LocalizedCaptions)
                    {
                        if (tag.Lang == iso)
                        {
                            // A matching tag with an empty value falls back to Name, as does the
                            // absence of any matching tag, so Caption is never empty unless Name
                            // is.
                            if (tag.Value == "")
                                return this.Name;
                            return tag.Value;
                        }
                    }
                }
                return Name;
            }
        }
        #endregion


        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        public string Description
        {
            get
            {
                // Same culture lookup as Caption, but the first matching tag is returned as-is
                // even when empty, and no match gives an empty string rather than any fallback.
                string iso = Thread.CurrentThread.CurrentUICulture.ThreeLetterISOLanguageName.ToLower();
                foreach (LanguageTag tag in LocalizedDescriptions)
                {
                    if (tag.Lang == iso)
                    {
                        return tag.Value;
                    }
                }
                return "";
            }
        }


        string m_activeViewerFilename = "";
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        [System.ComponentModel.DefaultValue("")]
        public string ActiveViewerFilename
        {
            get
            {
                return m_activeViewerFilename;
            }
            set
            {
                // Every assignment, including the same value, raises the parent configurator's
                // open-viewer request when a parent exists.
                m_activeViewerFilename = value;
                if (ParentConfigurator != null)
                {
                    ParentConfigurator.RaiseOpenViewerFileRequestEvent(value);
                }
                NotifyPropertyChanged("ActiveViewerFilename");
            }
        }

        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        public string ActiveFieldDescription
        {
            get
            {
                // Falls back to the page Description only when no field has focus; a focused field
                // with an empty description shows empty text.
                if (ActiveField == null)
                {
                    return Description;
                }
                return ActiveField.Description;
            }
        }

        ConfiguratorProject m_ParentConfigurator;
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        public ConfiguratorProject ParentConfigurator
        {
            get
            {
                return m_ParentConfigurator;
            }
            set
            {
                // prevset is true only when the parent actually changes; assigning the same parent
                // skips removal, renaming, re-adding and group re-attachment, but still notifies.
                bool prevset = !Object.Equals(m_ParentConfigurator, value);
                Stack<ConfiguratorGroup> GroupStack = new Stack<ConfiguratorGroup>();
                if (prevset)
                {
                    if (ParentConfigurator != null)
                    {
                        // The page is removed from the old parent's Pages before the field
                        // changes, so it never sits in two configurators' Pages at once.
                        if (ParentConfigurator.Pages.Contains(this))
                        {
                            ParentConfigurator.Pages.Remove(this);
                        }
                    }
                    // Groups are detached only when moving to a non-null parent; clearing the
                    // parent to null leaves the groups pointing at this page.
                    if (value != null)
                    {
                        for (int i = Groups.Count - 1; i >= 0; i--)
                        {
                            GroupStack.Push(Groups[i]);
                            Groups[i].ParentPage = null;
                        }
                    }
                }
                m_ParentConfigurator = value;
                if (prevset && value != null)
                {
                    // Reassigning the same name runs NamePropertyCoerce again now that the new
                    // parent is set, letting GetUniqueName adjust the name against that parent
                    // before the page is added to its Pages.
                    this.Name = this.Name;
                    value.Pages.Add(this);
                    // The page is always appended, so Index becomes the last position; for a
                    // configurator that already had three pages, Pages.Count is 4 after the add
                    // and Index is 3.
                    this.Index = value.Pages.Count - 1;

                    // Groups are re-attached only after the page is in its new parent's Pages,
                    // popping in their original order.
                    while (GroupStack.Count > 0)
                    {
                        ConfiguratorGroup g = GroupStack.Pop();
                        g.ParentPage = this;
                    }
                }

                NotifyPropertyChanged("ParentConfigurator");
            }
        }

        int m_codeLineEnd = -1;
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        [System.ComponentModel.DefaultValue(-1)]
        public virtual int CodeLineEnd
        {
            get
            {
                return m_codeLineEnd;
            }
            set
            {
                m_codeLineEnd = value;
                NotifyPropertyChanged("CodeLineEnd");

            }
        }

        int m_codeLineStart = -1;
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        [System.ComponentModel.DefaultValue(-1)]
        public virtual int CodeLineStart
        {
            get
            {
                return m_codeLineStart;
            }
            set
            {
                m_codeLineStart = value;
                NotifyPropertyChanged("CodeLineStart");

            }
        }

        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        public ICodeOwner IncludeRuleEventsFrom
        {
            get
            {
                // Rule events of the page control are offered together with this page's events;
                // the PageControl setter announces this property whenever the control changes.
                return PageControl;
            }
        }

        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        public IHierarchicalObject RootParent
        {
            get
            {
                return ParentConfigurator;
            }
        }

        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        public INotifyChildrenChanged HierarchicalChildren
        {
            get
            {
                // Children, Children2 and HierarchicalChildren all return the same Groups
                // collection, so the tree shows groups directly below the page.
                return Groups;
            }
        }
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        public ITreeviewInterop Parent
        {
            get
            {
                return ParentConfigurator;
            }
            set
            {
                // A null value or a value whose type has no base type is accepted, as is one whose
                // immediate base type is ConfiguratorProject; any other value asserts in debug
                // builds and leaves the parent unchanged. Setting null removes the page from its
                // current configurator's Pages.
                if (value != null && value.GetType().BaseType != null && !value.GetType().BaseType.Equals(typeof(ConfiguratorProject)))
                {
                    Debug.Assert(false, "trying to set the treeview parent of a page to something other than a configurator");
                }
                else
                {
                    ParentConfigurator = (ConfiguratorProject)value;
                }
            }
        }

        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        public object Children
        {
            get
            {
                return Groups;
            }
        }
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        public object Children2
        {
            get
            {
                return Groups;
            }
        }

        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        public ImageSource TreeViewIconSource
        {
            get
            {
                // A fixed 16-pixel image looked up without a configurator, so every page shows the
                // same tree icon.
                return UtilityFunctions.GetImageFromConfigurator(null, "PAGE.png", 16);
            }
        }


        bool m_isSelected = false;
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        public bool IsSelected
        {
            get
            {
                return m_isSelected;
            }
            set
            {
                m_isSelected = value;
                NotifyPropertyChanged("IsSelected");
            }
        }

        bool m_isExpanded = true;
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        public bool IsExpanded
        {
            get
            {
                return m_isExpanded;
            }
            set
            {
                m_isExpanded = value;
                NotifyPropertyChanged("IsExpanded");
            }
        }


        bool m_largeEditMode = false;
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        public bool LargeEditMode
        {
            get
            {
                return m_largeEditMode;
            }
            set
            {
                m_largeEditMode = value;
                NotifyPropertyChanged("LargeEditMode");
                // Large edit mode is pushed up to the parent configurator, so switching it on one
                // page switches it for the whole tree branch above.
                if (Parent != null)
                {
                    Parent.LargeEditMode = value;
                }
            }
        }
        //Raised by the context menu code in treeview.  
        //The object raises this event to determine if it should be deleted.  
        //Return true to delete
        //Return false to cancel.
        public bool BeforeDelete()
        {
            // Pages never refuse deletion from the tree context menu.
            return true;
        }       

        //Verifies that the drop is allowed
        public TreeviewDragTypeEnum ValidateTarget(ITreeviewInterop Target)
        {
            // Rules in order: no target or a page not defined by the user gives None; a
            // user-defined page target gives NextTo and a non-user-defined one gives None; a
            // target whose immediate base type is ConfiguratorProject gives Into; anything else
            // gives None. The page check uses an exact type match, so subclasses of
            // ConfiguratorPage fall through to None.
            if (Target == null)
            {
                return TreeviewDragTypeEnum.None;
            }
            else if (!UserDefined)
            {
                return TreeviewDragTypeEnum.None;
            }
            else if (Target.GetType().Equals(typeof(ConfiguratorPage)))
            {
                if (((ConfiguratorPage)Target).UserDefined)
                {
                    return TreeviewDragTypeEnum.NextTo;
                }
                else
                {
                    return TreeviewDragTypeEnum.None;
                }
            }
            else if (Target.GetType().BaseType != null && Target.GetType().BaseType.Equals(typeof(ConfiguratorProject)))
            {
                return TreeviewDragTypeEnum.Into;
            }
            return TreeviewDragTypeEnum.None;
        }

        //Called after drop has occurred and after validate drop indicates that a drop is possible
		public void MoveAbove(ITreeviewInterop target)
		{
			if (Parent != null && target != null && target.Parent != null)
			{
                // Dropping onto a page of another configurator first reparents this page, which
                // appends it to the end of that configurator's Pages before the reorder below.
                if (!Parent.Equals(target.Parent))
                {
                    Parent = target.Parent;
                }
                Debug.Assert(Parent.Equals(target.Parent), "parents should be the same");
                // If reparenting was refused by the Parent setter, the move stops here and the
                // order is left as it was.
                if (!Parent.Equals(target.Parent))
                {
                    return;
                }

                int idx = ParentConfigurator.Pages.IndexOf(this);
                int targIdx = ParentConfigurator.Pages.IndexOf((ConfiguratorPage)target);
                int moveInto = 0;
                // Pages.Move removes the item and then inserts it, so when moving down the target
                // shifts up by one. For pages P0..P3 with this at 0 and the target at 3, moveInto
                // is 2, giving P1, P2, P0, P3; moving P3 above P1 uses index 1, giving P0, P3, P1,
                // P2.
                if (idx < targIdx)
                {
                    moveInto = targIdx - 1;
                }
                else
                {
                    moveInto = targIdx;
                }
                // When the page is already directly above the target, for example at index 1 with
                // the target at 2, moveInto equals idx and no move is made.
                if (moveInto != idx)
                {
                    ParentConfigurator.Pages.Move(idx, moveInto);
                }
			}
		}
        
        public void FinishedCreating()
        {
        }

        //Gets the right click context menu info.  
        //AllowMenu indicates if the menu should be shown at all
        //ExtraContextItems allows the object to add other menu
        public ContextMenuClass GetContextMenuInfo()
        {

            ContextMenuClass ret = new ContextMenuClass();
            // The menu is allowed only for user-defined pages, although the add-group item is
            // always built.
            ret.AllowMenu = UserDefined;

            MenuItem add = new MenuItem();
            add.Header = Properties.Resources.AddGroup;
            add.Click  += AddGroupMenuItemClicked;
            ret.ExtraContextItems.Add(add);
            
            return ret;
        }
        ContextMenuClass ITreeviewInterop.GetContextMenuInfo2()
        {
            return GetContextMenuInfo();
        }
        public void AddGroupMenuItemClicked(object sender, RoutedEventArgs e)
        {
            AddGroup();
        }
        // Only constructs a ConfiguratorGroup with this page as its argument; the Groups
        // collection is not touched in this method, and AddNewGroup does the same.
        public ConfiguratorGroup AddGroup()
        {
            return new ConfiguratorGroup(this);
        }


        public ITreeviewInterop Clone(ITreeviewInterop newParent)
        {
            if (newParent.GetType().BaseType != null)
            {
                Debug.Assert(newParent.GetType().BaseType.Equals(typeof(ConfiguratorProject)));
            }
            // The constructor sets the parent, so the clone is appended to newParent's Pages and
            // its name goes through GetUniqueName before any other property is copied.
            ConfiguratorPage ret = new ConfiguratorPage((ConfiguratorProject)newParent);
            // The page control is cloned with the new page as argument and then assigned, which
            // places it in the clone's ControlFrame and sets its ParentPage to the clone.
            ret.PageControl = PageControl.Clone(ret);
            // Rule code is copied through the encoded properties, which decode into the clone's
            // plain rule text.
            ret.EncodedOnLoadPageCode = this.EncodedOnLoadPageCode;
            ret.EncodedOnNextPageCode = this.EncodedOnNextPageCode;
            // Each group is cloned with the new page as argument; nothing is added to the clone's
            // Groups in this loop.
            foreach (ConfiguratorGroup source in Groups)
            {
                ConfiguratorGroup newFunc = (ConfiguratorGroup)source.Clone(ret);
            }

            ret.HasIcon = this.HasIcon;
            ret.IconFilename = this.IconFilename;
            // Localized tags are cloned one by one rather than sharing the collections, so editing
            // the copy's captions or descriptions leaves the source unchanged.
            foreach (LanguageTag tag in LocalizedCaptions)
            {
                ret.LocalizedCaptions.Add((LanguageTag)tag.Clone());
            }
            foreach (LanguageTag tag in LocalizedDescriptions)
            {
                ret.LocalizedDescriptions.Add((LanguageTag)tag.Clone());
            }
            
            ret.NextPageName = this.NextPageName;
            ret.Note = this.Note;
            ret.UseCustomCaption = this.UseCustomCaption;
            ret.UserDefined = this.UserDefined;
            // Assigning ViewerFilename also runs ChooseViewerFileBasedOnFocus on the clone, which
            // raises the new parent's open-viewer request.
            ret.ViewerFilename = this.ViewerFilename;


            return ret;
        }
        #region "LocalizedDescription"
        // Initialize subscribes to this instance's collection and item events; the setter replaces
        // the instance without subscribing to the new one.
        ObservableCollectionItemEvents<LanguageTag> m_localizedDescriptions = new ObservableCollectionItemEvents<LanguageTag>();
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.kbc)]
        public virtual ObservableCollectionItemEvents<LanguageTag> LocalizedDescriptions
        {
            get
            {
                return m_localizedDescriptions;
            }
            set
            {
                m_localizedDescriptions = value;
                NotifyPropertyChanged("LocalizedDescriptions");
            }
        }

        #endregion

        #region "LocalizedCaptions"
        ObservableCollectionItemEvents<LanguageTag> m_localizedCaptions = new ObservableCollectionItemEvents<LanguageTag>();
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.kbc)]
        public virtual ObservableCollectionItemEvents<LanguageTag> LocalizedCaptions
        {
            get
            {
                return m_localizedCaptions;
            }
            set
            {
                m_localizedCaptions = value;
                NotifyPropertyChanged("LocalizedCaptions");
            }
        }
        #endregion

        // Exposed read-only, so the collection instance lives as long as the page. Pages reach its
        // groups through PageControl and ParentConfigurator changes, and field lookups walk it in
        // order.
        ObservableCollectionIHierarchicalObject<ConfiguratorGroup> m_groups = new ObservableCollectionIHierarchicalObject<ConfiguratorGroup>(true);
        /// <summary>
        /// Group contains the fields for a page.  
        /// </summary>
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.Both, 200)]
        [IncludeWhenNotUserDefined] 
        public ObservableCollectionIHierarchicalObject<ConfiguratorGroup> Groups
        {
            get
            {
                return m_groups;
            }
        }

        /// <summary>
        /// constructor
        /// </summary>
        /// <param name="parentConfigurator">The parent and owner of this page</param>
        /// <param name="name">Name</param>
        public ConfiguratorPage(ConfiguratorProject parentConfigurator, string name)
        {
            // Name is set before the parent, so coercion keeps it unchanged here; the
            // ParentConfigurator setter then reassigns it so the parent can make it unique.
            Name = name;
            ParentConfigurator = parentConfigurator; //sets the parent property
            Initialize();
        }

        public ConfiguratorPage(ConfiguratorProject parentConfigurator)
        {
            // Reassigns the current default name before a parent exists, so it stays unchanged
            // until the ParentConfigurator setter runs coercion against the parent.
            Name = Name;
            ParentConfigurator = parentConfigurator; //sets the parent property
            Initialize();
        }

        void Initialize()
        {
            // Adding, removing or editing a tag refreshes Caption, Description and the related
            // active-field properties without the tag having to know about the page.
            LocalizedCaptions.CollectionChanged += new NotifyCollectionChangedEventHandler(LocalizedCaptions_CollectionChanged);
            LocalizedCaptions.ItemChanged += new ObservableCollectionItemEvents<LanguageTag>.ItemChangedDelagate(LocalizedCaptions_ItemChanged);

            LocalizedDescriptions.CollectionChanged += new NotifyCollectionChangedEventHandler(LocalizedDescriptions_CollectionChanged);
            LocalizedDescriptions.ItemChanged += new ObservableCollectionItemEvents<LanguageTag>.ItemChangedDelagate(LocalizedDescriptions_ItemChanged);
        }

        public void OnConfiguratorDoneInitializing()
        {
        }

        void LocalizedDescriptions_CollectionChanged(object sender, NotifyCollectionChangedEventArgs e)
        {
            RefreshLocalizedDescriptions();
        }
        void LocalizedDescriptions_ItemChanged(LanguageTag item, string PropertyName)
        {
            RefreshLocalizedDescriptions();
        }
        // Description itself is not announced, only ActiveFieldDescription and the collection, so
        // bindings to Description alone do not refresh on tag changes.
        void RefreshLocalizedDescriptions()
        {
            NotifyPropertyChanged("ActiveFieldDescription");
            NotifyPropertyChanged("LocalizedDescriptions");
        }

        void LocalizedCaptions_CollectionChanged(object sender, NotifyCollectionChangedEventArgs e)
        {
            RefreshLocalizedCaptions();
        }
        void LocalizedCaptions_ItemChanged(LanguageTag item, string PropertyName)
        {
            RefreshLocalizedCaptions();
        }
        // Caption and ActiveFieldCaption are announced because both are computed from the tags on
        // each read.
        void RefreshLocalizedCaptions()
        {
            NotifyPropertyChanged("Caption");
            NotifyPropertyChanged("ActiveFieldCaption");
            NotifyPropertyChanged("LocalizedCaptions");
        }



        //Called when the page is being shown
        public void Activate()
        {
            // Re-running the viewer choice raises the parent's open-viewer request, so showing a
            // page reopens its viewer file even if it has not changed.
            ChooseViewerFileBasedOnFocus();
        }

        public IGenericInputField GetInputField(string fieldName)
        {
            // Groups are searched in order and the first group whose Fields.Items contains the key
            // wins, so a name repeated in two groups always resolves to the earlier group. No
            // match gives null.
            foreach (ConfiguratorGroup grp in Groups)
            {
                if (grp.Fields.Items.ContainsKey(fieldName))
                {
                    return grp.Fields.Items[fieldName];
                }
            }
            return null;
        }

        public object GetFieldValue(string fieldName)
        {
            IGenericInputField f = GetInputField(fieldName);
            if (f != null)
            {
                return f.Value;
            }
            else
            {
                // A missing field is reported to the user and null is returned, which callers
                // cannot tell apart from a field whose value is null.
                KBMessage.Show(Properties.Resources.CouldNotFindField + " '" + fieldName + "'");
                return null;
            }
        }

        public ObservableCollection<IGenericInputField> GetAllInputFieldsAsObservableCollection()
        {
            // Flattens fields in group order and then field order into a new collection; later
            // changes to Groups or Fields are not reflected in the returned collection.
            var ret = (from g in Groups from f in g.Fields select f);
            ObservableCollection<IGenericInputField> i = new ObservableCollection<IGenericInputField>();
            foreach (var item in ret)
            {
                i.Add(item);
            }
            return i;
        }

        public List<IGenericInputField> GetAllInputFieldsAsList()
        {
            return (from g in Groups from f in g.Fields select f).ToList();
        }


        public void SetFieldValue(string fieldName, object value)
        {
            IGenericInputField f = GetInputField(fieldName);
            if (f != null)
            {
                f.Value = value;
            }
            else
            {
                // A missing field shows a message and the value is dropped; SetFieldValueSilent
                // below drops it without a message.
                KBMessage.Show(Properties.Resources.CouldNotFindField + " '" + fieldName + "'");
            }

        }
        public void SetFieldValueSilent(string fieldName, object value)
        {
            IGenericInputField f = GetInputField(fieldName);
            if (f != null)
            {
                f.Value = value;
            }

        }

        public ConfiguratorGroup AddNewGroup()
        {
            // Same as AddGroup: it only constructs the group with this page as argument and
            // returns it.
            return new ConfiguratorGroup(this);
        }

    }
}
