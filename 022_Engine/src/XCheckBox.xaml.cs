/*
 * A WPF check box control that acts as the on-screen control of an input field. It is tied to its
 * field through the ParentField dependency property. The constructor that takes a field also sets
 * the field's FieldControl back to this control, so each side can reach the other. Name and
 * UserDefined are read from the field, and focus and enabled changes on the control are pushed
 * back to it. The code-owner members keep code line numbers that are not saved to file.
 */
using System;
using System.ComponentModel;
using System.Windows;
using System.Windows.Controls;
using Engine.Properties;

namespace Engine
{
    [KBObject(true, true, false, new string[] { "ParentField" }, "", "", "")]
    public partial class XCheckBoxOld : UserControl, IGenericFieldControl
    {
        public event PropertyChangedEventHandler PropertyChanged;
        public void NotifyPropertyChanged(string propertyName)
        {
            if (PropertyChanged != null)
                PropertyChanged(this, new PropertyChangedEventArgs(propertyName));
        }

        #region ---------------------------- IGenericFieldControl ---------------------------- 

        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        public IGenericInputField ParentField
        {
            get { return (IGenericInputField)GetValue(ParentFieldProperty); }
            set { SetValue(ParentFieldProperty, value); }
        }

        public static readonly DependencyProperty ParentFieldProperty =
            DependencyProperty.Register("ParentField", typeof(IGenericInputField), typeof(XCheckBoxOld), new FrameworkPropertyMetadata(ParentFieldPropertyChanged));

        private static void ParentFieldPropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {
            
            // Only re-raises the change as PropertyChanged, so plain property-change listeners
            // also see a new field.
            XCheckBoxOld ctl = (XCheckBoxOld)obj;
            ctl.NotifyPropertyChanged("ParentField");

        }

        // Returns a fresh control, not a copy of this one's state; the overload taking a field
        // attaches the new control to that field.
        public IGenericFieldControl Clone(IGenericInputField parentField)
        {   
            return new XCheckBoxOld(parentField);
        }

        public IGenericFieldControl Clone()
        {
            return new XCheckBoxOld();
        }        
       
        public bool AllowType(FieldTypeEnum type)
        {
            // Bool, integer, optional input, rule and assembly fields can use a check box; heading
            // and every other type cannot.
            switch (type)
            {   
                case FieldTypeEnum.BoolField:
                    return true;
                case FieldTypeEnum.IntegerField:
                    return true;               
                case FieldTypeEnum.OptionalInputField:
                    return true;
                case FieldTypeEnum.RuleField:
                    return true;
                case FieldTypeEnum.HeadingField:
                    return false;
                case FieldTypeEnum.AssemblyField:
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

        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        [DefaultValue("")]
        public String Name
        {
            // Derived from the field, so a field named Width gives WidthControl. With no field the
            // name is empty, and setting it is ignored.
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
            set
            {
                //Ok to have laxcall set the name in from_xml                
            }
        }

        #endregion

        #region ----------------------- ICodeOwner --------------------------

        // Both line numbers start at -1 and raise PropertyChanged on every set, even when the
        // value is unchanged.
        private int m_codeLineEnd = -1;
        [DefaultValue(-1)]
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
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

        private int m_codeLineStart = -1;
        [DefaultValue(-1)]
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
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
                // Always null here.
                return null;
            }
        }


        #endregion

        #region IGenericFieldControl Members

        public bool UserDefined
        {
            get
            {
                // Follows the field, and is false when there is none; the setter ignores its
                // value.
                if (ParentField != null)
                    return ParentField.UserDefined;
                else
                    return false;
            }
            set
            {
                //do nothing
            }
        }

        #endregion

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
                // Starts true; PropertyChanged fires only when the value really changes.
                bool notify = !Object.Equals(m_isWatched, value);
                m_isWatched = value;
                if (notify) NotifyPropertyChanged("IsWatched");
            }
        }

        #region ----------- constructors ----------------

        public XCheckBoxOld(IGenericInputField parentField)
        {

            // ParentField is set before Initialize, so the field already points at this control
            // when the XAML loads.
            System.Diagnostics.Debug.Assert(parentField != null);
            ParentField = parentField;
            ParentField.FieldControl = this;

            Initialize();
        }

        public XCheckBoxOld()
        {
            Initialize();
        }

        private void Initialize()
        {
            // Shared resources are merged before InitializeComponent so that lookups made while
            // the XAML loads can find them.
            this.Resources.MergedDictionaries.Add(SharedResourceDictionaryManager._me.SharedDictionary);
            InitializeComponent();
        }

        // The focus and enabled handlers use ParentField directly, so it must be set before the
        // control can take focus or change its enabled state.
        private void userControl_GotKeyboardFocus(object sender, System.Windows.RoutedEventArgs e)
        {
            ParentField.HasFocus = true;
        }

        private void userControl_LostKeyboardFocus(object sender, System.Windows.RoutedEventArgs e)
        {
            // When focus moves from one element inside the control to another, it is still within
            // the control. The event is then marked handled and the field keeps HasFocus.
            if (IsKeyboardFocusWithin)
            {
                e.Handled = true;
                return;
            }

            ParentField.HasFocus = false;
        }

        private void userControl_IsEnabledChanged(object sender, DependencyPropertyChangedEventArgs e)
        {
            // Only a real change of enabled state is copied to the field.
            if ((bool)e.OldValue != (bool)e.NewValue)
                ParentField.Enabled = (bool)e.NewValue;
        }

        #endregion
    }
}
