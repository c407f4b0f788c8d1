/*
 * Gives the same text field behaviour as the XAML-based multi-line text box but takes its look
 * from a control template instead of its own XAML. The constructor gives the control its own name
 * scope and registers the control in it as userControl. When the template is applied, focus and
 * enable handlers are attached, and the template's TextBox named tb is registered and given the
 * Enter handler. Enter pushes the text to its binding source, and focus and enabled state flow
 * back to the IGenericInputField the control was built for.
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
	/// Templated multi-line text field control
	/// </summary>
	[KBObject(true, true, false, new string[] { "ParentField" }, null, null, null)]
	public class XMultilineTextBox : UserControl, IGenericFieldControl, ICodeOwner, INotifyPropertyChanged
	{

		public event PropertyChangedEventHandler PropertyChanged;
		public void NotifyPropertyChanged(string propertyName)
		{
			if (null != PropertyChanged)
			{
				PropertyChanged(this, new PropertyChangedEventArgs(propertyName));
			}
		}

		public static readonly DependencyProperty ParentFieldProperty = DependencyProperty.Register("ParentField", typeof(IGenericInputField), typeof(XMultilineTextBox), 
			new FrameworkPropertyMetadata(new PropertyChangedCallback(ParentFieldPropertyChanged)));

		[IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
		public IGenericInputField ParentField { get { return (IGenericInputField)GetValue(ParentFieldProperty); } set { SetValue(ParentFieldProperty, value); } }

		private static void ParentFieldPropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
		{
			XMultilineTextBox control = (XMultilineTextBox)obj;
			control.NotifyPropertyChanged("ParentField");
		}

		// The new control becomes the given field's FieldControl, while the parameterless Clone
		// below attaches no field.
		public IGenericFieldControl Clone(IGenericInputField parentField)
		{
			return new XMultilineTextBox(parentField);
		}
		public IGenericFieldControl Clone()
		{
			return new XMultilineTextBox();
		}

		// Accepts simple and multi-line text fields only.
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
				// A field named Notes gives NotesControl, and without a field the name is empty.
				// The setter ignores its value.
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

		// Line markers start at -1 and notify on every assignment.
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
				return null;
			}
		}

		public System.Boolean UserDefined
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

		// Starts true and notifies only when the value changes.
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

		public XMultilineTextBox(IGenericInputField parentField)
		{
			// A non-null field is required, because it is pointed back at this control at once,
			// and the focus and enable handlers dereference ParentField.
			Debug.Assert(parentField != null);
			ParentField = parentField;
			ParentField.FieldControl = this;
			Initialize();
		}
		public XMultilineTextBox()
		{
			Initialize();
		}
        private void Initialize()
        {
            // With no XAML of its own this control has no name scope, so one is created here for
            // RegisterName to store names in, both here and in OnApplyTemplate.
            SetValue(System.Windows.NameScope.NameScopeProperty, new System.Windows.NameScope());
            RegisterName("userControl", this);  // required because XAML no longer named element
        }
        public override void OnApplyTemplate()
        {
            // Handlers are attached only once the template is applied, so focus and enabled
            // changes are not forwarded before then.
            this.GotKeyboardFocus += new KeyboardFocusChangedEventHandler(userControl_GotKeyboardFocus);
            this.LostKeyboardFocus += new KeyboardFocusChangedEventHandler(userControl_LostKeyboardFocus);
            this.IsEnabledChanged += new DependencyPropertyChangedEventHandler(userControl_IsEnabledChanged);

            TextBox tb = GetTemplateChild("tb") as TextBox;
            // The key handler is hooked up only when the template holds a TextBox named tb, so
            // with any other template Enter does nothing extra.
            if (tb != null)
            {
                // tb is registered under its own Name in this control's scope, so lookups by that
                // name find the template's box.
                this.RegisterName(tb.Name, tb);
                tb.KeyDown += new KeyEventHandler(tb_KeyDown);
            }
        }

        private void tb_KeyDown(object sender, KeyEventArgs e)
		{
            TextBox tb = sender as TextBox;
            if (e.Key == Key.Tab)
			{
				//don't want to processt these keys as key engine actions
				return;
			}
            if (e.Key == Key.Return)
			{
                // Commits the text to the bound source on Enter. Like the XAML version, this
                // relies on the box's Text being bound.
                tb.GetBindingExpression(TextBox.TextProperty).UpdateSource();
			}
		}
		private void userControl_GotKeyboardFocus(object sender, RoutedEventArgs e)
		{
			ParentField.HasFocus = true;
		}

		private void userControl_LostKeyboardFocus(object sender, RoutedEventArgs e)
		{
		            // Focus moving between parts of the template still bubbles LostKeyboardFocus
		            // up to here. While focus stays inside, the event is marked handled and the
		            // field keeps HasFocus.
		            if (this.IsKeyboardFocusWithin == true)
		        {
		            e.Handled = true;
		            return;
		        }
		            ParentField.HasFocus = false;
		        }


        private void userControl_IsEnabledChanged(object sender, DependencyPropertyChangedEventArgs e)
		{
			// Only a real change of IsEnabled reaches the field.
			if ((bool)e.OldValue == (bool)e.NewValue)
			{
				return;
			}
			ParentField.Enabled = (bool)e.NewValue;
		}
	}
}
