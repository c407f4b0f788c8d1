/*
 * A list-entry input control that binds itself to a parent input field. The constructor stores the
 * field and sets the field's FieldControl back to this control, and the focus and enabled handlers
 * push state changes into that field. Name and UserDefined are read through the parent field,
 * while code line positions and IsWatched are held here and announced through PropertyChanged.
 * Keys in an entry's text box can only clear it, and adding a row is left to whoever handles
 * AddRowRequested.
 */
using System;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;

using System.ComponentModel;
using System.Diagnostics;

namespace Engine
{
    [KBObject(Saveable = true, Loadable = true, PassByValue = false, DefaultLoadProperties = new string[] { "ParentField" }, IconModule = "", ClassImage16 = "", ClassImage24 = "")]
    /// <summary>
    /// Interaction logic for XStringsBox.xaml
    /// </summary>
    public partial class XStringsBox : UserControl, IGenericFieldControl
    {
        #region INotifyPropertyChanged Members

        public event PropertyChangedEventHandler PropertyChanged;
        public void NotifyPropertyChanged(string propertyName)
        {
            if (null != PropertyChanged)
            {
                PropertyChanged(this, new PropertyChangedEventArgs(propertyName));
            }
        }

        #endregion

        #region "Events"
        public delegate void AddRowRequestedEventHandler();
        // Raised with no arguments when the add-row button is clicked. The control adds nothing
        // itself, so with no subscriber the click has no effect.
        public event AddRowRequestedEventHandler AddRowRequested;

        #endregion

        #region Constructors/Initialize

        public XStringsBox(IGenericInputField parentField)
        {
            Debug.Assert(parentField != null);
            // ParentField is set before InitializeComponent runs, so XAML bindings to it see the
            // field from the start. The field in turn gets this control as its FieldControl, which
            // makes the link two-way.
            ParentField = parentField;
            ParentField.FieldControl = this;
            Initialize();
        }

        // Need this for Archived bean initialization and file loading
        public XStringsBox()
        {
            // ParentField stays null here until it is loaded or set. The focus and enabled
            // handlers dereference it, so it must be set before the control gains focus or changes
            // its enabled state.
            Initialize();
        }

        private void Initialize()
        {
            // The shared dictionary is merged before InitializeComponent so that DynamicResource
            // references made while the XAML loads can resolve.
            this.Resources.MergedDictionaries.Add(SharedResourceDictionaryManager._me.SharedDictionary); //Fixes the rightclick contextmenu unable to find DynamicResource issue
            InitializeComponent();
        }

        #endregion

        #region Properties

        // -1 marks no code position and matches the DefaultValue(-1) on CodeLineStart and
        // CodeLineEnd.
        private int m_codeLineEnd = -1;
        private int m_codeLineStart = -1;
        private bool m_isWatched = true;

        // The change callback re-raises the change as PropertyChanged, so listeners on
        // INotifyPropertyChanged also see a new parent field.
        public static readonly DependencyProperty ParentFieldProperty =
            DependencyProperty.Register("ParentField", typeof(IGenericInputField), typeof(XStringsBox),
            new FrameworkPropertyMetadata(
            new PropertyChangedCallback(ParentFieldPropertyChanged)
            )
            );

        /// <summary>
        /// Gets or sets the parent field
        /// </summary>
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        public IGenericInputField ParentField
        {
            get
            {
                return (IGenericInputField)GetValue(ParentFieldProperty);
            }

            set
            {
                SetValue(ParentFieldProperty, value);
            }
        }

        private static void ParentFieldPropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {
            XStringsBox control = (XStringsBox)obj;
            control.NotifyPropertyChanged("ParentField");
        }

        // Returns a new, empty control rather than a copy of this one's state. The new control
        // registers itself as parentField's FieldControl.
        public IGenericFieldControl Clone(IGenericInputField parentField)
        {
            return new XStringsBox(parentField);
        }

