/*
 * Wraps a templated button as a field's input control: a click runs whatever rule handlers are
 * attached to ButtonClicked, and any error they throw is shown to the user instead of being
 * raised. The control is built with its owning field and links back to it, and it takes its name
 * and user-defined flag from that field. Once the template is applied, focus and enabled changes
 * are passed up to the field, and the template's "btn" part is registered and wired to raise the
 * rule event. The rule script text is held raw in a dependency property and exposed in encoded
 * form for saving.
 */
using System;
using System.Data;
using System.Windows;
using System.Windows.Controls;

namespace Engine
{
    /// <summary>
    /// Besides the field-control contract, the class is a code owner: it carries the rule script, a
    /// code-line range and a watched flag, and it derives its identity from ParentField.
    /// </summary>
    [KBObject(true, true, false, new string[] { "ParentField" }, "", "", "")]
    public class XFieldButton : UserControl, IGenericFieldControl, ICodeOwner, IKBObject, INamedObject, System.ComponentModel.INotifyPropertyChanged
    {

        #region INotifyPropertyChanged Members

        public event System.ComponentModel.PropertyChangedEventHandler PropertyChanged;

        // Public so the static dependency-property callbacks can raise it through the instance;
        // with no subscribers it does nothing.
        public void NotifyPropertyChanged(string propertyName)
        {
            //raise the event passing the name of the property.
            if (PropertyChanged != null)
                PropertyChanged(this,
                   new System.ComponentModel.PropertyChangedEventArgs(propertyName));
        }
        #endregion

