/*
 * Wraps a WPF combo box in a field control that attaches to one input field and passes state
 * between the two. Setting ParentField subscribes the control to that field's ValueChanged event,
 * so every value change closes an open dropdown. The constructor links the field back to this
 * control through FieldControl. Keyboard focus and enabled state flow the other way: handlers
 * wired in the markup write HasFocus and Enabled onto the parent field. The Clone overloads make
 * fresh instances, either already bound to a field or unbound.
 */
using System;
using System.Data.OleDb;
using System.Windows;
using System.Windows.Controls;
using System.Diagnostics;
using System.ComponentModel;
using System.Xml.Xsl;

namespace Engine
{
    [KBObject(true, true, false, new string[] { "ParentField" }, "", "", "")]
    public partial class XDBComboBoxOld : UserControl, IGenericFieldControl, INotifyPropertyChanged
    {
        #region INotify

        public event PropertyChangedEventHandler PropertyChanged;

        public void NotifyPropertyChanged(String propertyName)
        {
            if (PropertyChanged != null)
                PropertyChanged(this, new PropertyChangedEventArgs(propertyName));
        }
        #endregion

        #region ParentField Property

        public static readonly DependencyProperty ParentFieldProperty = DependencyProperty.Register("ParentField",
        typeof(IGenericInputField), typeof(XDBComboBoxOld), new FrameworkPropertyMetadata(
        new PropertyChangedCallback(ParentFieldPropertyChanged)));

        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        public IGenericInputField ParentField
        {
            get { return (IGenericInputField)GetValue(ParentFieldProperty); }
            set { SetValue(ParentFieldProperty, value); }
        }

        // Moves the ValueChanged subscription from the old field to the new one. Removing the old
        // handler first stops a replaced field from still closing this control's dropdown. A null
        // on either side just skips that half.
        private static void ParentFieldPropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {
            XDBComboBoxOld newDeliverableControl = (XDBComboBoxOld)obj;

            //Make sure is removed.
            IGenericInputField oldField = (IGenericInputField)e.OldValue;
            if (oldField != null)
            {
                oldField.ValueChanged -= newDeliverableControl.ParentField_ValueChanged;
            }
            
            newDeliverableControl.NotifyPropertyChanged("ParentField");

            IGenericInputField newField = (IGenericInputField)e.NewValue;
            if (newField != null)
            {   
                newField.ValueChanged += newDeliverableControl.ParentField_ValueChanged;
            }
        }


        #endregion
        
        #region IGenericFieldControl

        // Builds a new control for the given field rather than copying this one. The new
        // instance's constructor registers itself as that field's FieldControl.
        public IGenericFieldControl Clone(IGenericInputField parentField)
        {
            return new XDBComboBoxOld(parentField);
        }

        // Produces an unbound instance whose ParentField stays null until it is set.
        public IGenericFieldControl Clone()
        {
            return new XDBComboBoxOld();
        }

        // The dropdown accepts boolean, date, number, string and selected-list fields. It refuses
        // colour and any type not listed.
        public bool AllowType(FieldTypeEnum type)
        {
            switch (type)
            {
                case (FieldTypeEnum.BooleanType):
                    return true;
                case (FieldTypeEnum.ColorType):
                    return false;
                case (FieldTypeEnum.DateType):
                    return true;
                case (FieldTypeEnum.NumberType):
                    return true;
                case (FieldTypeEnum.StringType):
                    return true;
                case (FieldTypeEnum.SelectedList):
                    return true;
                default:
                    return false;
            }
        }

        public YesNoEither LimitToList
        { get { return YesNoEither.No; } }

        // Both code-line properties start at -1 and raise a change notification on every set, even
        // when the value is unchanged.
        private int m_codeLineEnd = -1;
        [System.ComponentModel.DefaultValue(-1)]
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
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
            // Always null, so this control supplies no rule events of its own.
            get { return null; }
        }
 
       [System.ComponentModel.DefaultValue("")]
       [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        public string Name
        {
            // Derived from the parent field, so a field named Width yields WidthControl. With no
            // field the name is empty, and the setter discards whatever is assigned.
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

        // Mirrors the parent field's flag and is false without a field; assignments are ignored.
        public bool UserDefined
        {
            get
            {
                if (ParentField != null)
                {
                    return ParentField.UserDefined;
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

        private bool m_isWatched = true;
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        public bool IsWatched
        {
              get { return m_isWatched; }
            set
            {    // Do not move directly to bool variable, want to check for change first, because this function
                 //    runs a lot.
                bool nochange = !object.Equals(m_isWatched, value);
                m_isWatched = value;
                // Notification fires only when the new value differs from the old, so setting true
                // while already true raises nothing.
                if (nochange)
                {
                    this.NotifyPropertyChanged("IsWatched");
                }
            }
        }


        #endregion

        #region Constructor, initialization

        // Assigning ParentField first triggers the callback that subscribes to ValueChanged; the
        // back-link through FieldControl follows, then the visual tree is built. The assertion
        // runs only in debug builds, so otherwise a null field throws at the FieldControl
        // assignment.
        public XDBComboBoxOld(IGenericInputField parentField)
        {
            Debug.Assert(parentField != null);           
            this.ParentField = parentField;
            ParentField.FieldControl = this;
            this.Initialize();            
        }

        public XDBComboBoxOld()            
        {
            this.Initialize();
        }

        
        // Merges the shared dictionary before InitializeComponent so resources the markup refers
        // to can be found while it loads. The control is made its own DataContext so bindings
        // resolve against its own properties.
        private void Initialize()
        {
            this.Resources.MergedDictionaries.Add(SharedResourceDictionaryManager._me.SharedDictionary);

            this.DataContext = this;

            InitializeComponent();
        }

        #endregion

        #region Event handlers
        // The focus and enabled handlers read ParentField directly, so they rely on a field having
        // been set.
        void userControl_GotKeyboardFocus(object sender, RoutedEventArgs e)
        {
            this.ParentField.HasFocus = true;
        }

        // When focus moves between the label and combo box inside this control, focus is still
        // within it, so the event is marked handled and HasFocus stays true. HasFocus is cleared
        // only when focus leaves the control entirely.
        void userControl_LostKeyboardFocus(object sender, RoutedEventArgs e)
        {
            if (this.IsKeyboardFocusWithin)
            {
                e.Handled = true;

            }
            else
            {
                this.ParentField.HasFocus = false;
            }
        }

        // Passes the new enabled state to the field only when it actually changed.
        void userControl_IsEnabledChanged(object sender, DependencyPropertyChangedEventArgs e)
        {
            if ((bool)e.OldValue != (bool)e.NewValue)
            {
                this.ParentField.Enabled = (bool)e.NewValue;
            }
        }

        #endregion

        // Closes an open dropdown whenever the bound field's value changes.
        void ParentField_ValueChanged(object oldValue, object newValue)
        {
            combo.IsDropDownOpen = false;
        }
    }
}
