/*
 * Provides a labelled text box that edits ParentField.Value through a Text binding updated on
 * LostFocus, with the control as its own DataContext. When the field's DataType is int or double,
 * a key filter limits what can be typed, and two arrow grids (shown only for those types) step the
 * value. After each step the arrows raise LostFocus on the inner box so the binding writes the new
 * value. Keyboard focus and enabled state are passed on to ParentField, and Name and UserDefined
 * are read from it. Each arrow's stroke switches between the bound ControlForeground, a hover
 * focus colour and a pressed colour as the mouse enters, presses, releases and leaves.
 */
using System;
using System.Collections.Generic;
using System.Diagnostics;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Data;
using System.Windows.Input;
using System.Windows.Media;
using System.Windows.Shapes;

namespace Engine
{
    [KBObject(true, true, false, new string[] { "ParentField" }, "", "", "")]
    public partial class XTextBoxOld : UserControl, IGenericFieldControl, ICodeOwner, IKBObject, INamedObject, System.ComponentModel.INotifyPropertyChanged
    {
        #region Dependency properties
        // The change callback below refreshes arrow visibility whenever a field is attached, so a
        // control whose field is set after construction still shows or hides its arrows correctly.
        public static readonly DependencyProperty ParentFieldProperty = DependencyProperty.Register("ParentField", typeof(IGenericInputField), typeof(XTextBox), new FrameworkPropertyMetadata(ParentFieldPropertyChanged));
        #endregion

        public event System.ComponentModel.PropertyChangedEventHandler PropertyChanged;
        // Raises PropertyChanged only when a handler is attached; with no subscribers it does
        // nothing.
        public void NotifyPropertyChanged(string propertyName)
        {
            if (PropertyChanged != null)
                PropertyChanged(this, new System.ComponentModel.PropertyChangedEventArgs(propertyName));
        }

        #region CLR and DP properties and backing variables

        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        public IGenericInputField ParentField
        {
            get { return (IGenericInputField)GetValue(ParentFieldProperty); }
            set { SetValue(ParentFieldProperty, value); }
        }

        // Runs on every ParentField change, including the first set from the constructor, which
        // happens before InitializeComponent has created _grButtons.
        private static void ParentFieldPropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {
            XTextBoxOld input_field = (XTextBoxOld)obj;

            input_field.NotifyPropertyChanged("ParentField");

            // During construction _grButtons is still null here, so the call does nothing, and
            // Initialize calls it again once the template parts exist.
            input_field.RefreshArrowsVisibilityBasedOnDataType();
        }
        #endregion

        #region ICloneable Members
        // Builds a new XTextBox for the given field rather than copying any state from this
        // instance.
        public IGenericFieldControl Clone(IGenericInputField parentField)
        {
            return new XTextBox(parentField);
        }
        public IGenericFieldControl Clone()
        {
            return new XTextBox();
        }
        #endregion

        #region IGenericFieldControl

        // Every field type except True_False and unknown values is accepted; only int and double
        // data types get key filtering and arrows.
        public bool AllowType(FieldTypeEnum type)
        {
            switch (type)
            {
                case FieldTypeEnum.Text:
                    return true;
                case FieldTypeEnum.Integer:
                    return true;
                case FieldTypeEnum.RealNumber:
                    return true;
                case FieldTypeEnum.Date:
                    return true;
                case FieldTypeEnum.True_False:
                    return false;
                case FieldTypeEnum.Expression:
                    return true;
                default:
                    return false;
            }
        }

        // Always No, so the control never restricts input to a value list.
        public YesNoEither LimitToList
        {
            get
            {
                return YesNoEither.No;
            }
        }

        [System.ComponentModel.DefaultValue("")]
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        public string Name
        {
            // Derived from the field, so a field named "Width" gives "WidthControl"; with no field
            // it is empty, and the setter discards any assigned value.
            get
            {
                if (ParentField != null)
                    return ParentField.Name + "Control";
                else
                    return "";
            }
            set
            {

            }
        }

        // -1 is the "not set" value, matching the DefaultValue attribute below.
        private int m_codeLineEnd = -1;

        [System.ComponentModel.DefaultValue(-1)]
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        public virtual int CodeLineEnd
        {
            get { return m_codeLineEnd; }
            // PropertyChanged is raised on every set, even when the value is unchanged.
            set
            {
                m_codeLineEnd = value;
                NotifyPropertyChanged("CodeLineEnd");
            }
        }

