/*
 * Pairs a text box with a button and keeps a parent input field in step with it: focus, enabled
 * state and picked paths all flow into ParentField. Typed keys are filtered in two passes, a
 * preview pass for the delete-only mode and a normal pass that limits numeric fields to digits
 * and, for doubles, to one decimal point and the parent's precision. A button click dispatches on
 * ButtonBehavior, either raising ButtonClicked for rule code or opening a folder or file picker
 * whose result is written to ParentField.Value. The handlers read ParentField without checking it,
 * so a parent must be set before the control takes input.
 */
using System;
using System.Diagnostics;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;
using System.Windows.Media;
using System.Windows.Shapes;
using Microsoft.Win32;
using Microsoft.VisualBasic;
using System.ComponentModel;

namespace Engine
{
    [KBObject(true, true, false, new [] { "ParentField" })]
    public partial class XTextBoxButtonOld : UserControl, IGenericFieldControl, ICodeOwner, IKBObject, INamedObject, INotifyPropertyChanged
    {
        // Rule code run on a click; ButtonClickedCode exposes it raw and EncodedButtonClickedCode
        // exposes it encoded, and both read and write this one field.
        private string m_buttonClickedCode = "";
        private ButtonBehaviorEnum _buttonBehavior = ButtonBehaviorEnum.Custom;
        private string m_filter = "";
        private bool m_canOnlyDelete = false;
		// Start and end of the rule code's line range; -1 in both means no range has been set.
		private int m_codeLineEnd = -1;
		private int m_codeLineStart = -1;
        // Starts true; only the IsWatched setter changes it.
        private bool m_isWatched = true;

        // The order matters: ParentField is set first and the parent is then pointed back at this
        // control, so the pair reference each other before the XAML tree is built in Initialize.
        public XTextBoxButtonOld(IGenericInputField parentField, ButtonBehaviorEnum buttonBehavior, string filter)
        {
            Debug.Assert(parentField != null);
            ParentField = parentField;
            ParentField.FieldControl = this;
            ButtonBehavior = buttonBehavior;
            Filter = filter;
            Initialize();
        }

        public XTextBoxButtonOld(IGenericInputField parentField, ButtonBehaviorEnum buttonBehavior)
            : this (parentField, buttonBehavior, "")
        {
        }

        public XTextBoxButtonOld(IGenericInputField parentField)
            : this(parentField, ButtonBehaviorEnum.Custom, "")
        {
        }

        // Leaves ParentField null, ButtonBehavior Custom and Filter empty, so a parent has to be
        // assigned before any key, focus or enabled event arrives.
        public XTextBoxButtonOld()
        {
            Initialize();
        }

        private void Initialize()
        {
            // The shared dictionary is merged before InitializeComponent so its styles are already
            // in place when the XAML elements are created.
            Resources.MergedDictionaries.Add(SharedResourceDictionaryManager._me.SharedDictionary);
            InitializeComponent();
        }

        public event PropertyChangedEventHandler PropertyChanged;

        // Raises the event only when there are subscribers; with none, the call does nothing.
        public void NotifyPropertyChanged(string propertyName)
        {
            if (PropertyChanged != null)
            {
                PropertyChanged(this, new PropertyChangedEventArgs(propertyName));
            }
        }

        // Custom raises ButtonClicked, SelectFolder opens a folder browser, and SelectFile opens a
        // file dialog that uses Filter.
        public enum ButtonBehaviorEnum
        {
            Custom,
            SelectFolder,
            SelectFile,
        }

        public delegate void ButtonClickedEventHandler();

