/*
 * Defines the shared base of typed configurable fields. IGenericField gives a non-generic view of
 * name, field type, tag, settings and a text form of the value. GenericField<T> keeps its value in
 * a WPF dependency property of type object. Every write to Value first passes the coerce callback,
 * which hands the proposed value to the CoerceValueRequest handler; a handler may clamp numbers
 * with CoerceMinMax. If the stored value then changes, PropertyChanged for "Value" fires, followed
 * by the before, base and after value events in that order.
 */
using System;
using System.Diagnostics;
using System.Windows;
using System.Xml.Serialization;
using System.Windows.Controls;
using System.ComponentModel;
using System.Runtime.CompilerServices;

namespace Engine
{
	#region "IGenericField"

	public interface IGenericField
	{
		string Name { get; set; }
        FieldTypeEnum FieldType { get; set; }
		object Tag { get; set; }
		ConfigureSettingsClass ConfigureSettings { get; }

        string ValueAsText { get; } //used mainly for debugging purposes
	}
    #endregion

    #region "GenericField"

    //only the classes derived from the GenericField class are meaningful
	[Serializable()]
	public abstract class GenericField<T> : DependencyObject, IGenericField, IDisposable, IKBObject, INotifyPropertyChanged, INamedObject
	{
        #region Events
        public event System.ComponentModel.PropertyChangedEventHandler PropertyChanged;
        public void NotifyPropertyChanged(string propertyName)
        {
            if (PropertyChanged != null)
            {
                PropertyChanged(this, new System.ComponentModel.PropertyChangedEventArgs(propertyName));
            }
        }
        /// <summary>
        /// Uses the registered name, so passing ValueProperty raises "Value".
        /// </summary>
        public void NotifyPropertyChanged(DependencyProperty property)
        {
            this.NotifyPropertyChanged(property.Name);
        }
        #endregion
		#region "Events"

		/// <summary>
		/// Receives the old and new stored values as object, after coercion.
		/// </summary>
		public delegate void BaseValueChangedEventHandler(object OldValue, object NewValue);
		
        public event BaseValueChangedEventHandler BaseValueChanged;
		private void RaiseBaseValueChangedEvent(object OldValue, object NewValue)
		{
			if (null != BaseValueChanged)
			{
				BaseValueChanged(OldValue, NewValue);
			}
		}

		public delegate void BeforeValueChangedEventHandler(object NewValue);
		
        public event BeforeValueChangedEventHandler BeforeValueChangedEvent;
		/// <summary>
		/// When raised from ValuePropertyChanged, the new value is already stored.
		/// </summary>
		public void RaiseBeforeValueChangedEvent(object NewValue)
		{
			if (null != BeforeValueChangedEvent)
			{
				BeforeValueChangedEvent(NewValue);
			}
		}

		public delegate void AfterValueChangedEventHandler();
		
        public event AfterValueChangedEventHandler AfterValueChangedEvent;
        public void RaiseAfterValueChangedEvent()
		{
			if (null != AfterValueChangedEvent)
			{
				AfterValueChangedEvent();
			}
		}

		#endregion

		#region "Data"

        [IncludeInFileAttribute(IncludeInFileAttribute.FileTypeEnum.None)]
		public virtual Type DataType
		{
			// The generic argument, e.g. typeof(double) for GenericField<double>; subclasses may
			// override it.
			get { return typeof(T); }
		}	

        private string m_name = "";
        [IncludeInFileAttribute(IncludeInFileAttribute.FileTypeEnum.Both)]
        [DefaultValue("")]
        public virtual string Name
        {
            get { return m_name; }
            // Listeners on Caption are told to refresh whenever Name is set, even to the same
            // text.
            set { m_name = value; NotifyPropertyChanged("Name"); NotifyPropertyChanged("Caption"); }
        }

        private FieldTypeEnum m_fieldType = FieldTypeEnum.ObjectField;
        [IncludeInFileAttribute(IncludeInFileAttribute.FileTypeEnum.None)]
        public virtual FieldTypeEnum FieldType
        {
            get { return m_fieldType; }
            set { m_fieldType = value; NotifyPropertyChanged("FieldType"); }
        }

        private Object m_tag = null;
        [IncludeInFileAttribute(IncludeInFileAttribute.FileTypeEnum.None)]
        public virtual object Tag
        {
            get { return m_tag; }
            set { m_tag = value; NotifyPropertyChanged("Tag"); }
        }

        [IncludeInFileAttribute(IncludeInFileAttribute.FileTypeEnum.None)]
        public ConfigureSettingsClass ConfigureSettings
        {
            // Every field returns the same shared ConfigureSettingsClass._me instance.
            get { return ConfigureSettingsClass._me; }
        }

        [IncludeInFileAttribute(IncludeInFileAttribute.FileTypeEnum.None)]
        public virtual T ValueAsType
        {
            get
            {
                // A null Value gives default(T), e.g. 0 for int. A boxed value of another type
                // throws InvalidCastException, including a boxed int read as double, because
                // unboxing needs the exact type.
                return (this.Value == null) ? default(T) : (T)this.Value;
                
            }
        }

        //used for debugging purposes
        [IncludeInFileAttribute(IncludeInFileAttribute.FileTypeEnum.None)]
        public virtual string ValueAsText
        {
            get
            {
                // Convert.ToString gives an empty string for a null Value and formats numbers with
                // the current culture.
                return System.Convert.ToString(this.Value);
            }
        }

