/*
 * Provides a colour-picker field control that attaches to one input field and accepts only colour
 * fields. It has no markup of its own, so it creates its own name scope, registers itself under
 * userControl, and looks for a btnColor button in whatever template is applied. When the template
 * is applied, it hooks focus and enabled handlers that write HasFocus and Enabled onto the parent
 * field. It also wires the button to a dialog that edits the field's value. Setting ParentField
 * only raises a change notification, with no subscription to the field's events.
 */
using System;
using System.Data.OleDb;
using System.Windows;
using System.Windows.Controls;
using System.Diagnostics;
using System.ComponentModel;
using System.Xml.Xsl;
using Microsoft.Samples.CustomControls;

namespace Engine
{
    [KBObject(true, true, false, new string[] { "ParentField" }, "", "", "")]
    public class  XColorPicker : UserControl, IGenericFieldControl, INotifyPropertyChanged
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
        typeof(IGenericInputField), typeof(XColorPicker), new FrameworkPropertyMetadata(
        new PropertyChangedCallback(ParentFieldPropertyChanged)));

        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        public IGenericInputField ParentField
        {
            get { return (IGenericInputField)GetValue(ParentFieldProperty); }
            set { SetValue(ParentFieldProperty, value); }
        }

        // Only raises PropertyChanged so bindings see the new field; nothing is subscribed on the
        // field itself.
        private static void ParentFieldPropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {
            XColorPicker newDeliverableControl = (XColorPicker)obj;
            newDeliverableControl.NotifyPropertyChanged("ParentField");
        }


        #endregion
        
        #region IGenericFieldControl

        // Returns a new control tied to the given field; its constructor sets that field's
        // FieldControl to the new instance.
        public IGenericFieldControl Clone(IGenericInputField parentField)
        {
            return new XColorPicker(parentField);
        }

        // Returns an unbound instance whose ParentField stays null. The focus, enabled and button
        // handlers need a field set before they run.
        public IGenericFieldControl Clone()
        {
            return new XColorPicker();
        }

        // Accepts colour fields only; every other type, including unlisted ones, is refused.
        public bool AllowType(FieldTypeEnum type)
        {
            switch (type)
            {
                case (FieldTypeEnum.BooleanType):
                    return false;
                case (FieldTypeEnum.ColorType):
                    return true;
                case (FieldTypeEnum.DateType):
                    return false;
                case (FieldTypeEnum.NumberType):
                    return false;
                case (FieldTypeEnum.StringType):
                    return false;
                case (FieldTypeEnum.SelectedList):
                    return false;
                default:
                    return false;
            }
        }

        public YesNoEither LimitToList
        { get { return YesNoEither.No; } }


        // Both code-line properties start at -1 and notify on every assignment, whether or not the
        // value changed.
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
            // Always null, so no rule events are taken from another owner.
            get { return null; }
        }

       [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
       [System.ComponentModel.DefaultValue("")]
        public string Name
        {
            // Built from the parent field's name plus Control, so a field named Fill gives
            // FillControl. The name is empty when no field is set, and assignments are discarded.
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

        public bool UserDefined
        {
            // Forwards the parent field's flag and is false when there is none; the setter does
            // nothing.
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
                // PropertyChanged is raised only when the stored value actually differs from the
                // incoming one.
                if (nochange)
                {
                    this.NotifyPropertyChanged("IsWatched");
                }
            }
        }


        #endregion

        #region Constructor, initialization

        // Sets ParentField before linking the field back through FieldControl, then builds the
        // name scope. With the debug assertion compiled out, a null field throws at the
        // FieldControl line.
        public XColorPicker(IGenericInputField parentField)
        {
            Debug.Assert(parentField != null);           
            this.ParentField = parentField;
            ParentField.FieldControl = this;
            this.Initialize();            
        }

        public XColorPicker()            
        {
            this.Initialize();
        }

        
        // Gives the control a name scope of its own and registers the control as userControl in
        // it. Names inside this control, including the template button registered later, then
        // resolve within this scope.
        private void Initialize()
        {
            NameScope.SetNameScope(this, new NameScope());
            this.RegisterName("userControl", this);
        }

        #endregion

        // Handlers are attached here, next to the lookup of the template's btnColor part. If the
        // template has no Button by that name, the control still tracks focus and enabled state
        // but offers no way to open the dialog.
        public override void OnApplyTemplate()
        {
            base.OnApplyTemplate();
            this.GotKeyboardFocus += new System.Windows.Input.KeyboardFocusChangedEventHandler(userControl_GotKeyboardFocus);
            this.LostKeyboardFocus += new System.Windows.Input.KeyboardFocusChangedEventHandler(userControl_LostKeyboardFocus);
            this.IsEnabledChanged += new DependencyPropertyChangedEventHandler(userControl_IsEnabledChanged);

            Button button = this.GetTemplateChild("btnColor") as Button;
            if (button != null)
            {
                // Registers the button under its own name in the scope created by Initialize.
                this.RegisterName(button.Name, button);
                button.Click += new RoutedEventHandler(btnColor_Click);
            }

        }

        // Seeds the dialog with the field's current value, which must be a Color for the cast to
        // succeed. The chosen colour is written back as its string form only when the dialog
        // returns true; cancelling leaves the field untouched.
        private void btnColor_Click(object sender, RoutedEventArgs e)
        {
            ColorPickerDialog dialog = new ColorPickerDialog();
            dialog.StartingColor = (System.Windows.Media.Color)ParentField.Value;
            bool sv = (bool)dialog.ShowDialog();
            if (sv)
                ParentField.Value = dialog.SelectedColor.ToString();
        }

        #region Event handlers
        void userControl_GotKeyboardFocus(object sender, RoutedEventArgs e)
        {
            this.ParentField.HasFocus = true;
        }

        // When focus passes between parts inside the control, IsKeyboardFocusWithin stays true, so
        // the event is marked handled and HasFocus stays set. HasFocus is cleared only when focus
        // leaves the control.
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

        // Copies the new enabled state to the field only on a real change.
        void userControl_IsEnabledChanged(object sender, DependencyPropertyChangedEventArgs e)
        {
            if ((bool)e.OldValue != (bool)e.NewValue)
            {
                this.ParentField.Enabled = (bool)e.NewValue;
            }
        }

        #endregion
    }
}
