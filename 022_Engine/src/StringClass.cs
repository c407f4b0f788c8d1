/*
 * Wraps one string as a named, watchable object and raises PropertyChanged only when Value or
 * IsWatched really changes, so bound views refresh only on real edits.
 */
using System;
using System.Windows;
using System.Windows.Controls;
using Microsoft.Win32;

namespace Engine
{
	[KBObject(false, false, false, new string[] { "Value" }, "", "", "")]
	public class StringClass : MarshalByRefObject, IKBObject, INamedObject, System.ComponentModel.INotifyPropertyChanged
	{
		#region INotifyPropertyChanged Members


		public event System.ComponentModel.PropertyChangedEventHandler PropertyChanged;
		public void NotifyPropertyChanged(String propertyName)
		{
			if (PropertyChanged != null)
				PropertyChanged(this, new System.ComponentModel.PropertyChangedEventArgs(propertyName));
		}
		#endregion


		private string m_value;
		public string Value
		{
			get
			{
				return m_value;
			}
			set
			{
				// object.Equals handles null on either side, so writing null over null, or the
				// same text again, raises no event.
				bool valueChanged = !object.Equals(m_value, value);
				m_value = value;
				if (valueChanged)
					NotifyPropertyChanged("Value");
			}
		}

		private string m_name;
		[IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
		public string Name
		{
			get
			{
				// The name is made once on first read and stored, so every later read returns the
				// same generated name.
				if (string.IsNullOrEmpty(m_name))
					m_name = UtilityFunctions.GetRandomName("StrClass");
				return m_name;
			}
			set
			{
			}
		}

		[IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
		public bool UserDefined
		{
			get { return true; }
			set { }
		}

		private bool m_isWatched = true;
		[IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
		public bool IsWatched
		{
			get { return m_isWatched; }
			set
			{
				bool valueChanged = !object.Equals(m_isWatched, value);
				m_isWatched = value;
				if (valueChanged)
					NotifyPropertyChanged("IsWatched");
			}
		}

		public StringClass(String value)
		{
			// This goes through the property, but nothing can be subscribed yet, so the event
			// reaches no one.
			Value = value;
		}
		public StringClass()
		{
		}
	}
}
