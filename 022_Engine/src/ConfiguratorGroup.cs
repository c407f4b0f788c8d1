/*
 * Models one group of input fields on a configurator page as a WPF DependencyObject. Every
 * property change, whether from a dependency-property callback or a plain setter, is re-raised
 * through NotifyPropertyChanged for bindings and the designer tree. Construction runs Initialize,
 * which sets the name, creates the XGroup view, attaches to the page through the ParentPage setter
 * and hooks the field and caption collections. The ParentPage setter keeps page, page canvas and
 * fields in step: it leaves the old page, lifts the fields off, joins the new page, makes the name
 * unique and hands the fields back. Enabled decides which settings-object brushes are bound, and
 * the tree-interop members handle cloning, drop validation, reordering and the context menu.
 */
#region
using System;
using System.Collections.Generic;
using System.Collections.Specialized;
using System.ComponentModel;
using System.Diagnostics;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Data;
using Engine.Properties;
using Colors = System.Windows.Media.Colors;
using Controls = System.Windows.Controls;
using DataFormats = System.Windows.DataFormats;
using DragEventArgs = System.Windows.DragEventArgs;
using IDataObject = System.Windows.IDataObject;
using ImageSource = System.Windows.Media.ImageSource;
#endregion
// ReSharper disable ExplicitCallerInfoArgument
namespace Engine {
    [KBObject(true, true, false, new string[] { "ParentPage", "Name" }, "", "", "")]
    public class ConfiguratorGroup : DependencyObject, ITreeviewInterop, IHierarchicalObject, ICodeOwner {
        #region Declarations
        // Name defaults to an empty string. Its callback raises both Name and Caption, and its
        // coerce callback runs on every set to keep the name unique within the parent
        // configurator.
        public static readonly DependencyProperty NameProperty = DependencyProperty.Register("Name", typeof(string), typeof(ConfiguratorGroup), new FrameworkPropertyMetadata("", NamePropertyChanged, NamePropertyCoerce));
        public static readonly DependencyProperty UseCustomCaptionProperty = DependencyProperty.Register("UseCustomCaption", typeof(bool), typeof(ConfiguratorGroup), new FrameworkPropertyMetadata(false, UseCustomCaptionPropertyChanged));
        // Enabled defaults to true, so the callback that rebinds the colours does not run at
        // construction; Initialize binds them itself.
        public static readonly DependencyProperty EnabledProperty = DependencyProperty.Register("Enabled", typeof(bool), typeof(ConfiguratorGroup), new FrameworkPropertyMetadata(true, EnabledPropertyChanged));
        public static readonly DependencyProperty VisibleProperty = DependencyProperty.Register("Visible", typeof(bool), typeof(ConfiguratorGroup), new FrameworkPropertyMetadata(true, VisiblePropertyChanged));
        public static readonly DependencyProperty CollapsedProperty = DependencyProperty.Register("Collapsed", typeof(bool), typeof(ConfiguratorGroup), new FrameworkPropertyMetadata(false, CollapsedPropertyChanged));
        // GroupBrushProperty has no default value; it gets its value only from the binding that
        // SwitchGroupColorsBasedOnEnabled places on it.
        public static readonly DependencyProperty GroupBrushProperty =
            DependencyProperty.Register("GroupBrush", typeof(System.Windows.Media.Brush), typeof (ConfiguratorGroup), new FrameworkPropertyMetadata(GroupBrushPropertyChanged));
        public static readonly DependencyProperty GroupForegroundProperty =
            DependencyProperty.Register("GroupForeground", typeof(System.Windows.Media.Brush), typeof(ConfiguratorGroup), new FrameworkPropertyMetadata(GroupForegroundPropertyChanged));
        #endregion

        #region INotifyPropertyChanged Members
        // Raised for plain fields and dependency properties alike, so one event reports every
        // change on the group.
        public event PropertyChangedEventHandler PropertyChanged;

        // Does nothing when no handler is attached, so early calls during construction are
        // harmless.
        public void NotifyPropertyChanged(string propertyName) {
            if (PropertyChanged != null) {
                PropertyChanged(this, new PropertyChangedEventArgs(propertyName));
            }
        }
        #endregion

