/*
 * Shows one wizard result as a bordered icon and label on behalf of an IGenericInputField, and
 * keeps only one result in a group highlighted. The constructor that takes a field links the two
 * both ways, setting the field's FieldControl to this control, and then loads the shared resources
 * and the XAML. A click sets Selected, whose change callback repaints the border and label in
 * configured colours, and then clears Selected on every sibling control in the field's parent
 * group. Changes to keyboard focus and IsEnabled go back to the field as HasFocus and Enabled, and
 * the name and user-defined flag are read from the field.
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
    /// Interaction logic for xwizardresult.xaml
    /// </summary>
    [KBObject(true, true, false, new string[] { "ParentField" }, null, null, null)]
    public partial class XWizardResult : UserControl, IGenericFieldControl, ICodeOwner, INotifyPropertyChanged
    {
        public event PropertyChangedEventHandler PropertyChanged;
        // Raises PropertyChanged for the given name and does nothing when no handler is attached.
        // Both the dependency property callbacks and the plain setters below report through here.
        public void NotifyPropertyChanged(string propertyName)
        {
            if (null != PropertyChanged)
            {
                PropertyChanged(this, new PropertyChangedEventArgs(propertyName));
            }
        }

        // ParentField changes run through ParentFieldPropertyChanged, so INotifyPropertyChanged
        // listeners hear of them as well as WPF bindings do.
        public static readonly DependencyProperty ParentFieldProperty = DependencyProperty.Register("ParentField", typeof(IGenericInputField), typeof(XWizardResult), 
            new FrameworkPropertyMetadata(new PropertyChangedCallback(ParentFieldPropertyChanged)));

        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        public IGenericInputField ParentField { get { return (IGenericInputField)GetValue(ParentFieldProperty); } set { SetValue(ParentFieldProperty, value); } }

        private static void ParentFieldPropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {
            XWizardResult control = (XWizardResult)obj;
            control.NotifyPropertyChanged("ParentField");
        }

        public IGenericFieldControl Clone(IGenericInputField MyParentField)
        {
            return new XWizardResult(MyParentField);
        }
        public IGenericFieldControl Clone()
        {
            return new XWizardResult();
        }

        // Only wizard result fields can be shown by this control, and every other field type
        // returns false.
        public bool AllowType(FieldTypeEnum type)
        {
            switch (type)
            {
                case FieldTypeEnum.WizardResultField:
                    return true;
                default:
                    return false;
            }
        }

        // Always No, whatever field is attached.
        public YesNoEither LimitToList
        {
            get
            {
                return YesNoEither.No;
            }
        }

        // Setting Selected is enough to repaint, because SelectedPropertyChanged applies the
        // highlight colours.
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        public System.Boolean Selected { get { return (System.Boolean)GetValue(SelectedProperty); } set { SetValue(SelectedProperty, value); } }

        private static void SelectedPropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {
            XWizardResult control = (XWizardResult)obj;
            control.NotifyPropertyChanged("Selected");
            // A new brush is built from ConfigureSettingsClass._me on every change, so the colours
            // configured at that moment are used. When the entry is deselected, the border goes
            // back to Transparent and the label to the plain label colour.
            if ((System.Boolean)e.NewValue == true)
            {
                control._brdLBL.Background = new System.Windows.Media.SolidColorBrush(ConfigureSettingsClass._me.HighlightedBackcolor);
                control._lbl.Foreground = new System.Windows.Media.SolidColorBrush(ConfigureSettingsClass._me.HighlightedForecolor);
            }
            else
            {
                control._brdLBL.Background = System.Windows.Media.Brushes.Transparent;
                control._lbl.Foreground = new System.Windows.Media.SolidColorBrush(ConfigureSettingsClass._me.LabelForecolor);
            }

        }
        // Registered with a default of false, so a new entry starts without highlight, and the
        // callback does not run for that default.
        public static readonly DependencyProperty SelectedProperty = DependencyProperty.Register("Selected", typeof(System.Boolean), typeof(XWizardResult),
            new FrameworkPropertyMetadata(false,
                new PropertyChangedCallback(SelectedPropertyChanged)));

        [System.ComponentModel.DefaultValue("")]
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        public System.String Name
        {
            // Derived from the field: a field named Color gives ColorControl, and with no field
            // the name is empty. The setter throws the value away, so the name always follows the
            // field.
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
            }
        }

        // Both line markers start at -1, and their setters notify even when the value has not
        // changed.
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
        // Always null, so rule events are never taken from another code owner.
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
            // Read from the field, or false when no field is attached, and assignments are
            // ignored.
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

        // Starts true and, unlike the line marker setters, notifies only when the value really
        // changes.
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


        // The field must not be null, because the constructor sets the field's FieldControl back
        // to this control before loading the XAML. The parameterless constructor leaves
        // ParentField null, and the focus, enable and click handlers all dereference it.
        public XWizardResult(IGenericInputField parentField)
        {
            Debug.Assert(parentField != null);
            ParentField = parentField;
            ParentField.FieldControl = this;
            Initialize();
        }
        public XWizardResult()
        {
            Initialize();
        }
        private void Initialize()
        {
            // The shared dictionary is merged before InitializeComponent so that resource lookups
            // made while the XAML loads can be resolved from it.
            Resources.MergedDictionaries.Add(SharedResourceDictionaryManager._me.SharedDictionary);
            InitializeComponent();
        }

        private void userControl_GotKeyboardFocus(object sender, RoutedEventArgs e)
        {
            ParentField.HasFocus = true;
        }

        private void userControl_LostKeyboardFocus(object sender, RoutedEventArgs e)
        {
            // LostKeyboardFocus bubbles up when focus moves from one child to another inside this
            // control. While focus is still within, the event is marked handled and the field
            // keeps HasFocus.
            if (this.IsKeyboardFocusWithin == true)
            {
                e.Handled = true;
                return;
            }
            ParentField.HasFocus = false;
        }

        private void userControl_IsEnabledChanged(object sender, DependencyPropertyChangedEventArgs e)
        {
            // Nothing is passed on when the value did not actually change.
            if ((bool)e.OldValue == (bool)e.NewValue)
            {
                return;
            }
            ParentField.Enabled = (bool)e.NewValue;
        }

        private void XWizardResult_MouseDown(object sender, MouseButtonEventArgs e)
        {
            // Selects this entry first and then walks every field in the parent group. Each field
            // is cast to WizardResult and its control to XWizardResult, so the cast throws unless
            // every field in the group is a wizard result shown by this control. Example: with
            // results A, B and C and a click on B, B becomes true and A and C become false,
            // whatever they were before.
            Selected = true;

            foreach (var fld in ParentField.ParentGroup.Fields)
            {
                WizardResult result = (WizardResult)fld;
                if (result.FieldControl != this)
                {
                    ((XWizardResult)result.FieldControl).Selected = false;
                }
            }
        }
    }
}