        private int m_codeLineStart = -1;

        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        [System.ComponentModel.DefaultValue(-1)]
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
            get
            {
                return null;
            }
        }

        // Read through from ParentField, false when there is none; assignments are ignored.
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
                // The old value is compared before it is overwritten, so PropertyChanged fires
                // only on a real change.
                var flag = !Object.Equals(m_isWatched, value);
                m_isWatched = value;
                if (flag)
                    NotifyPropertyChanged("IsWatched");
            }
        }

        #endregion

        #region Constructor

        // The field must be non-null, because it is dereferenced right away to link it back to
        // this control.
        public XTextBoxOld(IGenericInputField parentField)
        {
            Debug.Assert(parentField != null);

            ParentField = parentField;
            // Gives the field a reference back to this control, so both sides point at each other.
            ParentField.FieldControl = this;

            Initialize();
        }

        public XTextBoxOld()
        {
            Initialize();
        }

        // Shared by both constructors; the order of the steps matters for resource lookup, binding
        // and arrow visibility.
        private void Initialize()
        {
            //Merge theme resource into user control
            Resources.MergedDictionaries.Add(SharedResourceDictionaryManager._me.SharedDictionary);

            //Set data context of UserControl to self
            DataContext = this;

            // Runs after the dictionary merge and DataContext assignment, so XAML resources
            // resolve and the ParentField bindings find their source as soon as they are created.
            InitializeComponent();

            // Repeated here because the ParentField callback may have run before _grButtons
            // existed.
            RefreshArrowsVisibilityBasedOnDataType();

        }
        #endregion

        #region Utility fuctions

        //Arrows are visible only when control is for integer or decima type
        private void RefreshArrowsVisibilityBasedOnDataType()
        {
            // With no field the arrows keep their current visibility, which is the XAML default of
            // visible.
            if (ParentField != null)
            {
                // Only int and double count as numeric; every other DataType collapses the arrow
                // column so the text box takes the full width.
                if (ParentField.DataType.Equals(typeof(int)) || ParentField.DataType.Equals(typeof(double)))
                {
                    if (_grButtons != null)
                        _grButtons.Visibility = Visibility.Visible;
                }
                else
                {
                    if (_grButtons != null)
                        _grButtons.Visibility = Visibility.Collapsed;
                }
            }
        }

        #endregion

        #region Event handlers

        // Wired to MouseUp on both arrows; it undoes the pressed colour set in MouseDown.
        private void _btnDown_MouseUp(object sender, MouseButtonEventArgs e)
        {
            Grid grid = (Grid)sender;

            //Color foreground of arrow shapes that are owned by grid to theme color
            foreach (object obj in grid.Children)
            {
                if (obj.GetType().Equals(typeof(Path)))
                {
                    Path path = (Path)obj;

                    // If the pointer is still over the arrow, the hover colour returns, matching
                    // what MouseEnter would show.
                    if (grid.IsMouseOver)
                        path.Stroke = new SolidColorBrush(ConfigureSettingsClass._me.FocusColor);
                    else
                    {
                        // Otherwise the binding is rebuilt, because setting Stroke locally in
                        // MouseDown replaced the XAML binding to ControlForeground.
                        Binding binding = new Binding("ParentField.ControlForeground");
                        binding.Mode = BindingMode.OneWay;
                        binding.Source = this;
                        binding.UpdateSourceTrigger = UpdateSourceTrigger.PropertyChanged;

                        BindingOperations.SetBinding(path, Path.StrokeProperty, binding);
                    }
                }
            }
        }

        private void buttonUp_MouseEnter(object sender, MouseEventArgs e)
        {
            Grid grid = (Grid)sender;

            //Color foreground of arrow shapes that are owned by grid to theme color
            foreach (object obj in grid.Children)
            {
                if (obj.GetType().Equals(typeof(Path)))
                {
                    Path path = (Path)obj;

                    // A local brush replaces the stroke binding, so MouseLeave or MouseUp must
                    // reinstall the binding.
                    path.Stroke = new SolidColorBrush(ConfigureSettingsClass._me.FocusColor);
                }
            }
        }

        //Set arrow colors foreground to control's ControlForeground onc lost focus
        private void buttonUp_MouseLeave(object sender, MouseEventArgs e)
        {
            Grid grid = (Grid)sender;

            //Bind foreground of arrow shapes that are owned by grid to control's foreground
            foreach (object obj in grid.Children)
            {
                if (obj.GetType().Equals(typeof(Path)))
                {
                    Path path = (Path)obj;

                    // Rebinding, rather than reading the colour once, keeps the arrow following
                    // later changes to ControlForeground.
                    Binding binding = new Binding("ParentField.ControlForeground");
                    binding.Mode = BindingMode.OneWay;
                    binding.Source = this;
                    binding.UpdateSourceTrigger = UpdateSourceTrigger.PropertyChanged;


                    BindingOperations.SetBinding(path, Path.StrokeProperty, binding);
                }
            }
        }

        // Fires for focus on the control or any child, marking the field as focused.
        private void userControl_GotKeyboardFocus(object sender, RoutedEventArgs e)
        {
            ParentField.HasFocus = true;
        }

        private void userControl_LostKeyboardFocus(object sender, RoutedEventArgs e)
        {
            //This function-event fires also when textbox inside control lost focus
            //(Because textbox is child of UserControl) - that's the reason why this
            //condition is here
            if (this.IsKeyboardFocusWithin)
            {
                // Marks the event handled so ancestors see no loss while focus is still inside the
                // control.
                e.Handled = true;
                return;
            }

            // Reached only when focus has left the control and all its children.
            ParentField.HasFocus = false;
        }

        //Relay upon isEnabled propery change from XTextBox fc to private ParentField property
        private void userControl_IsEnabledChanged(object sender, DependencyPropertyChangedEventArgs e)
        {
            //First run?
            if ((bool)e.OldValue == (bool)e.NewValue)
                return;

            // Passes the new enabled state to the field only when it actually changed.
            ParentField.Enabled = (bool)e.NewValue;
        }

        // Filters keys only for double and int fields; text, date and expression fields accept any
        // key.
        private void _tb_KeyDown(object sender, KeyEventArgs e)
        {

            // Tab goes through unfiltered so focus navigation works in numeric fields.
            if (e.Key == Key.Tab)
                return;

            //If user hits Return, push the typed text to the binding source
            if (e.Key == Key.Return)
            {
                // The Text binding normally writes only on LostFocus, so Return commits the typed
                // value without leaving the box.
                _tb.GetBindingExpression(TextBox.TextProperty).UpdateSource();
                return;
            }

            Debug.Assert(ParentField != null, "parent field needs to be declared");
            // With Shift held the top-row digit keys type symbols such as '!' or '%', so number
            // fields swallow them.
            if ((Keyboard.Modifiers & ModifierKeys.Shift) != 0 && e.Key >= Key.D0 && e.Key <= Key.D9
                && (ParentField.DataType.Equals(typeof(double)) || ParentField.DataType.Equals(typeof(int))))
            {
                e.Handled = true;
            }

            //How user can modify this field and what are allowed characters depends
            //on ParentField's type
            if (ParentField.DataType.Equals(typeof(double)))
            {
                // Digits, navigation keys, minus and the separators each have a case; any other
                // key is blocked by the default case.
                switch (e.Key)
                {
                    case Key.D0:
                        goto case Key.NumPad0;
                    case Key.D1:
                        goto case Key.NumPad0;
                    case Key.D2:
                        goto case Key.NumPad0;
                    case Key.D3:
                        goto case Key.NumPad0;
                    case Key.D4:
                        goto case Key.NumPad0;
                    case Key.D5:
                        goto case Key.NumPad0;
                    case Key.D6:
                        goto case Key.NumPad0;
                    case Key.D7:
                        goto case Key.NumPad0;
                    case Key.D8:
                        goto case Key.NumPad0;
                    case Key.D9:
                        goto case Key.NumPad0;
                    case Key.NumPad0:
                        {
                            //Don't allow more numbers to enter the decimal part than
                            //the field's precision
                            var t = _tb.Text;
                            // Takes out the selected text first, since typing replaces the
                            // selection and those characters should not count.
                            t = t.Remove(_tb.SelectionStart, _tb.SelectionLength);
                            var thePoint = t.IndexOf(".") + 1;
                            if (thePoint != 0)
                            {
                                // InStr is 1-based, so this is the number of characters after the
                                // point, e.g. "3.14" gives 4 - 2 = 2.
                                var decNum = t.Length - Microsoft.VisualBasic.Strings.InStr(Convert.ToString(t), ".", Microsoft.VisualBasic.CompareMethod.Text);
                                // With Precision 2, "3.14" already holds 2 decimals, so a further
                                // digit after the point is blocked; digits before it edit the
                                // integer part, and text without a point is never limited.
                                if (decNum >= ParentField.Precision && _tb.SelectionStart > t.IndexOf("."))
                                    e.Handled = true;
                            }
                            break;
                        }
                    case Key.NumPad1:
                        goto case Key.NumPad0;
                    case Key.NumPad2:
                        goto case Key.NumPad0;
                    case Key.NumPad3:
                        goto case Key.NumPad0;
                    case Key.NumPad4:
                        goto case Key.NumPad0;
                    case Key.NumPad5:
                        goto case Key.NumPad0;
                    case Key.NumPad6:
                        goto case Key.NumPad0;
                    case Key.NumPad7:
                        goto case Key.NumPad0;
                    case Key.NumPad8:
                        goto case Key.NumPad0;
                    case Key.NumPad9:
                        goto case Key.NumPad0;
                    case Key.Decimal:
                        goto case Key.OemPeriod;
                    // Deletion and caret keys pass through unchanged.
                    case Key.Back:
                        break;
                    case Key.Delete:
                        goto case Key.Back;
                    case Key.Left:
                        goto case Key.Back;
                    case Key.Up:
                        goto case Key.Back;
                    case Key.Right:
                        goto case Key.Back;
                    case Key.Down:
                        goto case Key.Back;
                    // Minus is allowed only with the caret at position 0.
                    case Key.Subtract:
                        {
                            //Minus sign is allowed only at the beginning
                            if (_tb.CaretIndex != 0)
                                e.Handled = true;
                            break;
                        }
                    case Key.OemMinus:
                        goto case Key.Subtract;
                    case Key.OemComma:
                        goto case Key.OemPeriod;
                    // Comma and the keypad point are routed here too, so any separator key
                    // produces a ".".
                    case Key.OemPeriod:
                        {
                            var t = _tb.Text;
                            t = t.Remove(_tb.SelectionStart, _tb.SelectionLength);
                            // If the text, with the selection removed, already contains a point,
                            // the key is swallowed.
                            if (t.IndexOf(".") + 1 != 0)
                            {
                                e.Handled = true;
                            }
                            else
                            {
                                // The key is always handled; a point is appended to the end of the
                                // text, with the selection removed, and the caret moved after it.
                                e.Handled = true;
                                _tb.Text = t + ".";
                                _tb.CaretIndex = _tb.Text.Length;
                            }
                            break;
                        }
                    default:
                        e.Handled = true;
                        break;
                }
            }
            else if (ParentField.DataType.Equals(typeof(int)))
            {
                // Integer fields accept digits plus the deletion and caret keys; minus and
                // separators fall to the default case and are blocked.
                switch (e.Key)
                {

                    case Key.D0:
                        goto case Key.NumPad0;
                    case Key.D1:
                        goto case Key.NumPad0;
                    case Key.D2:
                        goto case Key.NumPad0;
                    case Key.D3:
                        goto case Key.NumPad0;
                    case Key.D4:
                        goto case Key.NumPad0;
                    case Key.D5:
                        goto case Key.NumPad0;
                    case Key.D6:
                        goto case Key.NumPad0;
                    case Key.D7:
                        goto case Key.NumPad0;
                    case Key.D8:
                        goto case Key.NumPad0;
                    case Key.D9:
                        goto case Key.NumPad0;
                    case Key.NumPad0:
                        goto case Key.Back;
                    case Key.NumPad1:
                        goto case Key.NumPad0;
                    case Key.NumPad2:
                        goto case Key.NumPad0;
                    case Key.NumPad3:
                        goto case Key.NumPad0;
                    case Key.NumPad4:
                        goto case Key.NumPad0;
                    case Key.NumPad5:
                        goto case Key.NumPad0;
                    case Key.NumPad6:
                        goto case Key.NumPad0;
                    case Key.NumPad7:
                        goto case Key.NumPad0;
                    case Key.NumPad8:
                        goto case Key.NumPad0;
                    case Key.NumPad9:
                        goto case Key.NumPad0;
                    case Key.Back:
                        break;
                    case Key.Delete:
                        goto case Key.Back;
                    case Key.Left:
                        goto case Key.Back;
                    case Key.Up:
                        goto case Key.Back;
                    case Key.Right:
                        goto case Key.Back;
                    case Key.Down:
                        goto case Key.Back;
                    // Any key without a case, including letters, is blocked.
                    default:
                        e.Handled = true;
                        break;
                }
            }
        }

        //Add arrow functionality (increase and decrease)
        private void _btnUp_MouseDown(object sender, MouseButtonEventArgs e)
        {
            // Non-numeric types skip the stepping, but the caret, focus, colour and LostFocus
            // steps below still run.
            if (ParentField.DataType.Equals(typeof(int)))
            {
                // Text that is not numeric becomes "0" first, so "abc" steps to 1.
                if (!UtilityFunctions.IsItNumeric(_tb.Text))
                    _tb.Text = "0";

                var i = Convert.ToInt32(_tb.Text);
                i = i + 1;
                _tb.Text = Convert.ToString(i);
            }
            else if (ParentField.DataType.Equals(typeof(double)))
            {
                if (!UtilityFunctions.IsItNumeric(_tb.Text))
                    _tb.Text = "0";

                // The step is one unit of the last decimal place, e.g. Precision 2 gives 0.01, so
                // 1.5 becomes 1.51.
                var number = Math.Pow(10, -ParentField.Precision);
                var d = UtilityFunctions.ConvertToDouble(_tb.Text);
                d = d + number;
                _tb.Text = Convert.ToString(d);
            }
            // Puts the caret at the end of the new text.
            _tb.CaretIndex = _tb.Text.Length;
            e.Handled = true;

            //This will hopefully keep focus where it belongs (scrolling should do that magically)
            if (!IsKeyboardFocusWithin)
                Focus();

            //Color foreground of arrow shapes of the pressed button to pressed color
            //Since value is going to change, binding is not utilized for this arrows
            Grid grid = (Grid)sender;
            // Sets a fixed pressed colour; MouseUp restores the hover colour or the binding
            // afterwards.
            foreach (object obj in grid.Children)
            {
                if (obj.GetType().Equals(typeof(Path)))
                {
                    Path path = (Path)obj;

                    path.Stroke = new SolidColorBrush(ConfigureSettingsClass._me.PressedForecolor);
                }
            }

            // Raising LostFocus on the inner box makes its LostFocus-triggered binding write the
            // stepped text to ParentField.Value.
            _tb.RaiseEvent(new RoutedEventArgs(UIElement.LostFocusEvent));
            
        }

        //Add arrow functionality (increase and decrease)
        private void _btnDown_MouseDown(object sender, MouseButtonEventArgs e)
        {
            // Mirrors the up handler with the step subtracted; text that is not numeric becomes
            // "0", so an int steps to -1.
            if (ParentField.DataType.Equals(typeof(int)))
            {
                if (!UtilityFunctions.IsItNumeric(_tb.Text))
                    _tb.Text = "0";

                var i = Convert.ToInt32(_tb.Text);
                i = i - 1;
                _tb.Text = Convert.ToString(i);
            }
            else if (ParentField.DataType.Equals(typeof(double)))
            {
                if (!UtilityFunctions.IsItNumeric(_tb.Text))
                    _tb.Text = "0";

                // Same step size as going up, e.g. Precision 3 gives 0.001.
                var number = Math.Pow(10, -ParentField.Precision);
                var d = UtilityFunctions.ConvertToDouble(_tb.Text);
                d = d - number;
                _tb.Text = Convert.ToString(d);
            }
            _tb.CaretIndex = _tb.Text.Length;
            e.Handled = true;

            //This will hopefully keep focus where it belongs (scrolling should do that magically)
            if (!IsKeyboardFocusWithin)
                Focus();


            //Color foreground of arrow shapes of the pressed button to pressed color
            //Since value is going to change, binding is not utilized for this arrows
            Grid grid = (Grid)sender;
            foreach (object obj in grid.Children)
            {
                if (obj.GetType().Equals(typeof(Path)))
                {
                    Path path = (Path)obj;

                    path.Stroke = new SolidColorBrush(ConfigureSettingsClass._me.PressedForecolor);
                }
            }

            // Writes the decreased value through the LostFocus-triggered binding, as the up
            // handler does.
            _tb.RaiseEvent(new RoutedEventArgs(UIElement.LostFocusEvent));
            
        }
        #endregion
    }
}
