/*
 * Serves as a field's input control and always reports that entry is limited to list values. It
 * links itself to its owning field and takes its name and user-defined flag from that field. Once
 * its template is applied, it mirrors keyboard focus and enabled state onto the field. It accepts
 * text, file, folder and boolean fields, and unlike the button control it wires no template part
 * and raises no rule event.
 */
using System;
using System.Windows;
using System.Windows.Controls;

namespace Engine
{
    /// <summary>
    /// Keeps the same field-control and code-owner contract as the button control but holds no rule
    /// script.
    /// </summary>
    [KBObject(true, true, false, new string[] { "ParentField" }, "", "", "")]
    public class XComboBox : UserControl, IGenericFieldControl, ICodeOwner, IKBObject, INamedObject, System.ComponentModel.INotifyPropertyChanged
    {

        #region INotifyPropertyChanged Members
        public event System.ComponentModel.PropertyChangedEventHandler PropertyChanged;

        // Public so the static ParentField callback can raise it through the instance; does
        // nothing when there are no subscribers.
        public void NotifyPropertyChanged(string propertyName)
        {
            //raise the event passing the name of the property.
            if (PropertyChanged != null)
                PropertyChanged(this,
                   new System.ComponentModel.PropertyChangedEventArgs(propertyName));
        }
        #endregion


        #region Dependency properties
        // Stays null when the control is made by the parameterless constructor.
        public static readonly DependencyProperty ParentFieldProperty =
            DependencyProperty.Register("ParentField", typeof(IGenericInputField), typeof(XComboBox),
                    new FrameworkPropertyMetadata(new PropertyChangedCallback(ParentFieldPropertyChanged)));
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

        // Repeats the dependency-property change as PropertyChanged, so subscribers to that event
        // see a new parent.
        static void ParentFieldPropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {
            var thisobj = (XComboBox)obj;
            thisobj.NotifyPropertyChanged("ParentField");
        }
        #endregion


        #region Public methods
        // Builds a new, empty combo box for the given field, and the constructor makes it that
        // field's FieldControl. Nothing from this instance is copied.
        public IGenericFieldControl Clone(IGenericInputField parentField)
        {
            return new XComboBox(parentField);
        }

        public IGenericFieldControl Clone()
        {
            return new XComboBox();
        }

        // Number and Date fields are refused, as is any value that falls to default.
        public bool AllowType(FieldTypeEnum type)
        {
            switch (type)
            {
                case FieldTypeEnum.Text:
                    return true;
                case FieldTypeEnum.File:
                    return true;
                case FieldTypeEnum.Folder:
                    return true;
                case FieldTypeEnum.Number:
                    return false;
                case FieldTypeEnum.Date:
                    return false;
                case FieldTypeEnum.Boolean:
                    return true;
                default:
                    return false;
            }
        }

        // Always Yes for this control.
        public YesNoEither LimitToList
        {
            get { return YesNoEither.Yes; }
        }
        #endregion


        #region Code owner
        // Computed from the parent: a field named Width gives WidthControl. Assigned values are
        // dropped, and with no parent the name is empty.
        [System.ComponentModel.DefaultValue("")]
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        public string Name
        {
            get
            {
                //might be a previous field, dont have one anymore
                if (ParentField != null)
                    return ParentField.Name + "Control";
                else
                    return "";
            }
            set { }
        }

        // Both markers stay at -1 until set from outside; every set notifies, even with the same
        // value.
        private int m_codeLineEnd = -1;
        [System.ComponentModel.DefaultValue(-1)]
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        public virtual int CodeLineEnd
        {
            get { return m_codeLineEnd; }
            set { m_codeLineEnd = value; NotifyPropertyChanged("CodeLineEnd"); }
        }

        private int m_codeLineStart = -1;
        [System.ComponentModel.DefaultValue(-1)]
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        public virtual int CodeLineStart
        {
            get { return m_codeLineStart; }
            set { m_codeLineStart = value; NotifyPropertyChanged("CodeLineStart"); }
        }

        // Always null, so no rule events are taken from another owner.
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        public ICodeOwner IncludeRuleEventsFrom
        {
            get { return null; }
        }

        // Follows the parent field's flag and is false without one; the setter discards its value.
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
                //not supported
            }
        }

        // Defaults to true and notifies only on a real change.
        private bool m_isWatched = true;
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        public bool IsWatched
        {
            get { return m_isWatched; }
            set
            {
                bool blnChanged = !object.Equals(m_isWatched, value);
                m_isWatched = value;
                if (blnChanged)
                    NotifyPropertyChanged("IsWatched");
            }
        }
        #endregion

        #region Constructors
        // Links both ways before Initialize runs: ParentField points at the field, and the field's
        // FieldControl points at this control. The assert is debug-only; in other builds a null
        // field throws at the FieldControl line.
        public XComboBox(IGenericInputField parentField)
            : base()
        {
            System.Diagnostics.Debug.Assert(parentField != null);
            ParentField = parentField;
            ParentField.FieldControl = this;
            Initialize();
        }

        // Used by Clone(); ParentField stays null until assigned.
        public XComboBox()
            : base()
        {
            Initialize();
        }

        // A private NameScope per instance keeps the "userControl" registration from colliding
        // between controls.
        void Initialize()
        {
            //needed for custom namescope, either this or initializecomponent but not both
            System.Windows.NameScope.SetNameScope(this, new System.Windows.NameScope());
            this.RegisterName("userControl", this);
        }

        #endregion

        // The handlers are attached when the template is applied, not in the constructor.
        public override void OnApplyTemplate()
        {
            this.GotKeyboardFocus += new System.Windows.Input.KeyboardFocusChangedEventHandler(userControl_GotKeyboardFocus);
            this.LostKeyboardFocus += new System.Windows.Input.KeyboardFocusChangedEventHandler(userControl_LostKeyboardFocus);
            this.IsEnabledChanged += new DependencyPropertyChangedEventHandler(userControl_IsEnabledChanged);
        }

        #region Passing events up to containing field or page
        // These handlers declare RoutedEventArgs, which the keyboard-focus delegate accepts
        // because KeyboardFocusChangedEventArgs derives from it.
        void userControl_GotKeyboardFocus(object sender, RoutedEventArgs e)
        {
            ParentField.HasFocus = true;
        }

        // Focus moving between children bubbles up here while IsKeyboardFocusWithin is still true.
        // The event is then marked handled and the field keeps HasFocus, which is cleared only
        // when focus leaves the whole control.
        void userControl_LostKeyboardFocus(object sender, RoutedEventArgs e)
        {
            if (IsKeyboardFocusWithin)
            {
                e.Handled = true;
                return;
            }
            ParentField.HasFocus = false;
        }

        // Skips notifications that carry no change, then passes the new state to the field's
        // Enabled.
        void userControl_IsEnabledChanged(object sender, DependencyPropertyChangedEventArgs e)
        {
            if ((bool)e.OldValue == (bool)e.NewValue)
                return;

            ParentField.Enabled = (bool)e.NewValue;
        }
        #endregion
    }
}
