/*
 * Hosts a single XButton as the field control of a file or directory input field, and raises
 * ButtonClicked when the button is clicked or when ClickButton is called. The constructor that
 * takes a field links both ways: it stores the field in the ParentField dependency property and
 * sets the field's FieldControl back to this control. Keyboard focus and the IsEnabled state are
 * copied onto that field, while Name and UserDefined are read from it. A text value,
 * ButtonClickedCode, is kept alongside an encoded form for saving, and every property change is
 * reported through PropertyChanged.
 */
using System;
using System.Diagnostics;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;

using System.ComponentModel;

using System.IO;

namespace Engine
{
    /// <summary>
    /// Interaction logic for XFieldButtonOld.xaml
    /// </summary>
    [KBObject(true, true, false, new string[] { "ParentField" })]
    public partial class XFieldButtonOld : INotifyPropertyChanged,//general
                                  IGenericFieldControl//interface
    {
        #region INotifyPropertyChanged
        // Raised by NotifyPropertyChanged, which both the dependency-property callbacks and the
        // plain property setters below go through.
        public event PropertyChangedEventHandler PropertyChanged = null;

        // Does nothing when no handler is attached, so property assignments made before anything
        // subscribes, as in the constructor, raise no error.
        public void NotifyPropertyChanged(string propertyName)
        {
            if (PropertyChanged != null)
            {
                PropertyChanged(this, new PropertyChangedEventArgs(propertyName));
            }
        }
        #endregion

        #region Types
        public enum ButtonBehaviorEnum
        {
            Custom = 0,
            SelectFolder = 1,
        }

        // Takes no arguments, so ButtonClicked handlers learn only that a click happened, not
        // which control or input caused it.
        public delegate void ButtonClickedEventHandler();
        #endregion

        #region Events
        // Fired by _btn_Click, and stays null until something subscribes; until then a click does
        // nothing.
        [RuleEvent("", "RuleEventButtonClickedDesc", true)]//event wrapper for method defined under methods section
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.kbc)]
        public event ButtonClickedEventHandler ButtonClicked = null;//event delegate for firing event elsewhere in code
        #endregion

        #region IGenericFieldControl
        /// <summary>
        /// Parent input field
        /// </summary>
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        public IGenericInputField ParentField
        {
            get { return (IGenericInputField)GetValue(ParentFieldProperty); }
            set { SetValue(ParentFieldProperty, value); }
        }

        // Held as a dependency property so it can be bound; its callback only forwards the change
        // to PropertyChanged, because this control subscribes to nothing on the field.
        public static readonly DependencyProperty ParentFieldProperty =
            DependencyProperty.Register("ParentField", typeof(IGenericInputField), typeof(XFieldButtonOld),
            new FrameworkPropertyMetadata(new PropertyChangedCallback(ParentFieldPropertyChanged)));

        private static void ParentFieldPropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {
            XFieldButtonOld me = (XFieldButtonOld)obj;
            me.NotifyPropertyChanged("ParentField");
        }

        /// <summary>
        /// Clone
        /// </summary>
        /// <param name="parentField">field being cloned</param>
        public IGenericFieldControl Clone(IGenericInputField parentField)
        {
            // Builds a fresh control attached to parentField, so the constructor also sets
            // parentField.FieldControl to the copy; no state of this instance, such as
            // ButtonClickedCode or CanOnlyDelete, is carried over.
            return (IGenericFieldControl)new XFieldButtonOld(parentField);
        }

        /// <summary>
        /// Clone without a field
        /// </summary>
        public IGenericFieldControl Clone()
        {
            // Returns an unattached copy whose ParentField is null, so its Name is empty and
            // UserDefined is false until a field is assigned.
            return (IGenericFieldControl)new XFieldButtonOld();
        }

        /// <summary>
        /// Does this field type support this input field's type
        /// </summary>
        /// <param name="type">the input field's type</param>
        public bool AllowType(FieldTypeEnum type)
        {
            // Only File and Directory fields can use a button; every other type, including any
            // enum value not listed here, gets false.
            switch (type)
            {
                case FieldTypeEnum.Angle:
                    return false;
                case FieldTypeEnum.Boolean:
                    return false;
                case FieldTypeEnum.File:
                    return true;
                case FieldTypeEnum.Integer:
                    return false;
                case FieldTypeEnum.Real:
                    return false;
                case FieldTypeEnum.Directory:
                    return true;
                default:
                    return false;
            }
        }

        /// <summary>
        /// Does this field type limit input to list
        /// </summary>
        public YesNoEither LimitToList
        {
            // Always No, because a button offers no list of values to restrict input to.
            get { return YesNoEither.No; }
        }
        #endregion
        #region IGenericField and INamedObject
        /// <summary>
        /// Code to execute when button is clicked
        /// </summary>
        [DefaultValue("")]
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        public string ButtonClickedCode
        {
            get { return (string)GetValue(ButtonClickedCodeProperty); }
            set { SetValue(ButtonClickedCodeProperty, value); }
        }

        /// <summary>
        /// Encoded ButtonClickedCode (for saving)
        /// </summary>
        [DefaultValue("")]
        [IncludeWhenNotUserDefined]
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.kbc)]
        public virtual string EncodedButtonClickedCode
        {
            // Encodes ButtonClickedCode on every read, so the encoded text is never cached and
            // always follows the current code.
            get { return UtilityFunctions.EncodeString(ButtonClickedCode); }
            set
            {
                // Decoding into ButtonClickedCode triggers its callback, which raises both names.
                // If the decoded text equals the current text, the dependency property skips that
                // callback, and only the notification below fires.
                ButtonClickedCode = UtilityFunctions.DecodeString(value);
                NotifyPropertyChanged("EncodedButtonClickedCode");
            }
        }

        // The default is an empty string, which agrees with the DefaultValue attributes on both
        // the plain and the encoded property.
        public static readonly DependencyProperty ButtonClickedCodeProperty =
            DependencyProperty.Register("ButtonClickedCode", typeof(string), typeof(XFieldButtonOld), new PropertyMetadata("", new PropertyChangedCallback(ButtonClickedCodePropertyChanged)));

        // Also raises EncodedButtonClickedCode, because that property has no storage of its own
        // and is derived from this one.
        private static void ButtonClickedCodePropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {
            XFieldButtonOld me = (XFieldButtonOld)obj;
            me.NotifyPropertyChanged("ButtonClickedCode");
            me.NotifyPropertyChanged("EncodedButtonClickedCode");
        }

        /// <summary>
        /// Can only delete this field (usefull for base configurator)
        /// </summary>
        [DefaultValue(false)]
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.kbc)]
        public bool CanOnlyDelete
        {
            // Plain field-backed flag; the setter raises a change on every assignment, even when
            // the value is the same.
            get { return m_canOnlyDelete; }
            set
            {
                m_canOnlyDelete = value;
                NotifyPropertyChanged("CanOnlyDelete");
            }
        }
        private bool m_canOnlyDelete = false;

        /// <summary>
        /// Name of field (used for pane)
        /// </summary>
        [DefaultValue("")]
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        public string Name
        {
            // Derived from the parent field: a field named Width gives WidthControl, and with no
            // field the name is empty. The setter discards its value, so assigning Name has no
            // effect.
            get
            {
                if (ParentField != null)
                {
                    return ParentField.Name + "Control";
                }
                return "";
            }
            set
            {
            }
        }

        // -1 means no line has been set; the setter stores any value as given and notifies even
        // when it is unchanged. CodeLineStart below follows the same pattern.
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        [DefaultValue(-1)]
        public virtual int CodeLineEnd
        {
            get { return m_codeLineEnd; }
            set
            {
                m_codeLineEnd = value;
                NotifyPropertyChanged("CodeLineEnd");

            }
        }
        private int m_codeLineEnd = -1;

        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        [DefaultValue(-1)]
        public virtual int CodeLineStart
        {
            get { return m_codeLineStart; }
            set
            {
                m_codeLineStart = value;
                NotifyPropertyChanged("CodeLineStart");
            }
        }
        private int m_codeLineStart = -1;

        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        public ICodeOwner IncludeRuleEventsFrom
        {
            // Always null, so this control takes no rule events from another code owner.
            get { return null; }

        }
        #endregion
        #region IKBObject
        // Follows the parent field's flag and is false when there is no field; assignments are
        // ignored, so the field stays the only source.
        public bool UserDefined
        {
            get
            {
                if (ParentField != null)
                {
                    return ParentField.UserDefined;
                }
                return false;
            }
            set { }
        }
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        public bool IsWatched
        {
            get { return m_isWatched; }
            set
            {
                // Compared before storing so PropertyChanged fires only on a real change; for
                // example, setting true while the value is already true raises nothing.
                bool firedEvent = (object.Equals(m_isWatched, value) == false);
                m_isWatched = value;
                if (firedEvent)
                {
                    NotifyPropertyChanged("IsWatched");
                }
            }
        }
        private bool m_isWatched = true;
        #endregion
        #region Detail Pane (none)
        #endregion
        #region Control Builder
        #region Constructor
        /// <summary>
        /// Constructor
        /// </summary>
        /// <param name="parentField">input field this control is attached to</param>
        public XFieldButtonOld(IGenericInputField parentField)
        {
            //For binding within the user control:
            this.DataContext = this;
            // Debug.Assert is compiled out of release builds, where a null parentField instead
            // fails with a NullReferenceException at the FieldControl assignment below.
            Debug.Assert(!(parentField == null));
            //self syntax in C#
            ParentField = parentField;
            // Links the field back to this control, so from here on the field and its control
            // reference each other.
            ParentField.FieldControl = this;
            Initialize();
        }

        /// <summary>
        /// Constructor without a field
        /// </summary>
        public XFieldButtonOld()
        {
            Initialize();
        }

        // The shared dictionary is merged before InitializeComponent, so resource lookups made
        // while the markup loads can already find its entries.
        private void Initialize()
        {
            //Merge the shared resource dictionary created in the
            //shared resource dictionary singleton
            Resources.MergedDictionaries.Add(SharedResourceDictionaryManager._me.SharedDictionary);
            InitializeComponent();
        }
        #endregion

        #region Form Controls
        #region user control events
        // Focus arriving anywhere inside the control, including on _btn, marks the parent field as
        // focused. This handler and the two below dereference ParentField, so they need a field to
        // be attached.
        private void userControl_GotKeyboardFocus(object sender, KeyboardFocusChangedEventArgs e)
        {
            ParentField.HasFocus = true;
        }
        private void userControl_LostKeyboardFocus(object sender, KeyboardFocusChangedEventArgs e)
        {
            //If KeyboardFocusChanged is within us, don't process
            if (IsKeyboardFocusWithin)
            {
                // Focus only moved within the control, for example from the control to _btn.
                // Marking the bubbled event handled stops it from reaching ancestors, and the
                // field keeps HasFocus.
                e.Handled = true;
            }
            else
            {
                // Focus has left both the control and its children, so the field is told it lost
                // focus.
                ParentField.HasFocus = false;
            }
        }
        private void userControl_IsEnabledChanged(object sender, DependencyPropertyChangedEventArgs e)
        {
            if ((bool)e.OldValue == (bool)e.NewValue)
            {

            }
            else
            {
                // Copies the enabled state to the parent field only when it differs from the old
                // state.
                ParentField.Enabled = (bool)e.NewValue;
            }
        }
        #endregion
        #region controls
        #endregion
        #endregion
        #region Form Methods
        // Raises ButtonClicked with no arguments. The sender and event data are never read, which
        // is why ClickButton can pass a bare RoutedEventArgs.
        private void _btn_Click(object sender, RoutedEventArgs e)
        {
            if (null != ButtonClicked)
            {
                ButtonClicked();
            }
        }
        // Lets code follow the same path as a user click: it raises ButtonClicked when there are
        // subscribers and does nothing otherwise.
        public void ClickButton()
        {
            _btn_Click(this, new RoutedEventArgs());
        }
        #endregion
        #endregion
    }
}
