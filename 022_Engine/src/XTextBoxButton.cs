/*
 * Shows an input field as a text box with a side button, and ties it to an owning input field; the
 * main constructor registers the control as that field's control. Once the template is applied,
 * handlers go on the templated text box and button. The button either raises the user rule event
 * ButtonClicked or opens a folder or file picker, and the picked path is written to the parent
 * field's value. Key presses are filtered by the parent's data type. Double fields accept digits,
 * a leading minus and one culture decimal separator, up to the field's precision. Integer fields
 * accept digits only. Focus and enabled changes are passed on to the parent field.
 */
using Microsoft.VisualBasic;
using System;
using System.ComponentModel;
using System.Diagnostics;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;

namespace Engine
{
    /// <summary>
    /// Key filtering and button handling start only after OnApplyTemplate has run, and GetFolder
    /// reads the templated text box directly, so the template must supply the parts named "tb" and
    /// "btn".
    /// </summary>
    [KBObject(true, true, false, new string[] { "ParentField" })]
    public class XTextBoxButton : UserControl, IGenericFieldControl, ICodeOwner, IKBObject, INamedObject, INotifyPropertyChanged
    {
        #region XTextBoxButton render tools

        // User rule source in plain text; EncodedButtonClickedCode exposes this same field in
        // encoded form for saving.
        private string m_buttonClickedCode = "";
        // Custom by default, so a button with no behavior set raises ButtonClicked.
        private ButtonBehaviorEnum _buttonBehavior = ButtonBehaviorEnum.Custom;
        // Used only by GetFile, as the open-file dialog's filter string.
        private string m_filter = "";
        // When true, the preview key handler makes Backspace clear the whole text and swallows
        // Space.
        private bool m_canOnlyDelete = false;
        // -1 means no code line range applies; the same holds for the start line below.
        private int m_codeLineEnd = -1;
        private int m_codeLineStart = -1;
        private bool m_isWatched = true;


        /// <summary>
        /// Default constructor.
        /// </summary>
        /// <param name="parentField"></param>
        /// <param name="buttonBehavior"></param>
        /// <param name="filter"></param>
        public XTextBoxButton(IGenericInputField parentField, ButtonBehaviorEnum buttonBehavior, string filter)
        {
            // parentField must not be null: the assertion runs only in debug builds, and the
            // following lines dereference it.
            Debug.Assert(parentField != null);
            ParentField = parentField;
            // Registers this control as the field's control, so the field and the control refer to
            // each other.
            ParentField.FieldControl = this;
            ButtonBehavior = buttonBehavior;
            Filter = filter;

            // Runs after the properties are set; the parameterless constructor calls it too, so
            // every instance gets its own name scope.
            Initialize();
        }

        /// <summary>
        /// Default constructor when no filter is specified.
        /// </summary>
        /// <param name="parentField"></param>
        /// <param name="buttonBehavior"></param>
        public XTextBoxButton(IGenericInputField parentField, ButtonBehaviorEnum buttonBehavior) : this(parentField, buttonBehavior, "")
        {
        }

        /// <summary>
        /// Constructor accepting a parent input text field.
        /// </summary>
        /// <param name="parentField">Parent input field.</param>
        public XTextBoxButton(IGenericInputField parentField) : this(parentField, ButtonBehaviorEnum.Custom, "")
        {
        }

        /// <summary>
        /// Default constructor.
        /// </summary>
        public XTextBoxButton()
        {
            Initialize();
        }

        /// <summary>
        /// Recreate references when clone.
        /// </summary>
        private void Initialize()
        {
            // Gives each instance its own name scope, so the names registered here and in
            // OnApplyTemplate resolve within this control and do not clash with other instances in
            // the same window.
            NameScope.SetNameScope(this, new NameScope());
            RegisterName("userControl", this);
        }

