/*
 * A text box with a button beside it: the button either raises ButtonClicked or, in SelectFolder
 * mode, opens a folder browser and writes the chosen path into Text. Text is a dependency property
 * bound two-way to the inner TextBox, and its changes are also raised through PropertyChanged.
 * While CanOnlyDelete is set, which is the default, typing is blocked and Backspace or Delete
 * clears the whole text.
 */
using System;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;
using System.Windows.Markup;

using System.ComponentModel;

using SolidWorks.Interop.sldworks;
using System.Windows.Interop;

namespace Engine
{
	/// <summary>
	/// Interaction logic for KBTextBoxButton.xaml
	/// </summary>
	public partial class KBTextBoxButton : UserControl, INotifyPropertyChanged
	{
		#region INotifyPropertyChanged Members
		public event PropertyChangedEventHandler PropertyChanged;
		public void NotifyPropertyChanged(String propertyName)
		{
			if (PropertyChanged != null)
				PropertyChanged(this, new PropertyChangedEventArgs(propertyName));
		}
		#endregion
		#region Dependency Properties
		public static readonly DependencyProperty TextProperty = DependencyProperty.Register(
		  "Text",
		  typeof(string),
		  typeof(KBTextBoxButton),
		  new FrameworkPropertyMetadata(new PropertyChangedCallback(TextPropertyChanged)));
		public string Text
		{
			get { return (string)GetValue(TextProperty); }
			set { SetValue(TextProperty, value); }
		}
		private static void TextPropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
		{
			KBTextBoxButton t = (KBTextBoxButton)obj;
			// Relays dependency property changes, including those made through the binding, to
			// INotifyPropertyChanged listeners.
			t.NotifyPropertyChanged("Text");
		}
		#endregion
		public enum ButtonBehaviorEnum
		{
			Custom,
			SelectFolder
		}

		private KBTextBoxButton.ButtonBehaviorEnum _buttonBehavior;
		public KBTextBoxButton.ButtonBehaviorEnum ButtonBehavior
		{
			get { return _buttonBehavior; }
			set
			{
				_buttonBehavior = value;
				NotifyPropertyChanged("ButtonBehavior");
			}
		}

		private bool m_canOnlyDelete;
		public bool CanOnlyDelete
		{
			get { return m_canOnlyDelete; }
			set
			{
				m_canOnlyDelete = value;
				NotifyPropertyChanged("CanOnlyDelete");
			}
		}
		public KBTextBoxButton()
		{
			ButtonBehavior = ButtonBehaviorEnum.Custom;
			CanOnlyDelete = true;
			Initialize();

			_tb.PreviewKeyDown += new KeyEventHandler(_tb_PreviewKeyDown);
			_btn.Click += new RoutedEventHandler(_btn_Click);
		}
		private void Initialize()
		{
			// The shared dictionary is merged before InitializeComponent, so the resources it
			// holds are found when the XAML loads.
			this.Resources.MergedDictionaries.Add(SharedResourceDictionaryManager._me.SharedDictionary);
			this.DataContext = this;
			InitializeComponent();
			// A NaN width lets the control size itself to its layout instead of a fixed width.
			this.Width = Double.NaN;
		}

		void _tb_PreviewKeyDown(object sender, KeyEventArgs e)
		{
			if (CanOnlyDelete)
			{
				if (e.Key == Key.Back | e.Key == Key.Delete)
				{
					// Clearing the TextBox flows back to Text through the two-way binding, which
					// updates on each change.
					_tb.Clear();
					e.Handled = true;
				}
				else
				{
					// Every other key is marked handled so the TextBox does not act on it.
					e.Handled = true;
				}
			}
		}
		private void _btn_Click(object sender, RoutedEventArgs e)
		{
			switch (ButtonBehavior)
			{
				case ButtonBehaviorEnum.Custom:
					if (null != ButtonClicked)
						ButtonClicked();
					break;
				case ButtonBehaviorEnum.SelectFolder:
					GetFolder();
					break;
				// Values outside the enum fall back to the custom behavior.
				default:
					if (null != ButtonClicked)
						ButtonClicked();
					break;
			}
		}
		public delegate void ButtonClickedEventHandler();

		public event ButtonClickedEventHandler ButtonClicked;

		public void ClickButton()
		{
			_btn_Click(this, new RoutedEventArgs());
		}
		public void GetFolder()
		{
			System.Windows.Forms.FolderBrowserDialog dlg = new System.Windows.Forms.FolderBrowserDialog();
			// The dialog opens at the current text, and Cancel leaves Text unchanged.
			dlg.SelectedPath = _tb.Text;
			System.Windows.Forms.DialogResult result = dlg.ShowDialog();
			if (result == System.Windows.Forms.DialogResult.OK)
			{
				Text = dlg.SelectedPath;
			}
		}
	}
}
