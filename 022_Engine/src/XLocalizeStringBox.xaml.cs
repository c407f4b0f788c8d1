using System;
using System.Windows.Controls;
using System.Windows;
#if CODEUTILS
using RENRILIO.SlickEdit.CodeUtils;
#else
#endif

namespace Engine
{
    [KBObject(true, true, false, new string[] { "ParentField" }, "", "", "")]
    public partial class XLocalizeStringBox : UserControl, IGenericFieldControl
    {
        public delegate void AddRowRequestedEventHandler();
        public event AddRowRequestedEventHandler AddRowRequested;

        public event System.ComponentModel.PropertyChangedEventHandler PropertyChanged;
        public void NotifyPropertyChanged(string propertyName)
        {
            if (PropertyChanged != null) { PropertyChanged(this, new System.ComponentModel.PropertyChangedEventArgs(propertyName)); }
        }

        #region "Properties"
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        public IGenericInputField ParentField
        {
            set { SetValue(ParentFieldProperty, value); }
            get { return (IGenericInputField)GetValue(ParentFieldProperty); }
        }
        public static readonly DependencyProperty ParentFieldProperty = DependencyProperty.Register("ParentField", typeof(IGenericInputField),
                                                                             typeof(XLocalizeStringBox), new FrameworkPropertyMetadata(ParentFieldPropertyChanged));
        private static void ParentFieldPropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {
            XLocalizeStringBox xComboBox = (XLocalizeStringBox)obj;

            xComboBox.NotifyPropertyChanged("ParentField");
        }
        public IGenericFieldControl Clone(IGenericInputField parentField)
        {
            return new XLocalizeStringBox(parentField);
        }
        public IGenericFieldControl Clone()
        {
            return new XLocalizeStringBox();
        }
        public bool AllowType(FieldTypeEnum type)
        {
            switch(type)
            { 
                case FieldTypeEnum.ObjectField:
                    return true;
            }

            return false;
        }
        public YesNoEither LimitToList { get { return YesNoEither.No; } }

        [System.ComponentModel.DefaultValue(-1)]
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        public virtual int CodeLineStart { get { return m_codeLineStart; } set { m_codeLineStart = value; NotifyPropertyChanged("CodeLineStart"); } }
        int m_codeLineStart = -1;
        
        [System.ComponentModel.DefaultValue(-1)]
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        public virtual int CodeLineEnd { get { return m_codeLineEnd; } set { m_codeLineEnd = value; NotifyPropertyChanged("CodeLineEnd"); } }
        int m_codeLineEnd = -1;
        
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        public ICodeOwner IncludeRuleEventsFrom { get { return null; } }

        [System.ComponentModel.DefaultValue("")]
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        public string Name { get { return ParentField != null ? ParentField.Name + "Control" : ""; } set { } }

        public bool UserDefined { get { return ParentField != null ? ParentField.UserDefined : false; } set { } }

        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        public bool IsWatched { get { return m_isWatched; } set { bool PropertyChanged = !System.Object.Equals(m_isWatched, value); m_isWatched = value; if(PropertyChanged) NotifyPropertyChanged("IsWatched"); } }
        bool m_isWatched = true;
        #endregion

        #region "Constructors"
        public XLocalizeStringBox(IGenericInputField parentField)
        {
            System.Diagnostics.Debug.Assert(parentField != null);
            ParentField = parentField;
            ParentField.FieldControl = this;

            Initialize();
        }
        public XLocalizeStringBox() { Initialize(); }
        private void Initialize()
        {
            Resources.MergedDictionaries.Add(SharedResourceDictionaryManager._me.SharedDictionary);
            
            InitializeComponent();
        }
        #endregion

        #region "Events"
        private void userControl_GotKeyboardFocus(object sender, RoutedEventArgs e)
        {
            ParentField.HasFocus = true;
        }

        private void userControl_LostKeyboardFocus(object sender, RoutedEventArgs e)
        {
            if (IsKeyboardFocusWithin)
            {
                //If any of the child controls still have the keyboard focus, then ignore the LostKeyboardFocus event from the parent control
                e.Handled = true;
                return;
            }

            ParentField.HasFocus = false;
        }

        private void userControl_IsEnabledChanged(object sender, DependencyPropertyChangedEventArgs e)
        {
            if ((bool)e.OldValue == (bool)e.NewValue)
                return;

            ParentField.Enabled = (bool)e.NewValue;
        }
        #endregion

        private void btnAddRow_Click(object sender, RoutedEventArgs e)
        {
            if(AddRowRequested != null)
            {
                AddRowRequested();
            }

            e.Handled = true;
        }
    }
}
