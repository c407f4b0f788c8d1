/*
 * A WPF text input bound to an IGenericInputField that filters keystrokes by the field's DataType,
 * so int fields accept only digits and double fields also accept a leading minus, one decimal
 * separator and at most Precision decimals. Its template parts "tb", "gridBtnUp", "gridBtnDown"
 * and "gridButtons" are found in OnApplyTemplate and registered in the private name scope that
 * Initialize creates. The up and down grids step the value by 1 or by 10^-Precision and recolor
 * their arrow paths while pressed or hovered. Focus and IsEnabled changes are copied back into
 * ParentField.HasFocus and ParentField.Enabled.
 */
#region using

using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Diagnostics;

using System.Windows;
using System.Windows.Controls;
using System.Windows.Data;
using System.Windows.Documents;
using System.Windows.Input;
using System.Windows.Media;
using System.Windows.Shapes;

#endregion using

namespace Engine
{
    /// <summary>
    /// Represents a text box control in the user interface.
    /// </summary>
    [KBObject(true, true, false, new string[] { "ParentField" }, "", "", "")]
    public class XTextBox : UserControl, IGenericFieldControl, INotifyPropertyChanged
    {
        #region Events
        /// <summary>
        /// Occurs when a property value changes.
        /// </summary>
        public event PropertyChangedEventHandler PropertyChanged;

        /// <summary>
        /// Notifies that a property value has changed.
        /// </summary>
        /// <param name="propertyName">The property that was set.</param>
        public void NotifyPropertyChanged(string propertyName)
        {
            // The null check keeps the method from throwing when no listener has subscribed to
            // PropertyChanged.
            if (null != PropertyChanged)
            {
                PropertyChanged(this, new PropertyChangedEventArgs(propertyName));
            }
        }
        #endregion Events

        #region Properties

        #region ParentField
        // Setting this property runs ParentFieldPropertyChanged, which raises PropertyChanged so
        // that bindings with paths through ParentField, such as the arrow strokes bound to
        // ParentField.ControlForeground, are evaluated again.
        public static readonly DependencyProperty ParentFieldProperty =
            DependencyProperty.Register("ParentField", typeof(IGenericInputField), typeof(XTextBox),
            new FrameworkPropertyMetadata(
            new PropertyChangedCallback(ParentFieldPropertyChanged)));

        /// <summary>
        /// Represents the getter and setter for Parent Field.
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

        /// <summary>
        /// Method that is called when the Parent Field dependency property value changes.
        /// </summary>
        /// <param name="obj">A reference to the dependency object.</param>
        /// <param name="e">A reference to the dependency property changed event args object.</param>
        private static void ParentFieldPropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {
            // The callback is registered only on XTextBox, so this cast always succeeds.
            XTextBox userControl = (XTextBox)obj;
            // Notify that the ParentField property has changed.
            userControl.NotifyPropertyChanged("ParentField");
            userControl.RefreshArrowsVisibilityBasedOnDataType();
        }
        #endregion ParentField

        // The new control is built through the field constructor, so it also becomes
        // parentField.FieldControl.
        public IGenericFieldControl Clone(IGenericInputField parentField)
        {
            return new XTextBox(parentField);
        }

        /// <summary>
        /// Creates a new XTextBox control.
        /// </summary>
        /// <returns>An IGenericFieldControl instance.</returns>
        public IGenericFieldControl Clone()
        {
            // The copy has no ParentField, so Name returns an empty string and UserDefined returns
            // false until a field is assigned.
            return new XTextBox();
        }

        /// <summary>
        /// Determines if the control supports the specified field type.
        /// </summary>
        /// <param name="type">The field type to check.</param>
        /// <returns>TRUE if the field type is supported; FALSE if not.</returns>
        public bool AllowType(FieldTypeEnum type)
        {
            // Table and any type not listed are rejected. Boolean and Image are accepted, but
            // keystroke filtering and the step arrows apply only to int and double data types.
            bool isAllowed;
            switch (type)
            {
                case FieldTypeEnum.Text:
                    isAllowed = true;
                    break;
                case FieldTypeEnum.Integer:
                    isAllowed = true;
                    break;
                case FieldTypeEnum.Double:
                    isAllowed = true;
                    break;
                case FieldTypeEnum.Boolean:
                    isAllowed = true;
                    break;
                case FieldTypeEnum.Table:
                    isAllowed = false;
                    break;
                case FieldTypeEnum.Image:
                    isAllowed = true;
                    break;
                default:
                    isAllowed = false;
                    break;
            }
            return isAllowed;
        }

