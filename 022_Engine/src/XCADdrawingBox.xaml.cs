 /*
  * Field control for an object field that lists CAD drawings in a grid; each row shows an icon, a
  * drawing path with a "..." button, and PDF, DWG and DXF export check boxes. Clicking a row's
  * "..." button raises PathButtonClicked with that row's CADDrawing, and "Add Row" raises
  * AddRowRequested, so listeners do the actual picking and adding. Keyboard focus and the enabled
  * state are mirrored onto ParentField. The constructor that takes a field links the field back to
  * this control before the markup loads.
  */
 using System;
 using System.Collections.Generic;
 using System.ComponentModel;
 using System.Linq.Expressions;
 using System.Windows;
 using System.Windows.Input;
 using System.Windows.Controls;
 using System.Diagnostics;

namespace Engine
{
	[KBObject(true, true, false, new string[] { "ParentField" })]
	public partial class XCADDrawingBox : UserControl, IGenericFieldControl
	{
		#region Events
		public event PropertyChangedEventHandler PropertyChanged
		{
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			add { myPropertyChanged = (PropertyChangedEventHandler)Delegate.Combine(myPropertyChanged, value); }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			remove { myPropertyChanged = (PropertyChangedEventHandler)Delegate.Remove(myPropertyChanged, value); }
		}
		private PropertyChangedEventHandler myPropertyChanged;
		public void NotifyPropertyChanged(string propertyName)
		{
			if (myPropertyChanged != null)
				myPropertyChanged(this,  new PropertyChangedEventArgs(propertyName));
		}

		// Raised with the CADDrawing bound to the row whose "..." button was clicked.
		public delegate void PathButtonClickedEventHandler(CADDrawing theCADDrawing);
		public event PathButtonClickedEventHandler PathButtonClicked;
		
		public delegate void AddRowRequestedEventHandler();
		public event AddRowRequestedEventHandler AddRowRequested;
		#endregion
		
		#region Dependency Properties
		public static readonly DependencyProperty		ParentFieldProperty = DependencyProperty.Register
		(
			"ParentField", typeof(IGenericInputField), typeof(XCADDrawingBox), new FrameworkPropertyMetadata(ParentFieldPropertyChanged)
		);
		