        #region Rule events
        // Handlers take no arguments, so a rule learns only that the click happened.
        public delegate void ButtonClickedEventHandler();
        [RuleEvent("RuleEventButtonClicked", "RuleEventButtonClickedDesc", true)]
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.kbc)]
        public event ButtonClickedEventHandler ButtonClicked;
        // Every click path ends here, whether from the UI or from ClickButton. When no handler is
        // attached, nothing runs. An exception from one handler stops the remaining ones. It is
        // caught here and shown with this control's Name and the event name, so a failing rule
        // never propagates into WPF's click routing.
        public void RaiseButtonClicked()
        {
            try
            {
                if (ButtonClicked != null)
                    ButtonClicked();
            }
            catch (Exception er)
            {
                var strButtonClicked = "ButtonClicked";
                KBMessage.ShowError(
                   string.Format(Properties.Resources.RuleError, Name, strButtonClicked, er.Message), er);
            }
        }
        #endregion

        #region XML properites
        // Holds the raw rule script. The default is an empty string, and each change runs
        // ButtonClickedCodePropertyChanged.
        public static readonly DependencyProperty ButtonClickedCodeProperty =
        DependencyProperty.Register("ButtonClickedCode", typeof(string), typeof(XFieldButton),
                        new PropertyMetadata("", new PropertyChangedCallback(ButtonClickedCodePropertyChanged)));
        [System.ComponentModel.DefaultValue("")]
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        public string ButtonClickedCode
        {
            get
            {
                return (string)GetValue(ButtonClickedCodeProperty);
            }
            set
            {
                SetValue(ButtonClickedCodeProperty, value);
            }
        }

        // EncodedButtonClickedCode is computed from ButtonClickedCode, so listeners must hear of
        // both whenever the raw text changes.
        static void ButtonClickedCodePropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {
            var thisobj = (XFieldButton)obj;
            thisobj.NotifyPropertyChanged("ButtonClickedCode");
            thisobj.NotifyPropertyChanged("EncodedButtonClickedCode");
        }

        // Of the two script properties, only this encoded form carries the kbc file marker, so the
        // script is written through EncodeString and read back through DecodeString.
        [System.ComponentModel.DefaultValue("")]
        [IncludeWhenNotUserDefined]
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.kbc)]
        public virtual string EncodedButtonClickedCode
        {
            get
            {
                return UtilityFunctions.EncodeString(ButtonClickedCode);
            }
            set
            {
                ButtonClickedCode = UtilityFunctions.DecodeString(value);
                // WPF skips the property-changed callback when the decoded text equals the current
                // value, so this line makes sure a notification still fires in that case.
                NotifyPropertyChanged("EncodedButtonClickedCode");
            }
        }
        private bool m_canOnlyDelete = false;
        [System.ComponentModel.DefaultValue(false)]
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.kbc)]
        public bool CanOnlyDelete
        {
            get { return m_canOnlyDelete; }
            set
            {
                // Notifies on every set, even when the value is unchanged.
                m_canOnlyDelete = value;
                NotifyPropertyChanged("CanOnlyDelete");
            }
        }

        public enum ButtonBehaviorEnum
        {
            Custom = 0,
            SelectFolder = 1
        };
        #endregion

        #region Public methods
        // Makes a fresh button for another field, and the constructor makes it that field's
        // FieldControl. No script, property values or handlers are carried over from this
        // instance.
        public IGenericFieldControl Clone(IGenericInputField parentField)
        {
            return new XFieldButton(parentField);
        }

        public IGenericFieldControl Clone()
        {
            return new XFieldButton();
        }

        // Only Folder and Boolean fields may use a button. Every other listed type, and any value
        // that falls to default, is refused.
        public bool AllowType(FieldTypeEnum type)
        {            
            switch (type)
            {
                case FieldTypeEnum.Text:
                    return false;
                case FieldTypeEnum.File:
                    return false;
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

        // A button offers no list of values, so it always reports No.
        public YesNoEither LimitToList
        {
            get { return YesNoEither.No; }
        }
        #endregion

        #region Dependency properties
        // The field this control belongs to; it is null for a control made with the parameterless
        // constructor.
        public static readonly DependencyProperty ParentFieldProperty =
            DependencyProperty.Register("ParentField", typeof(IGenericInputField), typeof(XFieldButton),
                    new FrameworkPropertyMetadata( new PropertyChangedCallback(ParentFieldPropertyChanged)));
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
        // also see a new parent.
        static void ParentFieldPropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {
            var thisobj = (XFieldButton)obj;
            thisobj.NotifyPropertyChanged("ParentField");
        }
        #endregion


        #region Code owner
        // Derived rather than stored: a field named Diameter gives DiameterControl, and the setter
        // discards whatever is assigned. This is the name shown in rule error messages.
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

        // Both code-line markers start at -1 and change only when set from outside; each set
        // notifies.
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

        // Always null, so this control takes rule events from no other owner.
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        public ICodeOwner IncludeRuleEventsFrom
        {
            get { return null; }
        }

        // Mirrors the parent field's flag. It is false with no parent, and assignments are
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

        // Starts true and raises IsWatched only when the value actually changes.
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
        // Sets ParentField and then the field's FieldControl, so control and field point at each
        // other before the name scope is created. The assert acts only in debug builds; otherwise
        // a null field throws at the FieldControl assignment.
        public XFieldButton(IGenericInputField parentField)
            : base()
        {
            System.Diagnostics.Debug.Assert(parentField != null);
            ParentField = parentField;
            ParentField.FieldControl = this;
            Initialize();
        }

        // Leaves ParentField null, so Name is empty and UserDefined is false until a field is
        // assigned.
        public XFieldButton()
            : base()
        {
            Initialize();
        }

        // Each instance gets its own NameScope, so registering "userControl" here does not clash
        // with other controls that use the same name.
        void Initialize()
        {
            //needed for custom namescope, either this or initializecomponent but not both
            System.Windows.NameScope.SetNameScope(this, new System.Windows.NameScope());
            this.RegisterName("userControl", this);
        }
        #endregion

        // Runs when the template is applied. The click handler is wired only if the template has a
        // Button named "btn"; without one, UI clicks raise nothing, while ClickButton still raises
        // ButtonClicked.
        public override void OnApplyTemplate()
        {
            this.GotKeyboardFocus += new System.Windows.Input.KeyboardFocusChangedEventHandler(userControl_GotKeyboardFocus);
            this.LostKeyboardFocus += new System.Windows.Input.KeyboardFocusChangedEventHandler(userControl_LostKeyboardFocus);
            this.IsEnabledChanged += new DependencyPropertyChangedEventHandler(userControl_IsEnabledChanged);

            //since we are using a custom name scope, need to find all templated child auto names and add to name scope
            Button btn = this.GetTemplateChild("btn") as Button;
            if (btn != null)
            {
                this.RegisterName(btn.Name, btn);
                btn.Click += new RoutedEventHandler(btn_Click);
            }
        }

        #region Passing events up to containing field or page
        // Focus landing on the control or any child sets the field's HasFocus.
        void userControl_GotKeyboardFocus(object sender, System.Windows.Input.KeyboardFocusChangedEventArgs e)
        {
            ParentField.HasFocus = true;
        }

        // LostKeyboardFocus bubbles up from children, so a move between two children arrives here
        // while focus is still inside. In that case the field keeps HasFocus and the event is
        // marked handled; HasFocus is cleared only when focus leaves the whole control.
        void userControl_LostKeyboardFocus(object sender, System.Windows.Input.KeyboardFocusChangedEventArgs e)
        {
            if (IsKeyboardFocusWithin)
            {
                e.Handled = true;
                return;
            }
            ParentField.HasFocus = false;
        }

        // Ignores notifications that carry no change, and otherwise copies the new enabled state
        // to the field.
        void userControl_IsEnabledChanged(object sender, DependencyPropertyChangedEventArgs e)
        {
            if ((bool)e.OldValue == (bool)e.NewValue)
                return;

            ParentField.Enabled = (bool)e.NewValue;
        }
        #endregion

        // Takes the same path as a real click, with this control as sender, so rule handlers fire
        // even without a template button.
        public void ClickButton()
        {
            btn_Click(this, new RoutedEventArgs());
        }
        void btn_Click(object sender, RoutedEventArgs e)
        {
            RaiseButtonClicked();
        }
    }
}
