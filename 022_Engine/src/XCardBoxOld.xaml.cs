/*
 * Shows an input field as a list box and keeps the owning field's focus and enabled state in step
 * with it. The constructor that takes a field stores it in ParentField and makes this control the
 * field's FieldControl before building the XAML. The parameterless constructor instead merges the
 * shared resource dictionary and leaves ParentField unset. Keyboard focus and IsEnabled changes
 * flow out to ParentField, while Name and UserDefined are read from it. The code-line and watch
 * properties hold per-instance state and raise PropertyChanged so bound views refresh.
 */
using System;
using System.ComponentModel;
using System.Diagnostics;
using System.Windows;
using System.Windows.Controls;

namespace Engine
{
    /// <summary>
    /// Interaction logic for XCardBoxOld.xaml
    /// </summary>
    [KBObject(true, true, false, new string[] { "ParentField" }, "", "", "")]
    public partial class XCardBoxOld : UserControl, IGenericFieldControl, ICodeOwner, IKBObject, INamedObject, System.ComponentModel.INotifyPropertyChanged
    {
        #region Constructors
        // parentField must not be null. Assigning FieldControl links the field and the control
        // both ways from the moment the control is built.
        public XCardBoxOld(IGenericInputField parentField)
        {
            Debug.Assert(parentField != null);
            this.ParentField = parentField;
            this.ParentField.FieldControl = this;
            Initialize();
        }
        // ParentField stays null here, so it must be assigned before the control takes keyboard
        // focus or changes its enabled state, because those handlers dereference it.
        public XCardBoxOld() { Resources.MergedDictionaries.Add(SharedResourceDictionaryManager._me.SharedDictionary); Initialize(); }
        #endregion
        #region Interface Definitions
        public event System.ComponentModel.PropertyChangedEventHandler PropertyChanged;
        // The event is raised only when there is at least one subscriber.
        public void NotifyPropertyChanged(string propertyName) { if (this.PropertyChanged != null) this.PropertyChanged(this, new System.ComponentModel.PropertyChangedEventArgs(propertyName)); }
        #endregion
        #region Custom Window Code
        private void Initialize()
        {
            InitializeComponent();
        }
        #endregion
        #region Private Event Handlers
        // GotKeyboardFocus is a routed event, so it also fires when focus lands on a child such as
        // the inner list box.
        private void userControl_GotKeyboardFocus(object sender, RoutedEventArgs e)
        {
            ParentField.HasFocus = true;
        }

        // LostKeyboardFocus also arrives when focus moves from one child to another inside this
        // control. In that case IsKeyboardFocusWithin is still true, so the event is marked
        // handled and the field keeps its focus. HasFocus becomes false only when focus leaves the
        // control entirely.
        private void userControl_LostKeyboardFocus(object sender, RoutedEventArgs e)
        {
            if (this.IsKeyboardFocusWithin)
                e.Handled = true;
            else
                ParentField.HasFocus = false;
        }
        private void userControl_IsEnabledChanged(object sender, DependencyPropertyChangedEventArgs e)
        {
            // The value is passed on to the field only when it really changed, which avoids
            // redundant writes to ParentField.Enabled.
            if ((bool)e.OldValue != (bool)e.NewValue)
            {
                ParentField.Enabled = (bool)e.NewValue;
            }
        }
        #endregion
        #region IInputField Implementation
        // ParentField is a dependency property so it can take part in bindings. Its callback also
        // raises PropertyChanged, so listeners that use INotifyPropertyChanged see the change too.
        public static readonly DependencyProperty ParentFieldProperty =
            DependencyProperty.Register("ParentField", typeof(IGenericInputField), typeof(XCardBoxOld),
                new FrameworkPropertyMetadata(new PropertyChangedCallback(XCardBoxOld.ParentFieldPropertyChanged)));

        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        public IGenericInputField ParentField
        {
            get
            {
                return (IGenericInputField)this.GetValue(ParentFieldProperty);
            }
            set
            {
                this.SetValue(ParentFieldProperty, value);
            }
        }

        private static void ParentFieldPropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {
            XCardBoxOld o = (XCardBoxOld)obj;
            o.NotifyPropertyChanged("ParentField");
        }

        // The clone goes through the linking constructor, so it becomes MyParentField's
        // FieldControl. Code-line and watch values are not copied and start from their defaults.
        public IGenericFieldControl Clone(IGenericInputField MyParentField)
        {
            return new XCardBoxOld(MyParentField);
        }
        // The clone has no parent field, so ParentField must be assigned before it handles focus
        // or enabled changes.
        public IGenericFieldControl Clone()
        {
            return new XCardBoxOld();
        }
        // Text, Number, Equation and Integer fields are accepted. Yes_No, Yes_No_Either and any
        // other type return false.
        public bool AllowType(FieldTypeEnum type)
        {
                switch (type)
                {
                    case FieldTypeEnum.Text:
                        return true;
                    case FieldTypeEnum.Number:
                        return true;
                    case FieldTypeEnum.Equation:
                        return true;
                    case FieldTypeEnum.Yes_No:
                        return false;
                    case FieldTypeEnum.Yes_No_Either:
                        return false;
                    case FieldTypeEnum.Integer:
                        return true;
                    default:
                        return false;
                } 
        }

        public YesNoEither LimitToList
        {
            get
            {
                // Always Yes, whatever the parent field holds.
                return YesNoEither.Yes;
            }
        }
        [System.ComponentModel.DefaultValue("")]
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        public string Name
        {
            get
            {
                // The name is built from the parent field's name: for example, a field named
                // "Width" yields "WidthControl". Without a parent the name is empty, and the
                // setter ignores any writes.
                if (ParentField != null)
                    return ParentField.Name + "Control";
                else
                    return "";
            }
            set
            {
                // Do nothing, name is read only
            }
        }
        // Both values start at -1, matching their DefaultValue attributes.
        private int m_codeLineEnd = -1;
        private int m_codeLineStart = -1;
        private bool m_isWatched = true;

        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        [DefaultValue(-1)]
        public virtual int CodeLineEnd
        {
            get { return m_codeLineEnd; }
            set { m_codeLineEnd = value; NotifyPropertyChanged("CodeLineEnd"); }
        }

        [DefaultValue(-1)]
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        public virtual int CodeLineStart
        {
            get { return m_codeLineStart; }
            set { m_codeLineStart = value; NotifyPropertyChanged("CodeLineStart"); }
        }

        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        public ICodeOwner IncludeRuleEventsFrom
        {
            // Always returns null.
            get { return null; }
        }
        public bool UserDefined
        {
            // Mirrors the parent's flag and is false when there is no parent. Writes are ignored.
            get { if (ParentField != null) return ParentField.UserDefined; else return false; }
            set { /* Do nothing */  }
        }

        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        public bool IsWatched
        {
            get { return m_isWatched; }
            // PropertyChanged is raised only when the value differs. The CodeLine setters, by
            // contrast, raise it on every set.
            set { bool changed = !object.Equals(m_isWatched, value); m_isWatched = value; if (changed) NotifyPropertyChanged("IsWatched"); }
        }
        #endregion
    }
}