        /// <summary>
        /// Indicates the method of list enforcement.
        /// </summary>
        public YesNoEither LimitToList { get { return YesNoEither.No; } }
        #endregion Properties

        [DefaultValue("")]
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        public string Name
        {
            // The name is derived on every read, so it follows a rename of the parent field. For
            // example, a field named "Amount" gives "AmountControl".
            get
            {
                if (ParentField != null)
                {
                    return ParentField.Name + "Control";
                }
                else
                {
                    return "";
                }
            }
            // No code is needed in the setter since the name of the control is a concatenation between the 
            // ParentField name and the "Control" string.
            set
            {
            }
        }

        // Defaults to -1, which matches the DefaultValue attribute below.
        int m_codeLineEnd = -1;
        [DefaultValue(-1)]
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        public virtual int CodeLineEnd
        {
            get { return m_codeLineEnd; }
            // PropertyChanged is raised on every set, even when the value does not change.
            set { m_codeLineEnd = value; NotifyPropertyChanged("CodeLineEnd");}
        }

        int m_codeLineStart = -1;
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        [DefaultValue(-1)]
        public virtual int CodeLineStart
        {
            get { return m_codeLineStart; }
            set { m_codeLineStart = value; NotifyPropertyChanged("CodeLineStart");}
        }

        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        public ICodeOwner IncludeRuleEventsFrom
        {
            get { return null; }
        }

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

        // Starts as true, and IsWatched raises PropertyChanged only when the stored value actually
        // changes.
        bool m_isWatched = true;
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        public bool IsWatched
        {
            get { return m_isWatched; }
            set
            {
                // object.Equals boxes both bools and compares their values, so setting the same
                // value again raises no notification.
                bool changed = !object.Equals(m_isWatched, value);
                m_isWatched = value;
                if (changed)
                {
                    NotifyPropertyChanged("IsWatched");
                }
            }
        }

        #region Methods

        #region Constructors
        /// <summary>
        /// Initializes a new instance of the XTextBox class.
        /// </summary>
        /// <param name="parentField">The GenericField associated with the text box.</param>
        public XTextBox(IGenericInputField parentField)
        {
            // The field must be set before FieldControl is assigned, because setting ParentField
            // raises its change callback and the next line dereferences ParentField.
            Debug.Assert(parentField != null);
            ParentField = parentField;
            ParentField.FieldControl = this;
            Initialize();
        }

        /// <summary>
        /// Initializes a new instance of the XTextBox class.
        /// </summary>
        public XTextBox()
        {
            Initialize();
        }
        #endregion Constructors

        #region DoMethod

        /// <summary>
        /// Initializes the current instance of the class.
        /// </summary>
        void Initialize()
        {
            // The control gets its own name scope, so the RegisterName calls here and in
            // OnApplyTemplate do not collide with names in an enclosing window or with other
            // XTextBox instances.
            NameScope.SetNameScope(this, new NameScope());
            RegisterName("userControl", this);
            // Before the template is applied, GetTemplateChild returns null, so this call does not
            // change the visibility of the arrows.
            RefreshArrowsVisibilityBasedOnDataType();
        }

        // Attach delegates to textbox events when the instances are about to be rendered.
        public override void OnApplyTemplate()
        {
            // These handlers are attached every time the template is applied.
            GotKeyboardFocus += new KeyboardFocusChangedEventHandler(userControl_GotKeyboardFocus);
            LostKeyboardFocus += new KeyboardFocusChangedEventHandler(userControl_LostKeyboardFocus);
            // Watch for state changes.
            IsEnabledChanged += new DependencyPropertyChangedEventHandler(userControl_IsEnabledChanged);

            // Each template part is optional. A missing or differently typed part is skipped, and
            // its handlers are not attached.
            TextBox tb = this.GetTemplateChild("tb") as TextBox;
            if (tb != null)
            {
                // The template part is registered under its own x:Name in the control's scope, so
                // FindName on this control can resolve it.
                this.RegisterName(tb.Name, tb);
                tb.KeyDown += new KeyEventHandler(tb_KeyDown);
            }
            
            Grid gridUp = this.GetTemplateChild("gridBtnUp") as Grid;
            if (gridUp != null)
            {
                this.RegisterName(gridUp.Name, gridUp);
                gridUp.MouseDown += new MouseButtonEventHandler(gridBtnUp_MouseDown);
                gridUp.MouseUp += new MouseButtonEventHandler(gridBtnUp_MouseUp);
                gridUp.MouseEnter += new MouseEventHandler(gridBtnUp_MouseEnter);
                gridUp.MouseLeave += new MouseEventHandler(gridBtnUp_MouseLeave);
            }

            Grid gridDown = this.GetTemplateChild("gridBtnDown") as Grid;
            if (gridDown != null)
            {
                this.RegisterName(gridDown.Name, gridDown);
                gridDown.MouseDown += new MouseButtonEventHandler(gridBtnDown_MouseDown);
                // The down grid shares the up grid's MouseUp, MouseEnter and MouseLeave handlers,
                // because those handlers only recolor the Path children of whichever grid sent the
                // event.
                gridDown.MouseUp += new MouseButtonEventHandler(gridBtnUp_MouseUp);
                gridDown.MouseEnter += new MouseEventHandler(gridBtnUp_MouseEnter);
                gridDown.MouseLeave += new MouseEventHandler(gridBtnUp_MouseLeave);
            }
            // ParentField is set before the template exists, so the arrows are shown or hidden
            // for its data type here.
            RefreshArrowsVisibilityBasedOnDataType();
        }

