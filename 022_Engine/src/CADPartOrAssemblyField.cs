/*
 * Represents a CAD part or assembly in an output and keeps its suppression state in the base
 * field's boolean Value, where true means unsuppressed. IsSuppressed and IsUnsuppressed are two
 * views of that one value, and Suppress and Unsuppress both go through IsSuppressed. The new name,
 * part family, delete flag and file path are plain values that raise PropertyChanged on every set,
 * even when the value is unchanged.
 */
using System;
using System.Windows;
using System.Windows.Controls;
using System.ComponentModel;

using Microsoft.Win32;

namespace Engine
{
	public class CADPartOrAssemblyField : GenericOutputField<bool>
	{
		public CADPartOrAssemblyField(IOutput parentOutput, String name)
			: base(parentOutput, FieldTypeEnum.CADPartOrAssemblyField, name)
		{
		}
		public CADPartOrAssemblyField()
		{
		}

		[IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
		public override System.Windows.Media.ImageSource Icon
		{
			get
			{
				// The image is looked up only once the field has a parent configurator; otherwise
				// no icon is shown.
				if (ParentConfigurator != null)
					return UtilityFunctions.GetImageFromConfigurator(null, "PART.gif", 0);
				return null;
			}
		}

		[IncludeInFile(IncludeInFileAttribute.FileTypeEnum.Both)]
		[DefaultValue(false)]
		[IncludeWhenNotUserDefined()]
		public bool IsSuppressed
		{
			get { return !ValueAsType; }
			set
			{
				// The value is stored inverted: setting IsSuppressed to true writes Value = false,
				// and a later read gives !false, which is true.
				Value = !value;
				NotifyPropertyChanged("IsSuppressed");
			}
		}
		/// <summary>
		/// Left out of saved files, since IsSuppressed already records the same value.
		/// </summary>
		[IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
		public bool IsUnsuppressed
		{
			get { return ValueAsType; }
			set
			{
				Value = value;
				NotifyPropertyChanged("IsUnsuppressed");
			}
		}

		private string m_newName = "";
		[IncludeWhenNotUserDefined()]
		[IncludeInFile(IncludeInFileAttribute.FileTypeEnum.Both)]
		[DefaultValue("")]
		public string NewName
		{
			get { return m_newName; }
			set 
			{
				m_newName = value;					
				NotifyPropertyChanged("NewName");
			}
		}

		private string m_partFamilyName = "";
		[IncludeInFile(IncludeInFileAttribute.FileTypeEnum.Both)]
		[IncludeWhenNotUserDefined()]
		[DefaultValue("")]
		public string PartFamilyName
		{
			get { return m_partFamilyName; }
			set 
			{
				m_partFamilyName = value;
				NotifyPropertyChanged("PartFamilyName");
			}
		}

		private bool m_isDeleted = false;
		[IncludeInFile(IncludeInFileAttribute.FileTypeEnum.Both)]
		[IncludeWhenNotUserDefined()]
		[DefaultValue(false)]
		public bool IsDeleted
		{
			get { return m_isDeleted; }
			set
			{
				m_isDeleted = value;
				NotifyPropertyChanged("IsDeleted");
			}
		}


		private string m_filePath = "";
		[IncludeWhenNotUserDefined()]
		[IncludeInFile(IncludeInFileAttribute.FileTypeEnum.Both)]
		[DefaultValue("")]
		public string FilePath
		{
			get { return m_filePath; }
			set { m_filePath = value; NotifyPropertyChanged("FilePath"); }
		}

		public void Suppress()
		{
			IsSuppressed = true;
		}
		public void Unsuppress()
		{
			IsSuppressed = false;
		}
	}
}