        public IGenericFieldControl Clone()
        {
            return new XStringsBox();
        }

        // Accepts only ObjectField; every other field type returns false.
        public bool AllowType(FieldTypeEnum type)
        {
            if (type == FieldTypeEnum.ObjectField)
                return true;
            else
                return false;
        }

        public YesNoEither LimitToList
        {
            get
            {
                return YesNoEither.No;
            }
        }

        #region ICodeBase, IConstruct and ISaveLoadInterface Properties

        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        [System.ComponentModel.DefaultValue("")]
        public string Name
        {
            get
            {
                // The name is derived from the parent: a field named Colors gives ColorsControl.
                // With no parent the name is empty, and the setter ignores assignments.
                if (ParentField != null)
                    return ParentField.Name + "Control";
                return "";
            }
            set
            {
                //Read-only
            }
        }

        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        [System.ComponentModel.DefaultValue(-1)]
        public virtual int CodeLineEnd
        {
            get { return m_codeLineEnd; }
            set
            {
                // Raises PropertyChanged on every set, even when the value is unchanged.
                m_codeLineEnd = value;
                NotifyPropertyChanged("CodeLineEnd");
            }
        }

        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        [System.ComponentModel.DefaultValue(-1)]
        public virtual int CodeLineStart
        {
            get { return m_codeLineStart; }
            set
            {
                m_codeLineStart = value;
                NotifyPropertyChanged("CodeLineStart");
            }
        }

        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        public ICodeOwner IncludeRuleEventsFrom
        {
            get { return null; }
        }

        public bool UserDefined
        {
            get
            {
                if (ParentField != null)
                    return ParentField.UserDefined;
                else
                    return false;
            }
            set
            {
                //Read-only
            }
        }

        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        public bool IsWatched
        {
            get
            {
                return m_isWatched;
            }
            set
            {
                // Notifies only on a real change: setting true while the value is already true
                // raises nothing.
                bool bChanged = !object.Equals(m_isWatched, value);
                m_isWatched = value;

                if (bChanged)
                {
                    NotifyPropertyChanged("IsWatched");
                }
            }
        }

        #endregion

        #endregion

        #region event handlers

        private void userControl_GotKeyboardFocus(object sender, RoutedEventArgs e)
        {
            ParentField.HasFocus = true;
        }

        private void userControl_LostKeyboardFocus(object sender, RoutedEventArgs e)
        {
            // LostKeyboardFocus bubbles up from child elements, so focus moving from one inner
            // text box to another still arrives here. While focus stays inside the control, the
            // parent field keeps HasFocus.
            if (IsKeyboardFocusWithin)
            {
                e.Handled = true;
                return;
            }
            ParentField.HasFocus = false;
        }

        private void userControl_IsEnabledChanged(object sender, DependencyPropertyChangedEventArgs e)
        {
            // Only a real transition is forwarded, which keeps ParentField.Enabled in step with
            // the control's own IsEnabled.
            if ((bool)e.OldValue != (bool)e.NewValue)
            {
                ParentField.Enabled = (bool)e.NewValue;
            }
        }

        #endregion

        private void TextBox_PreviewKeyDown(object sender, KeyEventArgs e)
        {
            TextBox tbox = sender as TextBox;
            Debug.Assert(!(tbox == null));
            if(tbox == null)
            {
                return;
            }
            // Delete and Backspace clear the whole entry at once. Every other key is also marked
            // handled, so the text box's own key handling never sees it.
            if(e.Key == Key.Delete || e.Key == Key.Back)
            {
                tbox.Clear();
                e.Handled = true;
            }
            else
            {
                e.Handled = true;
            }
        }

        private void btnAddRow_Click(object sender, RoutedEventArgs e)
        {
            if (null != AddRowRequested)
            {
                AddRowRequested();
            }
            // The click is marked handled so it does not bubble on to elements that contain the
            // control.
            e.Handled = true;
        }
    }
}