        // Decrements the value by one step, applies the pressed color to the arrow, and raises
        // LostFocus on the inner text box so its handlers run while focus stays where it is.
        void gridBtnDown_MouseDown(object sender, MouseButtonEventArgs e)
        {
            TextBox tb = this.GetTemplateChild("tb") as TextBox;
            // Text that fails IsItNumeric is replaced by "0" before the step is applied. For
            // example, an int field holding "abc" becomes -1 after one press.
            if (ParentField.DataType.Equals(typeof(int)))
            {
                if (!UtilityFunctions.IsItNumeric(tb.Text))
                {
                    tb.Text = "0";
                }
                int intVal = System.Convert.ToInt32(tb.Text);
                intVal = intVal - 1;
                tb.Text = Convert.ToString(intVal);
            }
            else if (ParentField.DataType.Equals(typeof(double)))
            {
                if (!UtilityFunctions.IsItNumeric(tb.Text))
                {
                    tb.Text = "0";
                }
                // The step is one unit in the last allowed decimal place. For example, with
                // Precision 2 the step is 0.01, so "1.5" becomes 1.49. Convert.ToString formats
                // the result with the current culture.
                double decrement = Math.Pow(10, -ParentField.Precision);
                double doubleVal = UtilityFunctions.ConvertToDouble(tb.Text);
                doubleVal = doubleVal - decrement;
                tb.Text = Convert.ToString(doubleVal);
            }

            // Assigning Text moves the caret, so it is placed back at the end of the new value.
            tb.CaretIndex = tb.Text.Length;
            e.Handled = true;
            // Focus is requested only when keyboard focus is outside the control, so the inner
            // text box keeps its focus during repeated clicks.
            if (!this.IsKeyboardFocusWithin)
            {
                Focus();
            }

            // Only children whose runtime type is exactly Path are recolored. Any other children
            // of the arrow grid are left untouched.
            Grid targetGrid = (Grid)sender;

            foreach (Object o in targetGrid.Children)
            {
                if (o.GetType().Equals(typeof(Path)))
                {
                    Path curPath = (Path)o;
                    curPath.Stroke = new SolidColorBrush(ConfigureSettingsClass._me.PressedForecolor);
                }
            }
            // Raise the lost focus event to update the source.
            tb.RaiseEvent(new RoutedEventArgs(UIElement.LostFocusEvent));
        }

