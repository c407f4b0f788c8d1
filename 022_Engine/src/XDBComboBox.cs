/*
 * Acts as a drop-down field control whose visible parts come entirely from a control template,
 * since the class builds no content of its own. The constructor links it to an input field both
 * ways, and the ParentField callback keeps a ValueChanged subscription on whichever field is
 * current, closing the template's drop-down when that field's value changes. Focus and enabled
 * handlers are attached in OnApplyTemplate and copy those states onto the field, while Name and
 * UserDefined are read from it. Initialize gives the control its own name scope containing itself
 * as userControl.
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
    [KBObject(true, true, false, new string[] { "ParentField" })]
    public class XDBComboBox : UserControl,
                                  INotifyPropertyChanged,//general
                                  IGenericFieldControl//interface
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

        public static readonly DependencyProperty ParentFieldProperty =
            DependencyProperty.Register("ParentField", typeof(IGenericInputField), typeof(XDBComboBox),
            new FrameworkPropertyMetadata(new PropertyChangedCallback(ParentFieldPropertyChanged)));

        // Moves the ValueChanged subscription from the old field to the new one, so only the
        // current field can close this control's drop-down. Either side may be null; on the first
        // assignment the old value is null and only the subscribe step runs.
        private static void ParentFieldPropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {
            XDBComboBox me = (XDBComboBox)obj;
            IGenericInputField genericInputField = (IGenericInputField)(e.OldValue);
            if (genericInputField != null)
            {
                genericInputField.ValueChanged -= me.ParentField_ValueChanged;
            }
            me.NotifyPropertyChanged("ParentField");
            genericInputField = (IGenericInputField)(e.NewValue);
            if (genericInputField != null)
            {
                genericInputField.ValueChanged += me.ParentField_ValueChanged;
            }
        }
        /// <summary>
        /// Clone
        /// </summary>
        /// <param name="parentField">field being cloned</param>
        public IGenericFieldControl Clone(IGenericInputField parentField)
        {
            // Creates a new control for parentField; assigning ParentField in its constructor runs
            // the callback, so the copy also subscribes to that field's ValueChanged.
            return (IGenericFieldControl)new XDBComboBox(parentField);
        }

        /// <summary>
        /// Clone without a field
        /// </summary>
        public IGenericFieldControl Clone()
        {
            // Unattached copy with no field, no subscription and an empty Name.
            return (IGenericFieldControl)new XDBComboBox();
        }

        /// <summary>
        /// Does this field type support this input field's type
        /// </summary>
        /// <param name="type">the input field's type</param>
        public bool AllowType(FieldTypeEnum type)
        {
            // Accepts Angle, Boolean, File, Integer and Directory, but not Real or any type not
            // listed here.
            switch (type)
            {
                case FieldTypeEnum.Angle:
                    return true;
                case FieldTypeEnum.Boolean:
                    return true;
                case FieldTypeEnum.File:
                    return true;
                case FieldTypeEnum.Integer:
                    return true;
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
            // Always No, the same answer the button field control gives.
            get { return YesNoEither.No; }
        }
        #endregion
        #region IGenericField and INamedObject
        /// <summary>
        /// Name of field (used for pane)
        /// </summary>
        [DefaultValue("")]
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        public string Name
        {
            // A field named Depth gives DepthControl; the name is empty when there is no field,
            // and assignments are ignored.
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

        // -1 until a line is set; the setter notifies on every assignment, and CodeLineStart below
        // works the same way.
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
            // Always null, so no rule events are taken from another code owner.
            get { return null; }

        }
        #endregion
        #region IKBObject
        // Read from the parent field, false when there is none; the setter ignores its value.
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
                // Notifies only on a real change; assigning the value it already holds raises
                // nothing.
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

        #region Event Handlers

        #endregion

        #region Control Builder
        #region Constructors
        /// <summary>
        /// Constructor
        /// </summary>
        /// <param name="parentField">input field this control is attached to</param>
        public XDBComboBox(IGenericInputField parentField)
        {
            // In release builds the assert is removed, and a null parentField throws at the
            // FieldControl assignment.
            Debug.Assert(!(parentField == null));
            //self syntax in C#
            ParentField = parentField;
            // Runs after ParentField is set, whose callback has by then subscribed to the field's
            // ValueChanged.
            ParentField.FieldControl = this;
            Initialize();
        }

        /// <summary>
        /// Constructor without a field
        /// </summary>
        public XDBComboBox()
        {
            Initialize();
        }

        // With no XAML behind this class, it creates its own name scope and registers itself as
        // userControl, so that name resolves to this control as it would for an x:Name in markup.
        private void Initialize()
        {
            NameScope.SetNameScope(this, new NameScope());
            RegisterName("userControl", this);
        }
        #endregion

        #region Form Controls
        /// <summary>
        /// Like the loaded event
        /// </summary>
        public override void OnApplyTemplate()
        {
            // Get references to the template's parts and set their initial
            // properties.
            this.GotKeyboardFocus += new KeyboardFocusChangedEventHandler(userControl_GotKeyboardFocus);
            this.LostKeyboardFocus += new KeyboardFocusChangedEventHandler(userControl_LostKeyboardFocus);
            // Focus and enabled changes reach the field only after a template has been applied,
            // because these subscriptions are made here rather than in the constructor.
            this.IsEnabledChanged += new DependencyPropertyChangedEventHandler(userControl_IsEnabledChanged);
        }
        #region user control events
        // Focus landing on the control or on anything in its template marks the field as focused.
        // These handlers dereference ParentField, so a field must be attached.
        private void userControl_GotKeyboardFocus(object sender, RoutedEventArgs e)
        {
            ParentField.HasFocus = true;
        }
        private void userControl_LostKeyboardFocus(object sender, RoutedEventArgs e)
        {
            //If KeyboardFocusChanged is within us, don't process
            if (IsKeyboardFocusWithin)
            {
                // Focus only moved between elements inside the control. Handling the bubbled event
                // keeps the field focused and stops the event from reaching ancestors.
                e.Handled = true;
            }
            else
            {
                // Focus has left the control and everything in its template.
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
                // Writes the new state to the field only when it differs from the old state.
                ParentField.Enabled = (bool)e.NewValue;
            }
        }
        #endregion

        // Called through the current field's ValueChanged; it looks up the template part named
        // combo and closes its drop-down, so any value change collapses the list.
        void ParentField_ValueChanged(object oldValue, object newValue)
        {
            ComboBox combo = this.GetTemplateChild("combo") as ComboBox;
            // GetTemplateChild gives null when no template is applied or no part is named combo,
            // and the as cast gives null when that part is not a ComboBox. In both cases nothing
            // happens.
            if (null != combo)
            {
                combo.IsDropDownOpen = false;
            }
        }


        #endregion
        #region Form Methods
        #endregion
        #endregion
    }
}