        /// <summary>
        /// Call this method when the control has been rendered.
        /// </summary>
        public override void OnApplyTemplate()
        {
            // Attached only once the template is applied, so a control whose template never loads
            // passes no focus or enabled changes to its parent field.
            GotKeyboardFocus += userControl_GotKeyboardFocus;
            LostKeyboardFocus += userControl_LostKeyboardFocus;
            IsEnabledChanged += userControl_IsEnabledChanged;

            // keyboard enter is registered on text box control
            TextBox tb = GetTemplateChild("tb") as TextBox;
            // Template parts are optional: without a text box named "tb" no key filtering is
            // attached.
            if (tb != null)
            {
                RegisterName(tb.Name, tb);
                // PreviewKeyDown tunnels before KeyDown bubbles, so the delete-only handling runs
                // first and can mark a key handled before the data-type filter sees it.
                tb.KeyDown += new KeyEventHandler(tb_KeyDown);
                tb.PreviewKeyDown += new KeyEventHandler(tb_PreviewKeyDown);
            }

            // mouse click is registered on button
            Button btn = GetTemplateChild("btn") as Button;
            // Without a button named "btn", clicks do nothing, although ClickButton still runs the
            // behavior.
            if (btn != null)
            {
                RegisterName(btn.Name, btn);
                btn.Click += new RoutedEventHandler(btn_Click);
            }
        }

        /// <summary>
        /// When the button has been clicked, define behavior.
        /// </summary>
        /// <param name="sender"></param>
        /// <param name="e"></param>
        private void btn_Click(object sender, RoutedEventArgs e)
        {
            // The default branch catches any value outside the three named members and treats it
            // like Custom.
            switch (ButtonBehavior)
            {
                case ButtonBehaviorEnum.Custom:
                    {
                        RaiseButtonClicked();
                    } break;
                case ButtonBehaviorEnum.SelectFolder:
                    {
                        GetFolder();
                    } break;
                case ButtonBehaviorEnum.SelectFile:
                    {
                        GetFile();
                    } break;
                default:
                    {
                        RaiseButtonClicked();
                    } break;
            }
        }