        // Filters keys for number fields by setting e.Handled, which stops the key from reaching
        // the text. Text fields and other data types get no filtering.
        void tb_KeyDown(object sender, KeyEventArgs e)
        {
            TextBox textControl = sender as TextBox;

            // Tab is never filtered, so focus navigation out of the control always works.
            if (e.Key == Key.Tab)
            {
                return;
            }

            // Enter pushes the current text to the binding source at once instead of waiting for
            // the binding's normal trigger.
            if (e.Key == Key.Return)
            {
                textControl.GetBindingExpression(TextBox.TextProperty).UpdateSource();
            }
            else
            {
                Debug.Assert(ParentField != null, "parent field needs to be declared");
                // With Shift held the top-row digit keys type symbols such as '!' or '%', so number
                // fields swallow them.
                if ((Keyboard.Modifiers & ModifierKeys.Shift) != 0 && e.Key >= Key.D0 && e.Key <= Key.D9
                    && (ParentField.DataType.Equals(typeof(double)) || ParentField.DataType.Equals(typeof(int))))
                {
                    e.Handled = true;
                }
                if (ParentField.DataType.Equals(typeof(double)))
                {
                    switch (e.Key)
                    {
                        // These keys add no digit, so the decimal limit never blocks them.
                        case Key.Back:
                        case Key.Delete:
                        case Key.Left:
                        case Key.Up:
                        case Key.Right:
                        case Key.Down:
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
                            // The selected text is removed before counting decimals, because
                            // typing over a selection replaces it.
                            string remaining = textControl.Text;
                            remaining = remaining.Remove(textControl.SelectionStart, textControl.SelectionLength);
                            char separator = System.Threading.Thread.CurrentThread.CurrentCulture.NumberFormat.NumberDecimalSeparator[0];
                            // IndexOf returns -1 when the separator is missing, so adding one and
                            // comparing with zero tests whether the separator is present.
                            if (remaining.IndexOf(separator) + 1 != 0)
                            {
                                // For example, "12.34" with no selection and Precision 2 gives 5 -
                                // 3 = 2 decimals, and a digit is then blocked only when the caret
                                // is after the separator; digits before it edit the integer part.
                                int decimals = remaining.Length - (remaining.IndexOf(separator) + 1);
                                if (decimals >= ParentField.Precision && textControl.SelectionStart > remaining.IndexOf(separator))
                                {
                                    e.Handled = true;
                                }
                            }
                            break;
                        // A minus sign is allowed only at the very start of the text. With the
                        // caret at index 0 the key passes; at any other position it is blocked.
                        case Key.Subtract:
                        case Key.OemMinus:
                            if (textControl.CaretIndex != 0)
                            {
                                e.Handled = true;
                            }
                            break;
                        case Key.Decimal:
                        case Key.OemComma:
                        case Key.OemPeriod:
                            // Key.Decimal and Key.OemPeriod are treated as '.', and Key.OemComma
                            // as ','. The key is blocked unless its character matches the first
                            // character of the current culture's NumberDecimalSeparator.
                            char decimalSeparator = e.Key == Key.OemComma ? ',' : '.';
                            char localSeparator = System.Threading.Thread.CurrentThread.CurrentCulture.NumberFormat.NumberDecimalSeparator[0];

                            if (!Object.Equals(decimalSeparator, localSeparator))
                            {
                                e.Handled = true;
                            }
                             // A second separator is also blocked. Because the selection is
                             // removed first, typing over a selected separator is still allowed,
                             // for example when "1.5" is fully selected.
                             string s = textControl.Text;
                             s = s.Remove(textControl.SelectionStart, textControl.SelectionLength);
                             if (s.IndexOf(localSeparator)+1 != 0)
                             {
                                 e.Handled = true;
                             }
                            break;
                        // Every other key, letters and symbols included, is swallowed for double
                        // fields.
                        default:
                            e.Handled = true;
                            break;
                    }
                }
                else if (ParentField.DataType.Equals(typeof(int)))
                {
                    // Int fields accept only digits, Back, Delete and the arrow keys. A minus sign
                    // is blocked here, so negative values can only be reached with the down arrow
                    // button.
                    switch (e.Key)
                    {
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
                            break;
                        case Key.Back:
                        case Key.Delete:
                        case Key.Left:
                        case Key.Up:
                        case Key.Right:
                        case Key.Down:
                            break;
                        default:
                            e.Handled = true;
                            break;
                    }
                }
            }
        }
        // Rebinds each arrow stroke to ParentField.ControlForeground when the mouse leaves the
        // grid. A new OneWay binding is needed because MouseEnter, MouseDown and MouseUp overwrite
        // Stroke with a local brush, which replaces the earlier binding.
        void gridBtnUp_MouseLeave(object sender, MouseEventArgs e)
        {
            Grid targetGrid = sender as Grid;
            foreach (Object o in targetGrid.Children)
            {
                if (o.GetType().Equals(typeof(Path)))
                {
                    Path curPath = (Path)o;
                    // The binding source is this control, not the field, so the path re-evaluates
                    // when ParentField is replaced and PropertyChanged is raised for it.
                    Binding binding = new Binding("ParentField.ControlForeground");
                    binding.Mode = BindingMode.OneWay;
                    binding.Source = this;
                    binding.UpdateSourceTrigger = UpdateSourceTrigger.PropertyChanged;
                    BindingOperations.SetBinding(curPath, Path.StrokeProperty, binding);
                }
            }
        }

        // While the mouse is over the grid, each arrow path shows the configured FocusColor.
        void gridBtnUp_MouseEnter(object sender, MouseEventArgs e)
        {
            Grid targetGrid = sender as Grid;
            foreach (Object o in targetGrid.Children)
            {
                if (o.GetType().Equals(typeof(Path)))
                {
                    Path curPath = (Path)o;
                    curPath.Stroke = new SolidColorBrush(ConfigureSettingsClass._me.FocusColor);
                }
            }
        }