		[IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
		public IGenericInputField		ParentField
		{
			get {
				return (IGenericInputField)GetValue(ParentFieldProperty);
			}
			set {
				SetValue(ParentFieldProperty, value);
			}
		}
		
		private static void ParentFieldPropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
		{
			XCADDrawingBox		userControl = (XCADDrawingBox)obj;
			userControl.NotifyPropertyChanged("ParentField");
		}
		#endregion
		
		#region Clones
		// Builds a fresh control for the given field, which also sets that field's FieldControl to
		// the new control; no state is copied from this instance.
		public IGenericFieldControl		Clone(IGenericInputField parentField)
		{
			return new XCADDrawingBox(parentField);
		}
		
		public IGenericFieldControl		Clone()
		{
			return new XCADDrawingBox();
		}
		
		// Only ObjectField accepts this control; every other field type is refused.
		public bool					AllowType(FieldTypeEnum type)
		{
			switch (type)
			{
			case FieldTypeEnum.ObjectField:
				return true;
			default:
				return false;
			}
		}
		
		// Always No.
		public YesNoEither			LimitToList
		{
			get {
				return YesNoEither.No;
			}
		}
		#endregion
        
		#region ICodeOwner
		[IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
		[DefaultValue("")]
		public string				Name
		{
			// Built from the parent field's name, for example "Drawings" gives "DrawingsControl";
			// the name is empty without a parent field.
			get {
				string				theName = (ParentField != null)
											? ParentField.Name + "Control"
											: "";
				return theName;
			}
			set {}
		}

		[IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
		[DefaultValue(-1)]
		public virtual int			CodeLineEnd
		{
			get {
				return m_codeLineEnd;
			}
			set {
				m_codeLineEnd = value;
				NotifyPropertyChanged("CodeLineEnd");
			}
		}
		private int					m_codeLineEnd = -1;
		
		[IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
		[DefaultValue(-1)]
		public virtual int			CodeLineStart
		{
			get {
				return m_codeLineStart;
			}
			set {
				m_codeLineStart = value;
				NotifyPropertyChanged("CodeLineStart");
			}
		}
		private int					m_codeLineStart = -1;

		[IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
		public ICodeOwner				IncludeRuleEventsFrom
		{
			get {
				return null;
			}
		}

		// Taken from the parent field, false when there is none; assignments are ignored.
		public bool					UserDefined
		{
			get {
				return ParentField != null ? ParentField.UserDefined : false;
			}
			set {}
		}
		
		private bool				m_isWatched = true;
		[IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
		public bool					IsWatched
		{
			get {
				return m_isWatched;
			}
			set {
				bool				bChanged = !Equals(m_isWatched, value);
				m_isWatched = value;
				if (bChanged)
					NotifyPropertyChanged("IsWatched");
			}
		}
		#endregion

		#region Constructor
		// Sets the two-way link between field and control before Initialize loads the markup.
		public XCADDrawingBox(IGenericInputField parentField)
		{
			Debug.Assert(parentField != null);
			ParentField = parentField;
			ParentField.FieldControl = this;
			Initialize();
		}

		public XCADDrawingBox()
		{
			Initialize();
		}

		// Merges the shared dictionary before InitializeComponent so resource lookups made while
		// the markup loads can find it.
		private void Initialize()
		{
			Resources.MergedDictionaries.Add(SharedResourceDictionaryManager._me.SharedDictionary);
			InitializeComponent();
		}
		#endregion
        
        #region Events
		private void userControl_GotKeyboardFocus(object sender, RoutedEventArgs e)
		{
			ParentField.HasFocus = true;
		}

		// Also wired to each path TextBox's LostFocus. Focus moving between children of this
		// control keeps IsKeyboardFocusWithin true, so HasFocus is cleared only when focus leaves
		// the whole control.
		private void userControl_LostKeyboardFocus(object sender, RoutedEventArgs e)
		{
			if (IsKeyboardFocusWithin)
			{
				e.Handled = true;
				return;
			}
			ParentField.HasFocus = false;
		}

		// Copies the new enabled state to ParentField, skipping events where the value did not
		// change.
		private void userControl_IsEnabledChanged(object sender, DependencyPropertyChangedEventArgs e)
		{
			if ((bool)e.OldValue == (bool)e.NewValue)
				return;
			ParentField.Enabled = (bool)e.NewValue;
		}
		
		// The button's DataContext is the row item, so only rows bound to a CADDrawing raise
		// PathButtonClicked.
		private void XButton_Click(object sender, RoutedEventArgs e)
		{
			XButton button = sender as XButton;		
			if (button == null)
				return;
			
			CADDrawing theCADDrawing = button.DataContext as CADDrawing;
			if (theCADDrawing == null)
				return;
			
			if (null != PathButtonClicked)
				PathButtonClicked(theCADDrawing);
		}
		
		// Makes the path box read-only from the keyboard. Delete and Backspace empty it, and every
		// other key is swallowed, so the path only changes through code or binding.
		private void TextBox_PreviewKeyDown(object sender, KeyEventArgs e)
		{
			TextBox textBox = sender as TextBox;
			Debug.Assert(textBox != null);
			
			if (textBox == null)
				return;
			
			// Clear the the contents of the textbox whenever the key Delete or Backspace are pressed
			// (don't let them be modified via keyboard)
			if ((e.Key == Key.Delete) || (e.Key == Key.Back))
			{
				textBox.Clear();
				e.Handled = true;
				return;
			}
			
			// Don't allow the user to edit the textbox
			e.Handled = true;
			return;
		}
		
		// Marks the click handled whether or not a listener is attached.
		private void btnAddRow_Click(object sender, RoutedEventArgs e)
		{
			if (null != AddRowRequested)
				AddRowRequested();
			
			e.Handled = true;
		}
		#endregion
	}
}
