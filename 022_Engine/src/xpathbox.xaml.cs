/*
 * A grid of path entries bound to a parent input field, where each row has its own button and the
 * entries stay editable from the keyboard. Clicking a row's button takes the StringClass that row
 * is bound to and passes it out through ButtonClicked, leaving the reaction to subscribers; the
 * add-row button likewise only raises AddRowRequested. The constructor links the control and its
 * parent field both ways, and focus and enabled changes are forwarded into that field. Code line
 * positions and IsWatched live here and are announced through PropertyChanged.
 */
using System;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;

using System.Diagnostics;
using System.ComponentModel;

namespace Engine
{
    [KBObject(Saveable = true, Loadable = true, PassByValue = false, DefaultLoadProperties = new string[] { "ParentField" }, IconModule = "", ClassImage16 = "", ClassImage24 = "")]
    /// <summary>
    /// Interaction logic for XPathBox.xaml
    /// </summary>
    public partial class XPathBox : UserControl, IGenericFieldControl
    {
        #region INotifyPropertyChanged Members

        public event PropertyChangedEventHandler PropertyChanged;

        public void NotifyPropertyChanged(string propertyName)
        {
            if (null != PropertyChanged)
            {
                PropertyChanged(this, new PropertyChangedEventArgs(propertyName));
            }
        }

        #endregion

        #region Events

        public delegate void ButtonClickedEventHandler(StringClass stringClass);
        // Carries the entry of the row whose button was clicked, or null when that button's
        // DataContext is not a StringClass.
        public event ButtonClickedEventHandler ButtonClicked;

        // Public so that code outside the control can raise ButtonClicked the same way a row click
        // does. With no subscriber it does nothing.
        public void OnButtonClicked(StringClass stringClass)
        {
            if (ButtonClicked != null)
                ButtonClicked(stringClass);
        }

        public delegate void AddRowRequestedEventHandler();
        public event AddRowRequestedEventHandler AddRowRequested;

        #endregion

        #region Constructors/Initialize

        public XPathBox(IGenericInputField parentField)
        {
            Debug.Assert(parentField != null);
            // Order matters here: the field is stored before InitializeComponent so bindings see
            // it, and then the field is pointed back at this control.
            ParentField = parentField;
            ParentField.FieldControl = this;
            Initialize();
        }

        // Need this for Archived bean initialization and file loading
        public XPathBox()
        {
            // ParentField stays null here until it is loaded. It must be set before focus or
            // enabled changes reach the handlers below, which dereference it.
            Initialize();
        }

        private void Initialize()
        {
            // Merging happens before InitializeComponent so that DynamicResource lookups made
            // while the XAML loads can find the shared resources.
            this.Resources.MergedDictionaries.Add(SharedResourceDictionaryManager._me.SharedDictionary); //Fixes the rightclick contextmenu unable to find DynamicResource issue
            InitializeComponent();
        }

        #endregion

        #region Properties

        // -1 means no code position, matching the DefaultValue attributes on the line position
        // properties.
        private int m_codeLineEnd = -1;
        private int m_codeLineStart = -1;
        private bool m_isWatched = true;

        public static readonly DependencyProperty ParentFieldProperty =
            DependencyProperty.Register("ParentField", typeof(IGenericInputField), typeof(XPathBox),
            new FrameworkPropertyMetadata(
            new PropertyChangedCallback(ParentFieldPropertyChanged)
            )
            );

        /// <summary>
        /// Gets or sets the parent field
        /// </summary>
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        public IGenericInputField ParentField
        {
            get
            {
                return (IGenericInputField)GetValue(ParentFieldProperty);
            }

            set
            {
                SetValue(ParentFieldProperty, value);
            }
        }

        private static void ParentFieldPropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {
            // Forwards a dependency property change to PropertyChanged so that plain
            // INotifyPropertyChanged listeners learn of a new parent field.
            XPathBox control = (XPathBox)obj;
            control.NotifyPropertyChanged("ParentField");
        }

        // Produces a new, empty control bound to parentField rather than a copy of this one, and
        // that field's FieldControl becomes the new control.
        public IGenericFieldControl Clone(IGenericInputField parentField)
        {
            return new XPathBox(parentField);
        }

        public IGenericFieldControl Clone()
        {
            return new XPathBox();
        }

        public bool AllowType(FieldTypeEnum type)
        {
            if (type == FieldTypeEnum.ObjectField)
                return true;
            else
                return false;
        }

        public YesNoEither LimitToList
        {
            get
            {
                return YesNoEither.No;
            }
        }

        #region ICodeBase, IConstruct and ISaveLoadInterface Properties

        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        [System.ComponentModel.DefaultValue("")]
        public string Name
        {
            get
            {
                // For a parent field named Paths this yields PathsControl. Without a parent the
                // name is empty, and assignments are ignored.
                if (ParentField != null)
                    return ParentField.Name + "Control";
                return "";
            }
            set
            {
                //Read-only
            }
        }

        [System.ComponentModel.DefaultValue(-1)]
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        public virtual int CodeLineEnd
        {
            get { return m_codeLineEnd; }
            set
            {
                // Notifies on every assignment, even when the same value is assigned again.
                m_codeLineEnd = value;
                NotifyPropertyChanged("CodeLineEnd");
            }
        }

        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        [System.ComponentModel.DefaultValue(-1)]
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
            get { return null; }
        }

        public bool UserDefined
        {
            get
            {
                if (ParentField != null)
                    return ParentField.UserDefined;
                else
                    return false;
            }
            set
            {
                //Read-only
            }
        }

        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        public bool IsWatched
        {
            get
            {
                return m_isWatched;
            }
            set
            {
                // Unlike the line positions, IsWatched notifies only when the value actually
                // changes.
                bool bChanged = !object.Equals(m_isWatched, value);
                m_isWatched = value;

                if (bChanged)
                {
                    NotifyPropertyChanged("IsWatched");
                }
            }
        }

        #endregion

        #endregion

        #region event handlers

        private void userControl_GotKeyboardFocus(object sender, RoutedEventArgs e)
        {
            ParentField.HasFocus = true;
        }

        private void userControl_LostKeyboardFocus(object sender, RoutedEventArgs e)
        {
            // Focus moving between the control's own children still bubbles a LostKeyboardFocus up
            // to here. HasFocus is cleared only once focus has left the whole control.
            if (IsKeyboardFocusWithin)
            {
                e.Handled = true;
                return;
            }
            ParentField.HasFocus = false;
        }

        private void userControl_IsEnabledChanged(object sender, DependencyPropertyChangedEventArgs e)
        {
            // Forwards only actual transitions of IsEnabled to the parent field.
            if ((bool)e.OldValue != (bool)e.NewValue)
            {
                ParentField.Enabled = (bool)e.NewValue;
            }
        }

        #endregion

        // Left empty, so every key reaches the text box and entries can be typed and edited
        // normally.
        private void TextBox_PreviewKeyDown(object sender, KeyEventArgs e)
        {
        }

        private void btnAddRow_Click(object sender, RoutedEventArgs e)
        {
            if (null != AddRowRequested)
            {
                AddRowRequested();
            }
            // Marked handled so the click stops at this control.
            e.Handled = true;
        }
        
        private void XButton_Click(object sender, RoutedEventArgs e)
        {
            FrameworkElement xbtn = sender as FrameworkElement;
            // The clicked element's DataContext is taken as the row's entry. If it is not a
            // StringClass, the cast yields null and handlers receive null.
            StringClass stringclass = xbtn.DataContext as StringClass;

            OnButtonClicked(stringclass);
        }
    }
}