        /// <summary>
        /// Filter out characters and key identifiers entered by the user.
        /// </summary>
        /// <param name="sender"></param>
        /// <param name="e"></param>
        private void tb_KeyDown(object sender, KeyEventArgs e)
        {
            // sender is the templated text box, the only element this handler is attached to.
            TextBox tb = sender as TextBox;

            // Tab stays unhandled so focus navigation still works. Enter, in the next branch,
            // pushes the text into the bound source at once instead of waiting for the binding's
            // usual update trigger.
            if (e.Key == Key.Tab)
            {
                // keep default tab navigation
            }
            else if (e.Key == Key.Enter)
            {
                ((TextBox)sender).GetBindingExpression(TextBox.TextProperty).UpdateSource();
            }
            else
            {
                // Every other key is filtered by the parent field's data type; fields that are
                // neither double nor int accept all keys.
                Debug.Assert(ParentField != null, "parent field needs to be declared");
                // With Shift held the top-row digit keys type symbols such as '!' or '%', so number
                // fields swallow them.
                if ((Keyboard.Modifiers & ModifierKeys.Shift) != 0 && e.Key >= Key.D0 && e.Key <= Key.D9
                    && (ParentField.DataType.Equals(typeof(double)) || ParentField.DataType.Equals(typeof(int))))
                {
                    e.Handled = true;
                }

                // numeric digit limited by number of decimal places
                if (ParentField.DataType.Equals(typeof(double)))
                {
                    // Any key not listed here falls to the default branch and is swallowed, so
                    // letters and symbols never reach a double field.
                    switch (e.Key)
                    {
                        case Key.Subtract:
                        case Key.OemMinus:
                            {
                                // minus sign only at the start
                                if (tb.CaretIndex != 0)
                                {
                                    // Setting Handled stops the text box from inserting the minus;
                                    // it is accepted only at caret position 0.
                                    e.Handled = true;
                                }
                            } break;
                        case Key.Decimal:
                        case Key.OemPeriod:
                        case Key.OemComma:
                            {
                                // OemComma stands for ',' while Decimal and OemPeriod stand for
                                // '.'; a key whose character differs from the current culture's
                                // separator is rejected, so under a ',' culture only the comma key
                                // passes.
                                char numDec = e.Key == Key.OemComma ? ',' : '.';
                                // Only the first character of NumberDecimalSeparator is used.
                                char currDec = System.Threading.Thread.CurrentThread.CurrentCulture.NumberFormat.NumberDecimalSeparator[0];

                                if (!object.Equals(numDec, currDec))
                                {
                                    e.Handled = true;
                                }

                                // remove existing selection before change (placeholder in this case)
                                String newString = tb.Text;
                                // The selected text is removed first because the typed key
                                // replaces it, so a separator inside the selection does not block
                                // a new one.
                                newString = newString.Remove(tb.SelectionStart, tb.SelectionLength);

                                // only accept new entry if it is the first occurance of char
                                if (newString.IndexOf(currDec) + 1 != 0)
                                {
                                    // IndexOf returns -1 when the character is absent, so IndexOf
                                    // + 1 != 0 means a separator already exists; with the text
                                    // "1.5" a second separator is rejected.
                                    e.Handled = true;
                                }
                            } break;
                        // These keys fall through with nothing done, so the text box handles them
                        // as usual.
                        case Key.Back:
                        case Key.Delete:
                        case Key.Left:
                        case Key.Up:
                        case Key.Right:
                        case Key.Down:
                            {
                                // editing and navigation keys add no decimals
                            } break;
                        case Key.NumPad0:
                        case Key.NumPad1:
                        case Key.NumPad2:
                        case Key.NumPad3:
                        case Key.NumPad4:
                        case Key.NumPad5:
                        case Key.NumPad6:
                        case Key.NumPad7:
                        case Key.NumPad8:
                        case Key.NumPad9:
                        case Key.D0:
                        case Key.D1:
                        case Key.D2:
                        case Key.D3:
                        case Key.D4:
                        case Key.D5:
                        case Key.D6:
                        case Key.D7:
                        case Key.D8:
                        case Key.D9:
                            {
                                // remove existing selection before change (placeholder in this case)
                                string newString = tb.Text;
                                // As with the separator, the selection is removed first, since the
                                // digit will replace it.
                                newString = newString.Remove(tb.SelectionStart, tb.SelectionLength);
                                // s is the current culture's decimal separator; digits are always
                                // accepted while no separator is present.
                                char s = System.Threading.Thread.CurrentThread.CurrentCulture.NumberFormat.NumberDecimalSeparator[0];

                                // ensure only a max of two decimals are accepted
                                if (newString.IndexOf(s) + 1 != 0)
                                {
                                    // InStr is one-based, so Length minus the separator's position
                                    // is the number of characters after it. For example, "3.14"
                                    // gives 4 - 2 = 2. The count does not depend on the caret
                                    // position.
                                    int decimals = newString.Length - Strings.InStr(Convert.ToString(newString), s.ToString(), CompareMethod.Text);

                                    // With Precision 2 and the text "3.14", a further digit after
                                    // the separator is rejected; digits before it edit the integer
                                    // part. A Precision of 0 rejects every digit after a separator.
                                    if (decimals >= ParentField.Precision && tb.SelectionStart > newString.IndexOf(s))
                                    {
                                        e.Handled = true;
                                    }
                                }
                            } break;
                        default:
                            {
                                // Swallows every key not listed above.
                                e.Handled = true;
                            } break;
                    }
                }
                else if (ParentField.DataType.Equals(typeof(int)))
                {
                    // Only digits and the editing and arrow keys pass; minus and decimal
                    // separators fall to the default branch and are swallowed.
                    switch (e.Key)
                    {
                        case Key.Back:
                        case Key.Delete:
                        case Key.Left:
                        case Key.Up:
                        case Key.Right:
                        case Key.Down:

                        case Key.NumPad0:
                        case Key.NumPad1:
                        case Key.NumPad2:
                        case Key.NumPad3:
                        case Key.NumPad4:
                        case Key.NumPad5:
                        case Key.NumPad6:
                        case Key.NumPad7:
                        case Key.NumPad8:
                        case Key.NumPad9:
                        case Key.D0:
                        case Key.D1:
                        case Key.D2:
                        case Key.D3:
                        case Key.D4:
                        case Key.D5:
                        case Key.D6:
                        case Key.D7:
                        case Key.D8:
                        case Key.D9:
                            {
                            }
                            // Empty case: the key is left unhandled and the text box processes it.
                            break;
                        default:
                            {
                                e.Handled = true;
                            } break;
                    }
                }
            }
        }

