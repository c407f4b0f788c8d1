/*
 * Provides a WPF user control that acts as the check box front end of an input field. It is
 * created for a parent field and records itself as that field's control. From then on it forwards
 * keyboard focus and enabled state to the field. Values that rule code reads, such as Name and
 * UserDefined, come from the parent field, while its own settings raise PropertyChanged when set.
 * Focus and enabled handlers are attached only in OnApplyTemplate, after the constructors and
 * Initialize have run, and they expect ParentField to be set.
 */
using System;

using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;
using System.Windows.Markup;
using System.ComponentModel;
using System.Diagnostics;
using System.Runtime.CompilerServices;

namespace Engine
{
    [KBObject(true, true, false, // In, out, resource
        new string[] { "ParentField" }, "", "", "")] // names of dependent properties
    public class XCheckBox : UserControl, IGenericFieldControl, ICodeOwner
    {
        #region Implementation of INotifyPropertyChanged

        public event PropertyChangedEventHandler PropertyChanged;

        // Raises PropertyChanged for the given name only when at least one handler is attached;
        // the setters here and the ParentField callback all report through it.
        public void NotifyPropertyChanged(string propertyName)
        {
            if (PropertyChanged != null)
            {
                PropertyChanged(this, new PropertyChangedEventArgs(propertyName));
            }
        }

        #endregion


        #region Public interface
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        public IGenericInputField ParentField
        {
        	get { return (IGenericInputField)GetValue(ParentFieldProperty); }
        	set { SetValue(ParentFieldProperty, value); }
        }

        // Using a DependencyProperty as the backing store for ParentField.  This enables animation, styling, binding, etc...
        public static readonly DependencyProperty ParentFieldProperty =
            DependencyProperty.Register("ParentField", typeof(IGenericInputField), typeof(XCheckBox), 
            new FrameworkPropertyMetadata(new PropertyChangedCallback(ParentFieldPropertyChanged)));

        // Called by WPF whenever ParentField changes, including through binding or styling, and
        // relays the change as a PropertyChanged event so INotifyPropertyChanged listeners see it
        // too.
        private static void ParentFieldPropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {
            XCheckBox xcontrol = (XCheckBox)obj;
            xcontrol.NotifyPropertyChanged("ParentField");
        }


        // Builds a new control for the given field; because that constructor sets the field's
        // FieldControl, the field ends up pointing at the clone rather than at this instance.
        public IGenericFieldControl Clone(IGenericInputField parentField)
        {
            return new XCheckBox(parentField);
        }
        // Builds a control with no parent field; nothing from this instance is carried over.
        public IGenericFieldControl Clone()
        {
            return new XCheckBox();
        }


        // Accepts BooleanField and OptionSetField as well as the rectangle, relation, report,
        // numeric and string field types; any other value falls through to false.
        public bool AllowType(FieldTypeEnum type)
        {
            switch (type)
            {
                case FieldTypeEnum.BooleanField:
                case FieldTypeEnum.OptionSetField:
                    return true;

                case FieldTypeEnum.RectangleField:
                case FieldTypeEnum.RelationField:
                case FieldTypeEnum.ReportField:
                case FieldTypeEnum.NumericField:
                case FieldTypeEnum.StringField:
                    return true;
            }
            return false;
        }

        // Always No, whatever the parent field holds.
        public YesNoEither LimitToList
        {
            get
            {
                return YesNoEither.No;
            }
        }

        // These properties are for rule code and are kept in sync with the ParentField values
        [DefaultValue("")]
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        public string Name
        {
            // Derived from the parent field's name, so a field named Width yields WidthControl;
            // without a parent field the result is empty, and assignments are ignored.
            get
            {
                return ParentField != null ? ParentField.Name + "Control" : string.Empty;
            }
            set
            {
                return; // This is not really settable.
            }
        }

        // Both code line fields start at -1, and their setters raise a notification on every
        // assignment, even when the value is unchanged.
        private int m_codeLineEnd = -1;
        [DefaultValue(-1)]
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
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

        private int m_codeLineStart = -1;
        [DefaultValue(-1)]
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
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
            // Always null, so no other owner's rule events are included.
            get { return null; }
        }

        public bool UserDefined
        {
            get
            {
                // Mirrors the parent field and falls back to false when there is none; assignments
                // are ignored.
                return ParentField == null ? false : ParentField.UserDefined;
            }
            set
            {
                return;
            }
        }

        private bool m_isWatched = true;
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        public bool IsWatched
        {
            get
            {
                return m_isWatched;
            }
            set
            {
                // Starts as true and, unlike the code line setters, notifies only when the value
                // actually changes.
                bool changed = !object.Equals(m_isWatched, value);
                m_isWatched = value;
                if (changed)
                {
                    NotifyPropertyChanged("IsWatched");
                }
            }
        }



        #endregion


        #region Constructor
        public XCheckBox(IGenericInputField parentField) : base()
        {
            // The assertion is evaluated only in debug builds.
            Debug.Assert(Object.ReferenceEquals(parentField, null) == false);
            this.ParentField = parentField; // Must be set before initialization
            this.ParentField.FieldControl = this; // Set up the reverse reference.
            Initialize();
        }

        // Leaves ParentField unset; the focus and enabled handlers read ParentField, so a field
        // has to be assigned before they fire.
        public XCheckBox() : base()
        {
            Initialize();
        }
        #endregion


        #region Private interface

        private void Initialize()
        {
            // Needs to be a name scope so the controls can reference each other.
            NameScope.SetNameScope(this, new NameScope());

            // Need to set the name of the top level object otherwise 
            // subsequent calls to FindName might fail.
            RegisterName("userControl", this);
         }


        // Subscribes the focus and enabled handlers when the template is applied, not in the
        // constructors.
        public override void OnApplyTemplate()
        {
            GotKeyboardFocus += new KeyboardFocusChangedEventHandler(userControl_GotKeyboardFocus);
            LostKeyboardFocus += new KeyboardFocusChangedEventHandler(userControl_LostKeyboardFocus);
            IsEnabledChanged += new DependencyPropertyChangedEventHandler(userControl_IsEnabledChanged);
        }

        // Keyboard focus events bubble, so focus landing on any element inside this control also
        // marks the field as focused.
        private void userControl_GotKeyboardFocus(object sender, RoutedEventArgs e)
        {
            ParentField.HasFocus = true;
        }

        // The early return leaves HasFocus true while keyboard focus is still within this control;
        // the field is cleared only once focus has left it entirely.
        private void userControl_LostKeyboardFocus(object sender, RoutedEventArgs e)
        {
            if (IsKeyboardFocusWithin)
            {
                e.Handled = true;   // This control will capture the mouse on for button presses
                                    // So don't do anything here in this case.
                return;
            }

            ParentField.HasFocus = false;
        }

        // Casts both values to bool and copies only a real change to the field, so going from true
        // to false sets Enabled to false.
        private void userControl_IsEnabledChanged(object sender, DependencyPropertyChangedEventArgs e)
        {
            // IsEnabled Attributed property SHOULD propagate to parent element
            // but it doesn't in some cases, so need to catch it and propagate
            if ((bool)e.OldValue != (bool)e.NewValue)
            {
                ParentField.Enabled = (bool)e.NewValue;
            }
        }
        
        #endregion

    }

}
