/*
 * Shows a simple or multi-line text field in one TextBox inside a border, on behalf of an
 * IGenericInputField. The constructor that takes a field links field and control both ways, then
 * merges the shared resources and loads the XAML. Pressing Enter pushes the TextBox text to its
 * binding source at once instead of waiting for the binding's normal update, and Tab is left
 * alone. Changes to keyboard focus and IsEnabled go back to the field as HasFocus and Enabled, and
 * focus moves that stay inside the control are ignored.
 */
using System;
using System.ComponentModel;
using System.Diagnostics;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;


namespace Engine
{
    /// <summary>
    /// Interaction logic for xmultilinetextboxold.xaml
    /// </summary>
    [KBObject(true, true, false, new string[] { "ParentField" }, null, null, null)]
 	public partial class XMultilineTextBoxOld : UserControl, IGenericFieldControl, ICodeOwner, INotifyPropertyChanged
    {
        public event PropertyChangedEventHandler PropertyChanged;
        // Raises PropertyChanged only when a handler is attached, and the setters and ParentField
        // callback rely on it.
        public void NotifyPropertyChanged(string propertyName)
        {
            if (null != PropertyChanged)
            {
                PropertyChanged(this, new PropertyChangedEventArgs(propertyName));
            }
        }

        public static readonly DependencyProperty ParentFieldProperty = DependencyProperty.Register("ParentField", typeof(IGenericInputField), typeof(XMultilineTextBoxOld), 
            new FrameworkPropertyMetadata(new PropertyChangedCallback(ParentFieldPropertyChanged)));

        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        public IGenericInputField ParentField { get { return (IGenericInputField)GetValue(ParentFieldProperty); } set { SetValue(ParentFieldProperty, value); } }

        private static void ParentFieldPropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {
            XMultilineTextBoxOld control = (XMultilineTextBoxOld)obj;
            control.NotifyPropertyChanged("ParentField");
        }

        // Builds a new control for the given field, and that field's FieldControl becomes the new
        // control.
        public IGenericFieldControl Clone(IGenericInputField parentField)
        {
            return new XMultilineTextBoxOld(parentField);
        }
        public IGenericFieldControl Clone()
        {
			// Returns a new templated XMultilineTextBox with no field attached, not an instance of
			// this class.
			return new XMultilineTextBox();
        }

        // Accepts both simple and multi-line text fields, and any other type returns false.
        public bool AllowType(FieldTypeEnum type)
        {
            switch (type)
            {
                case FieldTypeEnum.simpleTextField:
                case FieldTypeEnum.multilineTextField:
				    return true;
                default:
                    return false;
            }
        }

        public YesNoEither LimitToList
        {
            get
            {
                return YesNoEither.No;
            }
        }

        [System.ComponentModel.DefaultValue("")]
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        public System.String Name
        {
            get
            {
            	// A field named Notes gives NotesControl, and with no field the name is empty. The
            	// setter ignores its value.
            	if (ParentField != null)
				{
				    return ParentField.Name + "Control";
				}
				else
				{
					return "";
				}
            }
            set
            {
            }
        }

        // Both line markers start at -1 and notify on every assignment, even an unchanged one.
        private int m_codeLineEnd = -1;

        [System.ComponentModel.DefaultValue(-1)]
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        public virtual int CodeLineEnd
        {
            get { return m_codeLineEnd; }
            set
            {
                m_codeLineEnd = value;
                NotifyPropertyChanged("CodeLineEnd");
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
                NotifyPropertyChanged("CodeLineStart");
            }
        }
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        public ICodeOwner IncludeRuleEventsFrom
        {
            get
            {
                // Always null, so no other code owner supplies rule events.
                return null;
            }
        }

        public System.Boolean UserDefined
        {
            get
            {
            	// Follows the field, or false without one, and assignments are dropped.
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

        // Starts true and notifies only on a real change.
        private bool m_isWatched = true;
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        public bool IsWatched
        {
            get { return m_isWatched; }
            set
            {
                bool hsChanged = (!object.Equals(m_isWatched, value));
                m_isWatched = value;

                if (hsChanged == true)
                {
                    NotifyPropertyChanged("IsWatched");
                }
            }
        }

		// The field must be non-null, because it is told that this control is its FieldControl
		// before the XAML loads. The parameterless constructor leaves ParentField null, which the
		// focus and enable handlers dereference.
		public XMultilineTextBoxOld(IGenericInputField parentField)
        {
            Debug.Assert(parentField != null);
            ParentField = parentField;
            ParentField.FieldControl = this;
            Initialize();
        }
		public XMultilineTextBoxOld()
        {
            Initialize();
        }
        private void Initialize()
        {
            // Merging first lets resource lookups made during InitializeComponent resolve from the
            // shared dictionary.
            Resources.MergedDictionaries.Add(SharedResourceDictionaryManager._me.SharedDictionary);
            InitializeComponent();
        }

		private void _tb_KeyDown(object sender, KeyEventArgs e)
		{
            if (e.Key == Key.Tab)
			{
				//don't want to processt these keys as key engine actions
				return;
			}
            // Enter commits the typed text to the bound source straight away, so the field sees it
            // without focus leaving the box. This relies on Text having a binding, because
            // GetBindingExpression gives null when none is set and the call would then throw.
            if (e.Key == Key.Return)
			{
                _tb.GetBindingExpression(TextBox.TextProperty).UpdateSource();
			}
		}
        private void userControl_GotKeyboardFocus(object sender, RoutedEventArgs e)
		{
			ParentField.HasFocus = true;
		}

        private void userControl_LostKeyboardFocus(object sender, RoutedEventArgs e)
		{
           // Focus passing between parts inside this control still bubbles LostKeyboardFocus. In
           // that case it is marked handled and the field keeps HasFocus.
           if (this.IsKeyboardFocusWithin == true)
			{
			    e.Handled = true;
                return;
			}
            ParentField.HasFocus = false;
		}

        private void userControl_IsEnabledChanged(object sender, DependencyPropertyChangedEventArgs e)
		{
			// Only a real change of IsEnabled is forwarded to the field.
			if ((bool)e.OldValue == (bool)e.NewValue)
			{
				return;
			}
			ParentField.Enabled = (bool)e.NewValue;
		}
    }
}