        // On release, the stroke goes back to the hover color if the mouse is still over the grid.
        // Otherwise it is rebound to the field's foreground, as in MouseLeave.
        void gridBtnUp_MouseUp(object sender, MouseButtonEventArgs e)
        {
            Grid targetGrid = sender as Grid;
            foreach (Object o in targetGrid.Children)
            {
                if (o.GetType().Equals(typeof(Path)))
                {
                    Path curPath = (Path)o;
                    if (targetGrid.IsMouseOver)
                    {
                        curPath.Stroke = new SolidColorBrush(ConfigureSettingsClass._me.FocusColor);
                    }
                    else
                    {
                        Binding binding = new Binding("ParentField.ControlForeground");
                        binding.Mode = BindingMode.OneWay;
                        binding.Source = this;
                        binding.UpdateSourceTrigger = UpdateSourceTrigger.PropertyChanged;
                        BindingOperations.SetBinding(curPath, Path.StrokeProperty, binding);
                    }
                }
            }
        }

        // Mirrors gridBtnDown_MouseDown with the opposite sign. For example, an int "7" becomes
        // "8", and a double "2" with Precision 1 becomes 2.1.
        void gridBtnUp_MouseDown(object sender, MouseButtonEventArgs e)
        {
            TextBox tb = this.GetTemplateChild("tb") as TextBox;
            if (ParentField.DataType.Equals(typeof(int)))
            {
                if (!UtilityFunctions.IsItNumeric(tb.Text))
                {
                    tb.Text = "0";
                }
                int intVal = System.Convert.ToInt32(tb.Text);
                intVal = intVal + 1;
                tb.Text = Convert.ToString(intVal);
            }
            else if (ParentField.DataType.Equals(typeof(double)))
            {
                if (!UtilityFunctions.IsItNumeric(tb.Text))
                {
                    tb.Text = "0";
                }
                double increment = Math.Pow(10, -ParentField.Precision);
                double doubleVal = UtilityFunctions.ConvertToDouble(tb.Text);
                doubleVal = doubleVal + increment;
                tb.Text = Convert.ToString(doubleVal);
            }

            tb.CaretIndex = tb.Text.Length;
            e.Handled = true;
            if (!this.IsKeyboardFocusWithin)
            {
                Focus();
            }

            Grid targetGrid = (Grid)sender;

            foreach (Object o in targetGrid.Children)
            {
                if (o.GetType().Equals(typeof(Path)))
                {
                    Path curPath = (Path)o;
                    curPath.Stroke = new SolidColorBrush(ConfigureSettingsClass._me.PressedForecolor);
                }
            }
            // Raise the lost focus event to update the source.
            tb.RaiseEvent(new RoutedEventArgs(UIElement.LostFocusEvent));
        }

        // Shows the step buttons only for int and double fields and collapses them for any other
        // data type. Nothing changes when ParentField is null or the template has no "gridButtons"
        // part.
        void RefreshArrowsVisibilityBasedOnDataType()
        {
            Grid gridArrows = this.GetTemplateChild("gridButtons") as Grid;
            if (ParentField != null)
            {
                // The non-short-circuit | evaluates both type comparisons. Its result is the same
                // as with ||.
                if ((ParentField.DataType.Equals(typeof(int))) | (ParentField.DataType.Equals(typeof(double))))
                {
                    if (gridArrows != null)
                    {
                        gridArrows.Visibility = System.Windows.Visibility.Visible;
                    }
                }
                else
                {
                    if (gridArrows != null)
                    {
                        gridArrows.Visibility = System.Windows.Visibility.Collapsed;
                    }
                }
            }
        }


        // Keyboard focus on the control or on any element inside it marks the parent field as
        // focused.
        void userControl_GotKeyboardFocus(object sender, RoutedEventArgs e)
        {
            ParentField.HasFocus = true;
        }

        void userControl_LostKeyboardFocus(object sender, RoutedEventArgs e)
        {
            // When focus only moves between elements inside the control, for example from the
            // control to "tb", the field stays focused and the event is marked handled.
            if (IsKeyboardFocusWithin)
            {
                e.Handled = true;
                return;
            }
            ParentField.HasFocus = false;
        }

        void userControl_IsEnabledChanged(object sender, DependencyPropertyChangedEventArgs e)
        {
            // The field is updated only when the enabled state actually flips, and then always to
            // the new value.
            if ((bool)e.OldValue != (bool)e.NewValue)
            {
                ParentField.Enabled = (bool)e.NewValue;
            }
        }
        #endregion DoMethod
        #endregion Methods
    }
}