        // Raised by a click only when ButtonBehavior is Custom or an unlisted value; the picker
        // modes never raise it.
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.kbc), RuleEvent("", "RuleEventButtonClickedDesc")]
        public event ButtonClickedEventHandler ButtonClicked;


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

        // Its change callback forwards the change to PropertyChanged, so listeners of both
        // mechanisms hear about a new parent.
        public static readonly DependencyProperty ParentFieldProperty = DependencyProperty.Register("ParentField", typeof(IGenericInputField), typeof(XTextBoxButtonOld), new FrameworkPropertyMetadata(ParentFieldPropertyChanged));

        private static void ParentFieldPropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {
            XTextBoxButtonOld XTextBoxButton;
            XTextBoxButton = (XTextBoxButtonOld)obj;
            XTextBoxButton.NotifyPropertyChanged("ParentField");
        }

        // Returns true for the big text box, check box, combo box, text box and old
        // text-box-button field types; it returns false for TextBoxButtonInputField and for any
        // type not listed.
        public bool AllowType(FieldTypeEnum type)
        {
            bool returnValue;
            switch (type)
            {
                case FieldTypeEnum.BigTextBoxInputField:
                    returnValue = true;
                    break;
                case FieldTypeEnum.CheckBoxInputField:
                    returnValue = true;
                    break;
                case FieldTypeEnum.ComboBoxInputField:
                    returnValue = true;
                    break;
                case FieldTypeEnum.TextBoxInputField:
                    returnValue = true;
                    break;
                case FieldTypeEnum.TextBoxButtonInputField:
                    returnValue = false;
                    break;
                case FieldTypeEnum.TextBoxButtonOldInputField:
                    returnValue = true;
                    break;
                default:
                    returnValue = false;
                    break;
            }
            return returnValue;
        }

        // Always No; nothing in this control limits the entry to a list.
        public YesNoEither LimitToList
        {
            get
            {
                return YesNoEither.No;
            }
        }

        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None), DefaultValue("")]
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

        // Of the two views of the code, only this encoded one is written to kbc files. Its setter
        // decodes into the shared field but announces only EncodedButtonClickedCode, not
        // ButtonClickedCode.
        [IncludeWhenNotUserDefined,
         IncludeInFile(IncludeInFileAttribute.FileTypeEnum.kbc),
         DefaultValue("")]
        public virtual string EncodedButtonClickedCode
        {
            get
            {
                return UtilityFunctions.EncodeString(m_buttonClickedCode);
            }
            set
            {
                m_buttonClickedCode = UtilityFunctions.DecodeString(value);
                NotifyPropertyChanged("EncodedButtonClickedCode");
            }
        }

        /// <summary>
        /// Causes the control to behave like a more dedicated input
        /// control such as as specifying a folder or file.
        /// </summary>
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.kbc),
         DefaultValue(ButtonBehaviorEnum.Custom)
        ]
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

        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.kbc), DefaultValue("")]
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

        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.kbc), DefaultValue(false)]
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

        // Derived from the parent, so a parent named Path gives PathControl, and no parent gives
        // an empty string. The setter ignores whatever value it receives.
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None), DefaultValue("")]
        public string Name
        {
            get
            {
                string returnValue;
                
                if (ParentField != null)
                {
                    returnValue = ParentField.Name + "Control";
                }
                else
                {
                    returnValue = "";
                }
                return returnValue;
            }
            set
            {
                // does nothing, but needs to have a setting value for xml serialization
            }
        }

        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None), DefaultValue(-1)]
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

        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None), DefaultValue(-1)]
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

        // Always null, so rule events are never borrowed from another code owner.
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        public ICodeOwner IncludeRuleEventsFrom
        {
            get
            {
                return null;
            }
        }

        // Copies only ButtonBehavior; Filter, CanOnlyDelete and the button code start at their
        // defaults in the clone.
        public IGenericFieldControl Clone(IGenericInputField parentField)
        {
            return new XTextBoxButtonOld(parentField, ButtonBehavior);
        }

        // Goes through the parameterless constructor, so the clone has no ParentField and carries
        // over only ButtonBehavior.
        public IGenericFieldControl Clone()
        {
        	XTextBoxButtonOld returnValue = new XTextBoxButtonOld();
        	returnValue.ButtonBehavior = this.ButtonBehavior;

            return returnValue;
        }

        // Read through from the parent, or false without one; the setter discards the value.
        public bool UserDefined
        {
            get
            {
                bool userDefined;
                if (ParentField != null)
                {
                    userDefined = ParentField.UserDefined;
                }
                else
                {
                    userDefined = false;
                }
                return userDefined;
            }
            set
            {

            }
        }

        // In delete-only mode these two keys are caught in the preview stage, ahead of the text
        // box's own editing. Backspace wipes the whole text rather than one character, and Space
        // is swallowed.
        private void _tb_PreviewKeyDown(object sender, KeyEventArgs e)
        {
            if (CanOnlyDelete)
            {
                if (e.Key == Key.Back)
                {
                    _tb.Clear();
                    e.Handled = true;
                }
                else if (e.Key == Key.Space)
                {
                    e.Handled = true;
                }
            }
        }

        // Tab returns untouched so focus can move on. In delete-only mode Delete clears everything
        // and every other key is swallowed. Otherwise Return forces a lost-focus notification, and
        // the remaining keys are filtered by the parent's data type; fields of any other type are
        // not filtered.
        private void _tb_KeyDown(object sender, KeyEventArgs e)
        {
            if (e.Key == Key.Tab)
            {
                return;
            }

            if (CanOnlyDelete)
            {
                if (e.Key == Key.Delete)
                {
                    _tb.Clear();
                }
                e.Handled = true;
                return;
            }

            // if the user presses enter while in the text box
            // than at least force the text box to lose the focus
            // so that any functions bound to that event will
            // procede.
            if (e.Key == Key.Return)
            {
                // Only the LostFocus event is raised on the text box; keyboard focus itself stays
                // where it is.
                _tb.RaiseEvent(new RoutedEventArgs(LostFocusEvent));
                return;
            }

            Debug.Assert(ParentField != null, "parent field needs to be declared");
            String ot;
            // With Shift held the top-row digit keys type symbols such as '!' or '%', so number
            // fields swallow them.
            if ((Keyboard.Modifiers & ModifierKeys.Shift) != 0 && e.Key >= Key.D0 && e.Key <= Key.D9
                && (ParentField.DataType.Equals(typeof(double)) || ParentField.DataType.Equals(typeof(int))))
            {
                e.Handled = true;
            }
            // For doubles, comma, period and the keypad point all produce a period. Arrows, Delete
            // and Backspace pass, digits pass unless they would exceed the decimal limit, and every
            // other key is swallowed.
            if (ParentField.DataType.Equals(typeof(double)))
            {
                switch (e.Key)
                {
                    case Key.OemComma:
                    case Key.OemPeriod:
                    case Key.Decimal:
                        // The check runs on the text as it will be once the selection is replaced,
                        // so a selected point does not block a new one.
                        ot = _tb.Text;
                        ot = ot.Remove(_tb.SelectionStart, _tb.SelectionLength);
                        if (ot.IndexOf(".") + 1 != 0) // stops users from being able to type in an extra decimal point
                        {
                            e.Handled = true;
                        }
                        else
                        {
                            e.Handled = true;
                            // The point is appended at the end of the text, not at the caret, and
                            // any selection is dropped. For example, "12.5" with ".5" selected
                            // becomes "12.", with the caret after the point.
                            _tb.Text = ot + ".";//allows manual typing of decimal point without unfocusing
                            _tb.CaretIndex = _tb.Text.Length;
                        }
                        break;
                    case Key.Left:
                    case Key.Up:
                    case Key.Right:
                    case Key.Down:
                    case Key.Delete:
                    case Key.Back: // Accepts a backspace
                        break;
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
                        // Counts the digits already after the point in the text with the selection
                        // removed. InStr is 1-based, so "3.14" gives length 4 minus position 2, or
                        // 2 decimals; with Precision 2 a digit after the point is swallowed.
                        ot = _tb.Text;
                        ot = ot.Remove(_tb.SelectionStart, _tb.SelectionLength);
                        if (ot.IndexOf(".") + 1 != 0)
                        {
                            int extra;
                            extra = ot.Length - (Strings.InStr(Convert.ToString(ot), ".", CompareMethod.Text));
                            if (extra >= ParentField.Precision && _tb.SelectionStart > ot.IndexOf("."))
                            {
                                e.Handled = true;
                            }
                        }
                        break;
                    // Letters, the minus sign and any other unlisted key are swallowed, so they
                    // never reach the text.
                    default: // this handles all keys that aren't listed above
                        e.Handled = true;
                        break;
                }
            }
            else if (ParentField.DataType.Equals(typeof(int)))
            {
                // For ints only digits, arrows, Delete and Backspace get through; a minus sign or
                // a point is swallowed.
                switch (e.Key)
                {
                    case Key.Left:
                    case Key.Up:
                    case Key.Right:
                    case Key.Down:
                    case Key.Delete:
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
                    case Key.Back:
                        break;
                    default:
                        e.Handled = true;
                        break;
                }
            }
        }

        // Steps the value up by 1 for ints, so "7" becomes "8", and by 0.1 for doubles.
        // Empty or non-numeric int text is taken as "0" first. The sender must be a Grid, and its
        // Path children are drawn in the pressed colour.
        private void ButtonUp_MouseDown(object sender, MouseButtonEventArgs e)
        {
            int ot; // ot == OutputText
            double adouble;
            if (ParentField.DataType.Equals(typeof(int)))
            {
                if (!UtilityFunctions.IsItNumeric(_tb.Text))
                {
                    _tb.Text = "0";
                }
                ot = Convert.ToInt32(_tb.Text);
                ot = ot + 1;
                _tb.Text = Convert.ToString(ot);
            }
            else if (ParentField.DataType.Equals(typeof(double)))
            {
                adouble = UtilityFunctions.ConvertToDouble(_tb.Text);
                adouble = adouble + 0.1;
                _tb.Text = Convert.ToString(adouble);
            }
            _tb.CaretIndex = _tb.Text.Length;
            e.Handled = true;
            if (!IsKeyboardFocusWithin)
            {
                Focus();
            }

            Grid buttonPanel = (Grid)sender;
            foreach (object element in buttonPanel.Children)
            {
                if (element.GetType().Equals(typeof(System.Windows.Shapes.Path)))
                {
                    System.Windows.Shapes.Path apath = (System.Windows.Shapes.Path)element;
                    apath.Stroke = new SolidColorBrush(ConfigureSettingsClass._me.PressedForecolor);
                }
            }
            // Raised so that handlers bound to losing focus pick up the stepped value at once.
            _tb.RaiseEvent(new RoutedEventArgs(LostFocusEvent));
        }

        // Mirrors the step-up handler: it subtracts 1 or 0.1, applies the pressed colour and
        // raises LostFocus in the same way.
        private void ButtonDown_MouseDown(object sender, MouseButtonEventArgs e)
        {
            int ot; // ot == OutputText
            double adouble;
            if (ParentField.DataType.Equals(typeof(int)))
            {
                if (!UtilityFunctions.IsItNumeric(_tb.Text))
                {
                    _tb.Text = "0";
                }
                ot = Convert.ToInt32(_tb.Text);
                ot = ot - 1;
                _tb.Text = Convert.ToString(ot);
            }
            else if (ParentField.DataType.Equals(typeof(double)))
            {
                adouble = UtilityFunctions.ConvertToDouble(_tb.Text);
                adouble = adouble - 0.1;
                _tb.Text = Convert.ToString(adouble);
            }
            _tb.CaretIndex = _tb.Text.Length;
            e.Handled = true;
            if (!IsKeyboardFocusWithin)
            {
                Focus();
            }

            Grid buttonPanel = (Grid)sender;
            foreach (object element in buttonPanel.Children)
            {
                if (element.GetType().Equals(typeof(Path)))
                {
                    Path apath = (Path)element;
                    apath.Stroke = new SolidColorBrush(ConfigureSettingsClass._me.PressedForecolor);
                }
            }
            _tb.RaiseEvent(new RoutedEventArgs(LostFocusEvent));
        }

        // When the button is released, the arrow goes back to the hover colour if the pointer is
        // still over it, or to the normal colour if not.
        private void _btnDown_MouseUp(object sender, MouseButtonEventArgs e)
        {
            Grid buttonPanel = (Grid)sender;
            foreach (object element in buttonPanel.Children)
            {
                if (element.GetType().Equals(typeof(Path)))
                {
                    Path apath = (Path)element;
                    if (buttonPanel.IsMouseOver)
                    {
                        apath.Stroke = new SolidColorBrush(ConfigureSettingsClass._me.FocusColor);
                    }
                    else
                    {
                        apath.Stroke = new SolidColorBrush(ConfigureSettingsClass._me.ControlForecolor);
                    }
                }
            }
        }

        // While the pointer is over the panel, its arrows take the focus colour.
        private void buttonUp_MouseEnter(object sender, MouseEventArgs e)
        {
            Grid buttonPanel = (Grid)sender;
            foreach (object element in buttonPanel.Children)
            {
                if (element.GetType().Equals(typeof(Path)))
                {
                    Path apath = (Path)element;
                    apath.Stroke = new SolidColorBrush(ConfigureSettingsClass._me.FocusColor);
                }
            }
        }

        // When the pointer leaves, the arrows return to the normal control colour.
        private void buttonUp_MouseLeave(object sender, MouseEventArgs e)
        {
            Grid buttonPanel = (Grid)sender;
            foreach (object element in buttonPanel.Children)
            {
                if (element.GetType().Equals(typeof(Path)))
                {
                    Path apath = (Path)element;
                    apath.Stroke = new SolidColorBrush(ConfigureSettingsClass._me.ControlForecolor);
                }
            }
        }

        // Keyboard focus events bubble, so focus landing on the text box or the button marks the
        // parent as focused.
        private void userControl_GotKeyboardFocus(object sender, RoutedEventArgs e)
        {
            ParentField.HasFocus = true;
        }

        // When focus only moves between the text box and the button, it stays within the control,
        // so the event is handled and the parent keeps HasFocus.
        private void userControl_LostKeyboardFocus(object sender, RoutedEventArgs e)
        {

            if (this.IsKeyboardFocusWithin)
            {
                e.Handled = true;
            }
            else
            {
                ParentField.HasFocus = false;
            }
        }

        // Pushes the new enabled state to the parent only when it actually flips.
        private void userControl_IsEnabledChanged(object sender, DependencyPropertyChangedEventArgs e)
        {
            if ((bool)e.OldValue != (bool)e.NewValue)
            {
                ParentField.Enabled = (bool)e.NewValue;
            }
        }

        // Unlisted behaviour values fall back to the Custom path.
        private void _btn_Click(object sender, RoutedEventArgs e)
        {
            switch (ButtonBehavior)
            {
                case ButtonBehaviorEnum.Custom:
                    if (null != ButtonClicked)
                    {
                        ButtonClicked();
                    }
                    break;
                case ButtonBehaviorEnum.SelectFolder:
                    GetFolder();
                    break;
                case ButtonBehaviorEnum.SelectFile:
                    GetFile();
                    break;
                default:
                    if (null != ButtonClicked)
                    {
                        ButtonClicked();
                    }
                    break;
            }
        }

        // Lets code trigger the same dispatch as a mouse click, with the control itself as sender.
        public void ClickButton()
        {
            _btn_Click(this, new RoutedEventArgs());
        }

        // The browser opens at the path currently typed. On OK the chosen folder goes to
        // ParentField.Value rather than straight into the text box; on Cancel nothing changes.
        private void GetFolder()
        {
            System.Windows.Forms.FolderBrowserDialog fbDlg = new System.Windows.Forms.FolderBrowserDialog();
            fbDlg.SelectedPath = _tb.Text;
            System.Windows.Forms.DialogResult result = fbDlg.ShowDialog();
            if (result == System.Windows.Forms.DialogResult.OK)
            {
                ParentField.Value = fbDlg.SelectedPath;
            }
        }

        // Filter is passed to the dialog's filter string as it stands. Only a true result writes
        // the chosen file name to ParentField.Value.
        private void GetFile()
        {
            OpenFileDialog dlg = new OpenFileDialog();
            dlg.Filter = Filter;
            bool? result = dlg.ShowDialog();
            if ((bool)result)
            {
                ParentField.Value = dlg.FileName;
            }
        }

        #region Serialization
        // Unlike the other setters, this one notifies only when the value really changes.
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        public bool IsWatched
        {
            get
            {
                return m_isWatched;
            }
            set
            {
                bool changed = !object.Equals(m_isWatched, value);
                m_isWatched = value;
                if (changed)
                {
                    NotifyPropertyChanged("IsWatched");
                }
            }
        }
        #endregion
    }
}