        /// <summary>
        /// Filter out modifying keys when this field cannot be changed.
        /// </summary>
        /// <param name="sender"></param>
        /// <param name="e"></param>
        private void tb_PreviewKeyDown(object sender, KeyEventArgs e)
        {
            TextBox tb = sender as TextBox;

            // text can only be cleared, not edited
            if (CanOnlyDelete)
            {
                // backspace clears the whole text
                if (e.Key == Key.Back)
                {
                    // Clears all the text at once; marking the key handled stops the text box from
                    // also deleting a single character.
                    tb.Clear();
                    e.Handled = true;
                }
                // space is blocked
                else if (e.Key == Key.Space)
                {
                    // Only Backspace and Space are intercepted; other keys carry on to KeyDown.
                    e.Handled = true;
                }
            }
        }

        /// <summary>
        /// Control has gotten keyboard focus.
        /// </summary>
        /// <param name="sender"></param>
        /// <param name="e"></param>
        private void userControl_GotKeyboardFocus(object sender, RoutedEventArgs e)
        {
            // Sets the parent field's focus flag; focus moving between the text box and the button
            // inside the control raises this too.
            ParentField.HasFocus = true;
        }

        /// <summary>
        /// Control has lost keyboard focus.
        /// </summary>
        /// <param name="sender"></param>
        /// <param name="e"></param>
        private void userControl_LostKeyboardFocus(object sender, RoutedEventArgs e)
        {
            // Focus moving between parts inside the control also raises LostKeyboardFocus; while
            // focus stays within, the parent keeps HasFocus true and the event is marked handled.
            if (IsKeyboardFocusWithin)
            {
                e.Handled = true;
                return;
            }

            ParentField.HasFocus = false;
        }

        /// <summary>
        /// Field enabled state has changed.
        /// </summary>
        /// <param name="sender"></param>
        /// <param name="e"></param>
        private void userControl_IsEnabledChanged(object sender, DependencyPropertyChangedEventArgs e)
        {
            // Only real changes of IsEnabled are passed on to the parent field's Enabled.
            if ((bool)e.OldValue != (bool)e.NewValue)
            {
                ParentField.Enabled = (bool)e.NewValue;
            }
        }

        /// <summary>
        /// Perform a click on the button.
        /// </summary>
        public void ClickButton()
        {
            // Runs the same behavior switch as a user click, dialogs included, without raising the
            // button's Click event.
            btn_Click(this, new RoutedEventArgs());
        }

        /// <summary>
        /// Let the user select a folder and store it in the parent field.
        /// </summary>
        private void GetFolder()
        {
            // The current text seeds the dialog's starting folder; tb is dereferenced at once, so
            // the template must already be applied.
            TextBox tb = GetTemplateChild("tb") as TextBox;
            System.Windows.Forms.FolderBrowserDialog dialog = new System.Windows.Forms.FolderBrowserDialog();
            dialog.SelectedPath = tb.Text;

            // Cancelling leaves the parent value unchanged.
            if (dialog.ShowDialog() == System.Windows.Forms.DialogResult.OK)
            {
                ParentField.Value = dialog.SelectedPath;
            }
        }

        /// <summary>
        /// Let the user select a file and store it in the parent field.
        /// </summary>
        private void GetFile()
        {
            Microsoft.Win32.OpenFileDialog dialog = new Microsoft.Win32.OpenFileDialog();
            dialog.Filter = Filter;

            // ShowDialog returns a nullable bool; on cancel it is false and the parent value stays
            // unchanged.
            if (dialog.ShowDialog().Value)
            {
                ParentField.Value = dialog.FileName;
            }
        }

        #endregion