        // Both constructors go through Initialize. This one leaves the name empty until the caller
        // sets it.
        public ConfiguratorGroup(ConfiguratorPage parentPage) {
            Initialize(parentPage, "");
        }

        public ConfiguratorGroup(ConfiguratorPage parentPage, string name) {
            Initialize(parentPage, name);
        }

        // Order matters here. Name is set while ParentPage is still null, so its coercion passes
        // the value through unchanged. The ParentPage setter later repeats the assignment, which
        // makes the name unique. GroupControl must exist before ParentPage is set so that the
        // setter can place it on the page canvas.
        private void Initialize(ConfiguratorPage parentPage, string name) {
            Name = name;
            GroupControl = new XGroup(this);
            Debug.Assert(parentPage != null);
            ParentPage = parentPage;
            // These handlers go on the collection instances created by the field initializers.
            LocalizedCaptions.CollectionChanged += LocalizedCaptions_CollectionChanged;
            LocalizedCaptions.ItemChanged += LocalizedCaptions_ItemChanged;
            Fields.CollectionChanged += Fields_CollectionChanged;
            // Needed because the Enabled callback does not fire for the default value, so
            // otherwise no colour binding would exist.
            SwitchGroupColorsBasedOnEnabled();
        }

        #region Collections
        private ObservableCollectionIHierarchicalObject<IGenericInputField> m_fields = new ObservableCollectionIHierarchicalObject<IGenericInputField>(true);

        // Any add, remove or move in Fields announces Fields; HierarchicalChildren, Children and
        // Children2 all return that same collection.
        private void Fields_CollectionChanged(object sender, NotifyCollectionChangedEventArgs e) {
            NotifyPropertyChanged("Fields");
        }
        #endregion

        #region IConfiguratorInitalize Members


        // Has no body, so the end of configurator initialization triggers nothing in a group.
        public void OnConfiguratorDoneInitializing() {
        }
        #endregion

        #region ILocalized Members
        // Holds one LanguageTag per language; Caption searches it by the tag's Lang and returns
        // its Value.
        ObservableCollectionItemEvents<LanguageTag> m_localizedCaptions = new ObservableCollectionItemEvents<LanguageTag>();

        void LocalizedCaptions_CollectionChanged(object sender, NotifyCollectionChangedEventArgs e) {
            RefreshLocalizedCaptions();
        }

        // ItemChanged fires when a tag's own properties are edited, so a changed Value refreshes
        // Caption even though the collection itself is unchanged.
        private void LocalizedCaptions_ItemChanged(LanguageTag item, string PropertyName) {
            RefreshLocalizedCaptions();
        }

        // Caption is computed and has no setter, so it has to be announced whenever the captions,
        // Name or UseCustomCaption change.
        private void RefreshLocalizedCaptions() {
            NotifyPropertyChanged("Caption");
            NotifyPropertyChanged("LocalizedCaptions");
        }
        #endregion

        #region Colors
        /// <summary>
        /// Changes all the groups' colors based on their Enabled property
        /// </summary>
        public void SwitchGroupColorsBasedOnEnabled() {
            // The two strings are property names on the shared settings object: GroupBrush and
            // GroupForeground when enabled, and the Disabled variants otherwise.
            string brushType;
            string foregroundType;
            if (Enabled) {
                brushType = "GroupBrush";
                foregroundType = "GroupForeground";
            } else {
                brushType = "DisabledGroupBrush";
                foregroundType = "DisabledGroupForeground";
            }
            // Clearing before setting ensures only the binding for the current state drives each
            // colour. OneWay lets later edits to the settings object flow into every group without
            // ever writing back.
            BindingOperations.ClearBinding(this, GroupBrushProperty);
            // The source is the static ConfigureSettingsClass._me instance, so all groups share
            // one set of colour settings.
            var b = new Binding(brushType) { Mode = BindingMode.OneWay, Source = ConfigureSettingsClass._me, UpdateSourceTrigger = UpdateSourceTrigger.PropertyChanged };
            BindingOperations.SetBinding(this, GroupBrushProperty, b);
            BindingOperations.ClearBinding(this, GroupForegroundProperty);
            b = new Binding(foregroundType) { Mode = BindingMode.OneWay, Source = ConfigureSettingsClass._me, UpdateSourceTrigger = UpdateSourceTrigger.PropertyChanged };
            BindingOperations.SetBinding(this, GroupForegroundProperty, b);
        }
        #endregion