        private bool m_userDefined = true;
        [IncludeInFileAttribute(IncludeInFileAttribute.FileTypeEnum.None)]
        [DefaultValue(true)]
        /// <summary>
        /// Represents if the field was defined by the user or the
        /// manufacturer configurator
        /// </summary>
        public virtual bool UserDefined
        {
            get { return m_userDefined; }
            set { m_userDefined = value; NotifyPropertyChanged("UserDefined"); }
        }

        private bool m_isWatched = true;
        [IncludeInFileAttribute(IncludeInFileAttribute.FileTypeEnum.None)]
        public bool IsWatched
        {
            get { return m_isWatched; }
            set
            {
                // Notifies only when the flag actually flips.
                bool changed = !object.Equals(m_isWatched, value);
                m_isWatched = value;
                if (changed)
                {
                    NotifyPropertyChanged("IsWatched");
                }
            }
        }

		/// <summary>
		/// The Value property is implemented using the DependencyProperty
		/// class
		/// </summary>
		public static readonly DependencyProperty ValueProperty =
			DependencyProperty.Register("Value", typeof(object), typeof(GenericField<T>),
			new FrameworkPropertyMetadata(
            new PropertyChangedCallback(ValuePropertyChanged), 
            new CoerceValueCallback(ValuePropertyCoerce)));

        [IncludeInFileAttribute(IncludeInFileAttribute.FileTypeEnum.Both, 1)]
        [AlwaysInclude]
        [IncludeWhenNotUserDefined]
        [DefaultValue("")]
		public virtual object Value
		{
			get
			{
				return GetValue(ValueProperty);
			}
			set
			{
					// SetValue runs ValuePropertyCoerce first, so the stored value may differ from
					// the one assigned.
					SetValue(ValueProperty, value);
			}
		}
 
		private static void ValuePropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
		{
            // Values equal under object.Equals, such as two separately boxed 5.0 values, raise
            // nothing.
            if (object.Equals(e.OldValue, e.NewValue) == true)
            {
                return;
            }
			GenericField<T> sender = (GenericField<T>)obj;
            
            // Raises "Value" first, then the three value events; every handler sees the new value
            // already stored.
            sender.NotifyPropertyChanged("Value");

            sender.RaiseBeforeValueChangedEvent(e.NewValue);
            sender.RaiseBaseValueChangedEvent(e.OldValue, e.NewValue);
            sender.RaiseAfterValueChangedEvent();
		}

		public event CoerceValueRequestEventHandler CoerceValueRequest;

		public delegate object CoerceValueRequestEventHandler(object proposedValue);

		private static object ValuePropertyCoerce(DependencyObject sender, object value)
		{
			GenericField<T> casted = (GenericField<T>)sender;
			// With no handler the proposed value is stored unchanged; debug builds report the
			// failed assertion first.
			if (null == casted.CoerceValueRequest)
			{
                //we should debug a message here, because we should have set
                //up the CoerceValueRequest event at some point
                Debug.Assert(false);
                return value;
				
			}
			// With several handlers attached, only the last one's return value is used.
			return casted.CoerceValueRequest(value);
		}

		/// <summary>
		/// Clamps a numeric value to the range Min to Max. Values IsItNumeric rejects, and target
		/// types other than double or int, come back untouched. Example with Min 0 and Max 10 as
		/// double: 12.5 gives 10 and 3.2 gives 3.2.
		/// </summary>
		public static object CoerceMinMax(double Min, double Max, object Value, Type TypeToCastTo)
		{
			if (!UtilityFunctions.IsItNumeric(Value))
			{
				return Value;
			}

			if (TypeToCastTo.Equals(typeof(double)))
			{
				// Min is tested first, so when Min exceeds Max a value below Min yields Min and
				// any other value yields Max.
				if (UtilityFunctions.ConvertToDouble(Value) < Min)
				{
					return UtilityFunctions.ConvertToDouble(Min);
				}
				else if (UtilityFunctions.ConvertToDouble(Value) > Max)
				{
					return UtilityFunctions.ConvertToDouble(Max);
				}
				else
				{
					return UtilityFunctions.ConvertToDouble(Value);
				}
			}
			else if (TypeToCastTo.Equals(typeof(int)))
			{
				if (UtilityFunctions.ConvertToDouble(Value) < Min)
				{
					// Convert.ToInt32 rounds a fractional bound, so Min 0.5 gives 0. A bound
					// outside the Int32 range throws OverflowException.
					return Convert.ToInt32(Min);
				}
				else if (UtilityFunctions.ConvertToDouble(Value) > Max)
				{
					return Convert.ToInt32(Max);
				}
				else
				{
					// A boxed double inside the range is rounded half to even: 4.6 gives 5, 2.5
					// gives 2 and 7.5 gives 8.
					return Convert.ToInt32(Value);
				}

			}
			else
			{
				return Value;
			}
		}
		#endregion
		#region "Constructors"

		protected GenericField()
		{
			Initialize();
		}

		private void Initialize()
		{
			// Every field starts with the localized default field name.
			this.Name = Engine.Properties.Resources.DefaultFieldName;
		}
		#endregion
		#region "IDisposable"
		private bool disposedValue = false;

		/// <summary>
		/// Only sets disposedValue and releases nothing; overrides add any cleanup.
		/// </summary>
		protected virtual void Dispose(bool disposing)
		{
			this.disposedValue = true;
		}

		#region " IDisposable Support "
		public void Dispose()
		{
			Dispose(true);
			GC.SuppressFinalize(this);
		}
		#endregion

		#endregion
	}
    #endregion
}
