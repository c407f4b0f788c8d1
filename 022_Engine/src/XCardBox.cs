/*
 * Acts as a field's input control that reports entry limited to list values, and it reports its
 * focus and enabled state to the field that owns it. Construction with a field makes the control
 * that field's FieldControl, and its name and user-defined flag are read back from the field. The
 * focus and enabled handlers are attached only once the template is applied. Text, file, folder
 * and boolean fields may use it, and it has no rule events or template parts of its own.
 */
using System;
using System.Windows;
using System.Windows.Controls;

namespace Engine
{
    /// <summary>
    /// Shares the field-control and code-owner members of the other two controls, without a rule
    /// script.
    /// </summary>
    [KBObject(true, true, false, new string[] { "ParentField" }, "", "", "")]
    public class XCardBox : UserControl, IGenericFieldControl, ICodeOwner, IKBObject, INamedObject, System.ComponentModel.INotifyPropertyChanged
    {

        #region INotifyPropertyChanged Members
        public event System.ComponentModel.PropertyChangedEventHandler PropertyChanged;

        // Public so the static callback for ParentField can call it on the instance; nothing
        // happens without subscribers.
        public void NotifyPropertyChanged(string propertyName)
        {
            //raise the event passing the name of the property.
            if (PropertyChanged != null)
                PropertyChanged(this,
                   new System.ComponentModel.PropertyChangedEventArgs(propertyName));
        }
        #endregion


        #region Dependency properties
        // The owning field, left null by the parameterless constructor.
        public static readonly DependencyProperty ParentFieldProperty =
            DependencyProperty.Register("ParentField", typeof(IGenericInputField), typeof(XCardBox),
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

        // Turns the dependency-property change into a PropertyChanged event for subscribers to
        // that interface.
        static void ParentFieldPropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {
            var thisobj = (XCardBox)obj;
            thisobj.NotifyPropertyChanged("ParentField");
        }
        #endregion

        #region Public methods
        // Returns a blank card box bound to MyParentField, which the constructor registers as that
        // field's FieldControl. No state of this instance is carried over.
        public IGenericFieldControl Clone(IGenericInputField MyParentField)
        {
            return new XCardBox(MyParentField);
        }

        public IGenericFieldControl Clone()
        {
            return new XCardBox();
        }

        // Refuses Number and Date, and anything that reaches default; the other four listed types
        // are accepted.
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

        // Reports Yes regardless of the field.
        public YesNoEither LimitToList
        {
            get { return YesNoEither.Yes; }
        }
        #endregion


        #region Code owner
        // Built from the parent on every read, for example a field named Material gives
        // MaterialControl. It is empty with no parent, and anything assigned is ignored.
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

        // Start and end markers are -1 until set elsewhere; each assignment notifies, whether or
        // not the value changed.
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

        // Returns null, so rule events come from no other owner.
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        public ICodeOwner IncludeRuleEventsFrom
        {
            get { return null; }
        }

        // Reads the parent field's flag and returns false when there is no parent; writes are
        // ignored.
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

        // True by default; IsWatched is raised only when the stored value differs from the new
        // one.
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
        // Assigns ParentField and then sets the field's FieldControl to this control, so each
        // refers to the other. Debug builds assert on a null field; other builds throw at the
        // FieldControl assignment.
        public XCardBox(IGenericInputField parentField)
            : base()
        {
            System.Diagnostics.Debug.Assert(parentField != null);
            ParentField = parentField;
            ParentField.FieldControl = this;
            Initialize();
        }

        // Used by Clone() without a field, so ParentField is null until set.
        public XCardBox()
            : base()
        {
            Initialize();
        }

        // Gives each instance a fresh NameScope, so "userControl" can be registered in every card
        // box without a duplicate-name clash.
        void Initialize()
        {
            //needed for custom namescope, either this or initializecomponent but not both
            System.Windows.NameScope.SetNameScope(this, new System.Windows.NameScope());
            this.RegisterName("userControl", this);
        }
        #endregion

        // The handlers are hooked here, once the template exists, rather than at construction.
        public override void OnApplyTemplate()
        {
            this.GotKeyboardFocus += new System.Windows.Input.KeyboardFocusChangedEventHandler(userControl_GotKeyboardFocus);
            this.LostKeyboardFocus += new System.Windows.Input.KeyboardFocusChangedEventHandler(userControl_LostKeyboardFocus);
            this.IsEnabledChanged += new DependencyPropertyChangedEventHandler(userControl_IsEnabledChanged);
        }

        #region Passing events up to containing field or page
        // Declared with RoutedEventArgs, which the keyboard-focus delegate accepts because
        // KeyboardFocusChangedEventArgs derives from it.
        void userControl_GotKeyboardFocus(object sender, RoutedEventArgs e)
        {
            ParentField.HasFocus = true;
        }

        // Because the event bubbles from children, a move from one child to another reaches here
        // with focus still inside. The event is then marked handled and HasFocus stays set; the
        // flag is cleared only when focus leaves the control.
        void userControl_LostKeyboardFocus(object sender, RoutedEventArgs e)
        {
            if (IsKeyboardFocusWithin)
            {
                e.Handled = true;
                return;
            }
            ParentField.HasFocus = false;
        }

        // Returns early when old and new values match; otherwise the field's Enabled takes the new
        // value.
        void userControl_IsEnabledChanged(object sender, DependencyPropertyChangedEventArgs e)
        {
            if ((bool)e.OldValue == (bool)e.NewValue)
                return;

            ParentField.Enabled = (bool)e.NewValue;
        }
        #endregion
    }
}