        #region IClone Members
        // The asserted parent type must be exactly ConfiguratorPage. The constructor already
        // attaches Result to that page through ParentPage. Name, UseCustomCaption and UserDefined
        // are not copied, so the clone starts with an empty name, no custom caption and
        // UserDefined true.
        public ITreeviewInterop Clone(ITreeviewInterop NewParent) {
            Debug.Assert(NewParent.GetType().Equals(typeof(ConfiguratorPage)));
            var Result = new ConfiguratorGroup((ConfiguratorPage)NewParent);
            Result.Collapsed = Collapsed;
            // Setting Enabled to false here runs the clone's callback and rebinds it to the
            // disabled colours.
            Result.Enabled = Enabled;
            // Each field is cloned with the new group passed as its parent.
            foreach (ITreeviewInterop field in Fields) {
                var c = (IGenericInputField)field.Clone(Result);
            }
            Result.HasIcon = HasIcon;
            Result.IconFilename = IconFilename;
            // Caption tags are added through LanguageTag.Clone rather than as the original
            // instances.
            foreach (var languageTag in LocalizedCaptions) {
                Result.LocalizedCaptions.Add((LanguageTag)languageTag.Clone());
            }
            Result.Tag = Tag;
            Result.Visible = Visible;
            return Result;
        }
        #endregion

        #region User Defined

        // Defaults to true. When false, ValidateTarget refuses every drop, and the context menu
        // leaves out copy, cut, delete and paste.
        private bool m_userDefined = true;

        [DefaultValue(true)]
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        public virtual bool UserDefined {
            get {
                return m_userDefined;
            }
            set {
                m_userDefined = value;
                NotifyPropertyChanged("UserDefined");
            }
        }
        #endregion

        // Unlike the other plain setters, IsWatched announces a change only when the value
        // actually differs.
        private bool m_isWatched = true;

        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        public bool IsWatched {
            get {
                return m_isWatched;
            }
            set {
                bool RefreshValue = !Object.Equals(m_isWatched, value);
                m_isWatched = value;
                if (RefreshValue) {
                    NotifyPropertyChanged("IsWatched");
                }
            }
        }

        // Assigning GroupControl also announces IncludeRuleEventsFrom, so bindings on that
        // property re-read it.
        private XGroup m_groupControl;

        /// <summary>
        /// The canvas that the group is displayed on.  Hidden on the configurator window to avoid visibility problems
        /// </summary>
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        public XGroup GroupControl {
            get {
                return m_groupControl;
            }
            set {
                m_groupControl = value;
                NotifyPropertyChanged("GroupControl");
                NotifyPropertyChanged("IncludeRuleEventsFrom");
            }
        }