        // A dependency property, so the parent can be set through bindings; every change is
        // announced again through PropertyChanged by ParentFieldPropertyChanged.
        public static readonly DependencyProperty ParentFieldProperty = DependencyProperty.Register("ParentField", typeof(IGenericInputField), typeof(XTextBoxButton), new FrameworkPropertyMetadata(ParentFieldPropertyChanged));

        /// <summary>
        /// Flyout button clicked delegate.
        /// </summary>
        public delegate void ButtonClickedEventHandler();

        /// <summary>
        /// This trigger will fire every time a property has been changed.
        /// </summary>
        public event PropertyChangedEventHandler PropertyChanged;

        /// <summary>
        /// Notifies this object that it has been modified.
        /// </summary>
        /// <param name="propertyName"></param>
        public void NotifyPropertyChanged(string propertyName)
        {
            if (PropertyChanged != null)
            {
                PropertyChanged(this, new PropertyChangedEventArgs(propertyName));
            }
        }
        
        /// <summary>
        /// Event handler triggered when the flyout button is clicked.
        /// </summary>
        [RuleEvent("", "RuleEventButtonClickedDesc", true)]
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.kbc)]
        public event ButtonClickedEventHandler ButtonClicked;

        /// <summary>
        /// Raise ButtonClicked event.
        /// </summary>
        public void RaiseButtonClicked()
        {
            try
            {
                // The subscribers are user rules; with none attached, a click does nothing.
                if (ButtonClicked != null)
                    ButtonClicked();
            }
            catch (Exception e)
            {
                // Any exception from a rule is caught and shown as an error dialog naming this
                // control and the event, so a failing rule does not escape the click handler.
                string message = string.Format(Properties.Resources.RuleError, Name, "ButtonClicked", e.Message);
                KBMessage.ShowError(message, new string[] { Properties.Resources.OK }, e);
            }
        }


        /// <summary>
        /// Code added by user at design time.
        /// </summary>
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        [DefaultValue("")]
        public virtual string ButtonClickedCode
        {
            get
            {
                return m_buttonClickedCode;
            }
            set
            {
                m_buttonClickedCode = value;
                NotifyPropertyChanged("ButtonClickedCode");
            }
        }
        /// <summary>
        /// Code added by user at design time. Encoded to avoid conflicts when saving in the file format.
        /// </summary>
        [DefaultValue("")]
        [IncludeWhenNotUserDefined]
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.kbc)]
        public virtual string EncodedButtonClickedCode
        {
            get
            {
                // Encodes on every read and decodes on every write, so both code properties share
                // the single field; only this encoded form is written to kbc files.
                return UtilityFunctions.EncodeString(m_buttonClickedCode);
            }
            set
            {
                m_buttonClickedCode = UtilityFunctions.DecodeString(value);
                // Only the encoded property's name is raised here.
                NotifyPropertyChanged("EncodedButtonClickedCode");
            }
        }

        /// <summary>
        /// The field that owns this control.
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
            // Static callback registered with the dependency property; it passes the change on to
            // INotifyPropertyChanged listeners.
            XTextBoxButton control = (XTextBoxButton)obj;
            control.NotifyPropertyChanged("ParentField");
        }

        /// <summary>
        /// Clone this object with a relation to the parent field. If this is a new control, use the default constructor instead.
        /// </summary>
        /// <param name="parentField"></param>
        /// <returns></returns>
        public IGenericFieldControl Clone(IGenericInputField parentField)
        {
            // The new control registers itself as the given field's control. Only the button
            // behavior is copied, so Filter, CanOnlyDelete and the rule code start at their
            // defaults.
            return new XTextBoxButton(parentField, ButtonBehavior);
        }

        /// <summary>
        /// Clone this object.
        /// </summary>
        /// <returns></returns>
        public IGenericFieldControl Clone()
        {
            // The parameterless constructor leaves ParentField unset, so the clone's Name is empty
            // and UserDefined is false until a parent is assigned.
            XTextBoxButton clone = new XTextBoxButton()
            {
                ButtonBehavior = ButtonBehavior,
            };

            return clone;
        }

        /// <summary>
        /// Cehck if this control can fit in a generic field of the specified type.
        /// </summary>
        /// <param name="type"></param>
        /// <returns></returns>
        public bool AllowType(FieldTypeEnum type)
        {
            switch (type)
            {
                // Double, integer, string, part-satellite and date-time fields can use this
                // control; colour and any unlisted type cannot.
                case FieldTypeEnum.NullableDouble: return true;
                case FieldTypeEnum.NullableInteger: return true;
                case FieldTypeEnum.NullableString: return true;
                case FieldTypeEnum.NullablePartSatelite: return true;
                case FieldTypeEnum.NullableColor: return false;
                case FieldTypeEnum.NullableDateTime: return true;

                default:
                    return false;
            }
        }

        /// <summary>
        /// Define if this control limits the user to choose only lisetd expressions or if user can write own.
        /// </summary>
        public YesNoEither LimitToList
        {
            get
            {
                // Always No: the user may type any value rather than pick from a list.
                return YesNoEither.No;
            }
        }

        // Chooses the click handling in btn_Click; the value is persisted through ButtonBehavior.
        public enum ButtonBehaviorEnum
        {
            Custom              = 0x0000,
            SelectFolder        = 0x0001,
            SelectFile          = 0x0002,
        }

        /// <summary>
        /// Defines what happens when the button is clicked.
        /// </summary>
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.kbc)]
        [DefaultValue(ButtonBehaviorEnum.Custom)]
        public ButtonBehaviorEnum ButtonBehavior
        {
            get
            {
                return _buttonBehavior;
            }
            set
            {
                _buttonBehavior = value;
                NotifyPropertyChanged("ButtonBehavior");
            }
        }

        /// <summary>
        /// File filter on buttons selecting a file.
        /// </summary>
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.kbc)]
        [DefaultValue("")]
        public string Filter
        {
            get
            {
                return m_filter;
            }
            set
            {
                m_filter = value;
                NotifyPropertyChanged("Filter");
            }
        }

        /// <summary>
        /// Object is only allowed to be deleted.
        /// </summary>
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.kbc)]
        [DefaultValue(false)]
        public bool CanOnlyDelete
        {
            get
            {
                return m_canOnlyDelete;
            }
            set
            {
                m_canOnlyDelete = value;
                NotifyPropertyChanged("CanOnlyDelete");
            }
        }

        #region IKBObject interface

        /// <summary>
        /// The name of the object.
        /// </summary>
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        [DefaultValue("")]
        public String Name
        {
            get
            {
                // Derived from the parent: a parent named "Length" gives "LengthControl". Without
                // a parent the name is empty, and assignments are ignored.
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

        /// <summary>
        /// Code last line in the file. If not applicable, set to -1.
        /// </summary>
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        [DefaultValue(-1)]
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

        /// <summary>
        /// Code first line in the file. If not applicable, set to -1.
        /// </summary>
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        [DefaultValue(-1)]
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

        /// <summary>
        /// Code owner whose rule events are included. None for this control.
        /// </summary>
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        public ICodeOwner IncludeRuleEventsFrom
        {
            get
            {
                // Always null, so no other owner's rule events are included.
                return null;
            }
        }

        /// <summary>
        /// Defines if this code was user generated or script generated.
        /// </summary>
        public bool UserDefined
        {
            get
            {
                // Mirrors the parent field; without a parent the control counts as not user
                // defined, and assignments are ignored.
                if (ParentField != null)
                {
                    return ParentField.UserDefined;
                }
                return false;
            }
            set
            {

            }
        }

        /// <summary>
        /// Defines if this code line should allow looking for updates infinitely when IsWatched = true, or only once when IsWatched = false
        /// </summary>
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        public bool IsWatched
        {
            get
            {
                return m_isWatched;
            }
            set
            {
                // Compared first so that PropertyChanged fires only on a real change.
                bool hasBindingChanged = !object.Equals(m_isWatched, value);
                m_isWatched = value;

                if (hasBindingChanged)
                {
                    NotifyPropertyChanged("IsWatched");
                }
            }
        }
        #endregion
    }
}