        #region Name
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.Both)]
        [DefaultValue("")]
        public string Name {
            get {
                return (string)GetValue(NameProperty);
            }
            set {
                SetValue(NameProperty, value);
            }
        }

        // Caption falls back to Name, so a rename has to refresh Caption as well.
        private static void NamePropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e) {
            var group = (ConfiguratorGroup)obj;
            group.NotifyPropertyChanged("Name");
            group.NotifyPropertyChanged("Caption");
        }
        // Runs on every assignment, including the Name = Name line in the ParentPage setter. With
        // no configurator the value passes through unchanged; otherwise GetUniqueName receives the
        // value and this group.
        private static object NamePropertyCoerce(DependencyObject sender, object value) {
            var group = (ConfiguratorGroup)sender;
            if (group.ParentConfigurator != null) {
                return group.ParentConfigurator.GetUniqueName((string)value, group);
            }
            return value;
        }
        #endregion

        // Returns the same static instance that the colour bindings use as their source.
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        public ConfigureSettingsClass ConfigureSettings {
            get {
                return ConfigureSettingsClass._me;
            }
        }

        #region UseCustomCaption
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.kbc)]
        [DefaultValue(false)]
        public virtual bool UseCustomCaption {
            get {
                return (bool)GetValue(UseCustomCaptionProperty);
            }
            set {
                SetValue(UseCustomCaptionProperty, value);
            }
        }

        // Switching custom captions on or off changes what Caption returns, so Caption and Name
        // are raised along with UseCustomCaption.
        private static void UseCustomCaptionPropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e) {
            var group = (ConfiguratorGroup)obj;
            group.NotifyPropertyChanged("UseCustomCaption");
            group.NotifyPropertyChanged("Caption");
            group.NotifyPropertyChanged("Name");
        }
        #endregion

        /// <summary>
        /// Gets the caption in the current UI's language
        /// </summary>
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        [DefaultValue(false)]
        public string Caption {
            // Takes the first tag whose Lang equals the lower-cased three-letter UI language. For
            // example, an English UI gives "eng", and a tag with Lang "eng" and Value "Welcome"
            // returns "Welcome". An empty Value, no matching tag, or UseCustomCaption false all
            // return Name. The comparison is case-sensitive, so a tag matches only if its Lang is
            // stored in lower case.
            get {
                if (UseCustomCaption) {
                    var CurrentLanguage = System.Threading.Thread.CurrentThread.CurrentUICulture.ThreeLetterISOLanguageName.ToLower();
                    foreach (LanguageTag tag in LocalizedCaptions) {
                        if (tag.Lang == CurrentLanguage) {
                            if (tag.Value == "") {
                                return Name;
                            } else {
                                return tag.Value;
                            }
                        }
                    }
                    return Name;
                } else {
                    return Name;
                }
            }
        }

        #region Tag
        private string m_tag = "";

        /// <summary>
        /// Tag used for scripting purposes - ignored internally
        /// </summary>
        [DefaultValue("")]
        [IncludeWhenNotUserDefined]
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.Both)]
        public string Tag {
            get {
                return m_tag;
            }
            set {
                m_tag = value;
                NotifyPropertyChanged("Tag");
            }
        }
        #endregion

        #region IconFilename

        private string m_iconFilename = "";

        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.kbc)]
        [DefaultValue("")]
        public string IconFilename {
            get {
                return m_iconFilename;
            }
            // The setter announces IconSource rather than IconFilename, so bound images reload
            // from the new file.
            set {
                m_iconFilename = value;
                NotifyPropertyChanged("IconSource");
            }
        }

        private bool m_hasIcon = false;

        [DefaultValue(false)]
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        public bool HasIcon {
            get {
                return m_hasIcon;
            }
            set {
                m_hasIcon = value;
                NotifyPropertyChanged("HasIcon");
            }
        }

        // Reading this property has a side effect: it sets HasIcon according to whether the image
        // loaded, so HasIcon is only current once IconSource has been read. The image size is the
        // control height minus 7; for example, a ControlHeight of 30 requests 23.
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        public ImageSource IconSource {
            get {
                // Without a page or configurator, null is returned and HasIcon is left unchanged.
                if (ParentConfigurator == null) {
                    return null;
                }
                var ImageResult = UtilityFunctions.GetImageFromConfigurator(ParentConfigurator, IconFilename, (int)ConfigureSettingsClass._me.ControlHeight - 7);
                if (ImageResult == null) {
                    HasIcon = false;
                    return null;
                } else {
                    HasIcon = true;
                    return ImageResult;
                }
            }
        }
        #endregion

        #region Enabled
        // As with any dependency property, EnabledPropertyChanged runs only when the effective
        // value actually changes.
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.Both)]
        [IncludeWhenNotUserDefined]
        [DefaultValue(true)]
        public bool Enabled {
            get {
                return (bool)GetValue(EnabledProperty);
            }
            set {
                SetValue(EnabledProperty, value);
            }
        }

        // The colours are rebound before Enabled is announced, so listeners reacting to Enabled
        // already see the new bindings.
        private static void EnabledPropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e) {
            var group = (ConfiguratorGroup)obj;
            group.SwitchGroupColorsBasedOnEnabled();
            group.NotifyPropertyChanged("Enabled");
        }
        #endregion

        #region Visible
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.Both)]
        [IncludeWhenNotUserDefined]
        [DefaultValue(true)]
        public bool Visible {
            get {
                return (bool)GetValue(VisibleProperty);
            }
            set {
                SetValue(VisibleProperty, value);
            }
        }

        private static void VisiblePropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e) {
            var group = (ConfiguratorGroup)obj;
            group.NotifyPropertyChanged("Visible");
        }
        #endregion

        #region Collapsed

        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        public bool Collapsed {
            get {
                return (bool)GetValue(CollapsedProperty);
            }
            set {
                SetValue(CollapsedProperty, value);
            }
        }

        // Collapsed changes are re-raised as PropertyChanged so that non-WPF listeners see them
        // too.
        private static void CollapsedPropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e) {
            var group = (ConfiguratorGroup)obj;
            group.NotifyPropertyChanged("Collapsed");
        }

        #endregion

        #region GroupBrush
        /// <summary>
        /// The current color of the group
        /// </summary>
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        public System.Windows.Media.Brush GroupBrush {
            get {
                return (System.Windows.Media.Brush)GetValue(GroupBrushProperty);
            }
            set {
                SetValue(GroupBrushProperty, value);
            }
        }

        private static void GroupBrushPropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e) {
            var group = (ConfiguratorGroup)obj;
            group.NotifyPropertyChanged("GroupBrush");
        }
        #endregion

        #region GroupForeground

        /// <summary>
        /// The current foreground brush of the group
        /// </summary>
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        public System.Windows.Media.Brush GroupForeground {
            get {
                return (System.Windows.Media.Brush)GetValue(GroupForegroundProperty);
            }
            set {
                SetValue(GroupForegroundProperty, value);
            }
        }

        private static void GroupForegroundPropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e) {
            var group = (ConfiguratorGroup)obj;
            group.NotifyPropertyChanged("GroupForeground");
        }

        #endregion

        #region Page utilities

        #region ParentPage

        // Written only by the ParentPage setter, which keeps the page's Groups list and its canvas
        // consistent with it.
        private ConfiguratorPage m_parentPage;

        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        public ConfiguratorPage ParentPage {
            get {
                return m_parentPage;
            }

            // Runs the full move. Example: moving from page A to page B removes the group from
            // A.Groups and its XGroup from A's canvas. The fields are then detached, the group is
            // added to B.Groups and B's canvas, and the fields are reattached. The fields are
            // detached and reattached even when the page is unchanged.
            set {
                bool PageChanged = !Object.Equals(m_parentPage, value);
                Stack<IGenericInputField> ThisGroupsFields = new Stack<IGenericInputField>();
                //remove any old events
                if (PageChanged) {
                    // ParentPage still returns the old page here, because m_parentPage is assigned
                    // only after this block.
                    if (ParentPage != null) {
                        if (ParentPage.Groups.Contains(this)) {
                            ParentPage.Groups.Remove(this);
                        }
                        if (GroupControl != null && ParentPage.PageControl != null) {
                            if (ParentPage.PageControl.Children.Contains(GroupControl)) {
                                ParentPage.PageControl.Children.Remove(GroupControl);
                            }
                        }
                    }
                }
                //remove fields from old page and put them into the stack
                for (int i = Fields.Count - 1; i >= 0; --i) {
                    ThisGroupsFields.Push(Fields[i]);
                    Fields[i].ParentGroup = null;
                }

                m_parentPage = value;
                // Setting null leaves the group on no page, though its fields are still reattached
                // to it below.
                if (PageChanged && value != null) {
                    // Re-runs the Name coercion now that ParentConfigurator resolves through the
                    // new page, so the name becomes unique there.
                    Name = Name;
                    value.Groups.Add(this);
                    if (GroupControl != null && value.PageControl != null) {
                        // On custom pages the group joins Groups, but its XGroup is not placed on
                        // the canvas.
                        if (!value.IsCustomPage) {
                            value.PageControl.Children.Add(GroupControl);
                        }
                    }
                }
                //put fields on the new page
                while (ThisGroupsFields.Count > 0) {
                    IGenericInputField field = ThisGroupsFields.Pop();
                    field.ParentGroup = this;
                }
                NotifyPropertyChanged("ParentPage");
            }
        }


        // Derived from the page, so it is null whenever ParentPage is null; the setter ignores its
        // value.
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        public ConfiguratorProject ParentConfigurator {
            get {
                if (ParentPage != null) {
                    return ParentPage.ParentConfigurator;
                }
                return null;
            }
            set {
                //do nothing
            }
        }
        #endregion
        #endregion

        #region CodeLocation

        // Both start at -1, which matches their DefaultValue attributes.
        private int m_codeLineEnd = -1;
        private int m_codeLineStart = -1;

        [DefaultValue(-1)]
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        public virtual int CodeLineEnd {
            get {
                return m_codeLineEnd;
            }
            set {
                m_codeLineEnd = value;
                NotifyPropertyChanged("CodeLineEnd");
            }
        }

        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        [DefaultValue(-1)]
        public virtual int CodeLineStart {
            get {
                return m_codeLineStart;
            }
            set {
                m_codeLineStart = value;
                NotifyPropertyChanged("CodeLineStart");
            }
        }
        #endregion

        #region IncludeRuleEventsFrom
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        public ICodeOwner IncludeRuleEventsFrom {
            get {
                return null;
            }
        }
        #endregion

        #region ITreeviewInterop Members
        // Through ParentConfigurator, this is null while the group has no page.
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        public IHierarchicalObject RootParent {
            get {
                return ParentConfigurator;
            }
        }

        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        public INotifyChildrenChanged HierarchicalChildren {
            get {
                return Fields;
            }
        }

        /// <summary>
        /// The fields contained in this group.
        /// </summary>
        [IncludeWhenNotUserDefined]
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.Both)]
        public ObservableCollectionIHierarchicalObject<IGenericInputField> Fields {
            get {
                return m_fields;
            }
        }

        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.kbc)]
        public virtual ObservableCollectionItemEvents<LanguageTag> LocalizedCaptions {
            get {
                return m_localizedCaptions;
            }
            set {
                m_localizedCaptions = value;
                NotifyPropertyChanged("LocalizedCaptions");
            }
        }


        // The setter accepts null or an object of exactly type ConfiguratorPage; a subclass or any
        // other type asserts in debug builds and leaves the parent unchanged.
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        public ITreeviewInterop Parent {
            get {
                return ParentPage;
            }
            set {
                bool invalid = (value != null && !value.GetType().Equals(typeof(ConfiguratorPage)));
                if (invalid) {
                    Debug.Assert(false, "trying to set the treeview parent of a group to something other than a page");
                } else {
                    ParentPage = (ConfiguratorPage)value;
                }
            }
        }

        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        public object Children {
            get {
                return Fields;
            }
        }

        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        public object Children2 {
            get {
                return Fields;
            }
        }

        // Loads GROUP.png at 16 pixels each time it is read, passing no configurator.
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        public ImageSource TreeViewIconSource {
            get { return UtilityFunctions.GetImageFromConfigurator(null, "GROUP.png", 16); }
        }

        private bool m_isSelected = false;

        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        public bool IsSelected {
            get {
                return m_isSelected;
            }
            set {
                m_isSelected = value;
                NotifyPropertyChanged("IsSelected");
            }
        }

        private bool m_isExpanded = true;

        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        public bool IsExpanded {
            get {
                return m_isExpanded;
            }
            set {
                m_isExpanded = value;
                NotifyPropertyChanged("IsExpanded");
            }
        }

        private bool m_largeEditMode;

        // The setter also pushes the value up to the parent page, so one group switching edit mode
        // switches its page as well.
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        public bool LargeEditMode {
            get {
                return m_largeEditMode;
            }
            set {
                m_largeEditMode = value;
                NotifyPropertyChanged("LargeEditMode");
                if (Parent != null) {
                    Parent.LargeEditMode = value;
                }
            }
        }

        // Always returns true, so a group never blocks its own deletion.
        public bool BeforeDelete() {
            return true;
        }

        // A target on another page first pulls this group onto that page, which appends it to the
        // end of that page's Groups. The index math accounts for Move removing the item before
        // inserting it. With [A, B, C, D], moving B above D gives current 1, target 3 and new
        // position 2, so the result is [A, C, B, D]. Moving D above B gives current 3 and new
        // position 1, so the result is [A, D, B, C].
        public void MoveAbove(ITreeviewInterop target) {
            //this group can only move itself above another group, and only if they're on the same page
            if (Parent != null && target != null && target.Parent != null) {
                if (!Parent.Equals(target.Parent)) {
                    Parent = target.Parent;
                }
                Debug.Assert(Parent.Equals(target.Parent), "parents should be the same");
                if (Parent.Equals(target.Parent)) {
                    int currentPosition = ParentPage.Groups.IndexOf(this);
                    int targetPosition = ParentPage.Groups.IndexOf((ConfiguratorGroup)target);
                    int newPosition = 0;
                    if (currentPosition < targetPosition) {
                        newPosition = targetPosition - 1;
                    } else {
                        newPosition = targetPosition;
                    }
                    // Dropping a group onto itself, or onto the group directly below it, gives
                    // newPosition equal to currentPosition, so no Move is made.
                    if (newPosition != currentPosition) {
                        ParentPage.Groups.Move(currentPosition, newPosition);
                    }
                }
            }
            return;
        }

        // Uses exact type checks. A user-defined group dropped on a user-defined page goes Into
        // it, and dropped on a user-defined group goes NextTo it. Everything else, including a
        // null target or a non-user-defined group or target, returns None.
        public TreeviewDragTypeEnum ValidateTarget(ITreeviewInterop Target) {
            //there are two places that can be a valid drop target, the page (only if the group is not on the current page) and another group
            //if the group is selected for the drop (case of dropping into the page) then it must be a user defined page
            if (Target == null) {
                return TreeviewDragTypeEnum.None;
            }
            //dont allow anything to happen with an off the shelf group
            if (!UserDefined) {
                return TreeviewDragTypeEnum.None;
            }
            if (Target.GetType().Equals(typeof(ConfiguratorPage))) {
                if (((ConfiguratorPage)Target).UserDefined) {
                    return TreeviewDragTypeEnum.Into;
                }
            } else if (Target.GetType().Equals(typeof(ConfiguratorGroup))) {
                if (((ConfiguratorGroup)Target).UserDefined) {
                    return TreeviewDragTypeEnum.NextTo;
                }
            }
            return TreeviewDragTypeEnum.None;
        }

        // The Add Field item is always present, even on non-user-defined groups; only copy, cut,
        // delete and paste depend on UserDefined. A new MenuItem and handler are created on every
        // call.
        public ContextMenuClass GetContextMenuInfo() {
            var result = new ContextMenuClass();
            result.AllowMenu = true;
            result.IncludeCopyCut = UserDefined;
            result.IncludeDelete = UserDefined;
            result.IncludePaste = UserDefined;
            var NewFieldItem = new MenuItem();
            NewFieldItem.Header = Resources.AddField;
            NewFieldItem.Click += AddFieldMenuItemClicked;
            result.ExtraContextItems.Add(NewFieldItem);
            return result;
        }

        // The explicit interface version returns exactly what GetContextMenuInfo builds.
        ContextMenuClass ITreeviewInterop.GetContextMenuInfo2() {
            return GetContextMenuInfo();
        }

        public void AddFieldMenuItemClicked(object sender, RoutedEventArgs e) {
            AddTextField();
        }

        // Passes this group to the TextField constructor and returns the new field; the menu
        // handler above ignores the returned value.
        public IGenericInputField AddTextField() {
            return new TextField(this);
        }
        #endregion
    }
}
