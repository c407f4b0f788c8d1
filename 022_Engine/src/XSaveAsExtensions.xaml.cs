/*
 * Hosts a data grid with a save checkbox column as the editing control for an object-type input
 * field, and keeps that field in step with the control. The constructor links the parent field
 * both ways: the control keeps it in a dependency property and makes itself the field's
 * FieldControl. Focus and enabled-state changes are pushed to the parent as they happen, while
 * Name and UserDefined are read from it. Property changes, including a new parent, are raised
 * through PropertyChanged so bound lists and grids refresh.
 */
using System;
using System.Linq;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;
using System.ComponentModel;
using System.Diagnostics;

namespace Engine
{
    [KBObject(true, true, false, new string[] { "ParentField" }, "", "", "")]
    public partial class XSaveAsExtensionsBox : UserControl, IGenericFieldControl, ICodeOwner, IKBObject, INamedObject, INotifyPropertyChanged
    {
        #region Constructor
        /// <summary>
        /// Constructor.
        /// </summary>
        /// <param name="parentField">Parent generic input field.</param>
        public XSaveAsExtensionsBox(IGenericInputField parentField)
        {
            // The next lines dereference parentField, so it must not be null.
            Debug.Assert(parentField != null);
           
            // Setting ParentField first raises PropertyChanged through the dependency property
            // callback, before any handler can be attached; then the field is told that this
            // control edits it.
            this.ParentField = parentField;
            ParentField.FieldControl = this;
            
            Initialize();
        }
        /// <summary>
        /// Default Constructor.
        /// </summary>
        public XSaveAsExtensionsBox()
        {
            // Leaves ParentField null, so Name returns an empty string and UserDefined returns
            // false until a parent is set.
            Initialize();
        }
        /// <summary>
        /// Performs initialization actions that are common amongst constructors.
        /// </summary>
        private void Initialize()
        {
            // The shared dictionary is merged before InitializeComponent so resource lookups made
            // while the markup loads can find its entries.
            this.Resources.MergedDictionaries.Add(SharedResourceDictionaryManager._me.SharedDictionary);

            InitializeComponent();
        }
        #endregion Constructor

        #region INotifyPropertyChanged Members
        /// <summary>
        /// Occurs when a property value changes.
        /// </summary>
        public event PropertyChangedEventHandler PropertyChanged;
        /// <summary>
        /// Raises the PropertyChanged event.
        /// </summary>
        /// <param name="propertyName">Name of the changed property.</param>
        public void NotifyPropertyChanged(string propertyName)
        {
            if (PropertyChanged != null) PropertyChanged(this, new PropertyChangedEventArgs(propertyName));
        }
        #endregion INotifyPropertyChanged Members

        #region Events
        #region Keyboard Focus
        // The event bubbles up from the grid and its cells, so focus landing anywhere inside the
        // control marks the parent field as focused.
        private void userControl_GotKeyboardFocus(object sender, RoutedEventArgs e)
        {
            ParentField.HasFocus = true;
        }
        private void userControl_LostKeyboardFocus(object sender, RoutedEventArgs e)
        {
            // LostKeyboardFocus also bubbles from child elements, so moving from one cell to
            // another would otherwise report a loss. While focus stays inside the control, the
            // event is marked handled and HasFocus is left true. Example: tabbing from the
            // checkbox in row 1 to row 2 keeps IsKeyboardFocusWithin true.
            if (this.IsKeyboardFocusWithin)
            {
                e.Handled = true;
                return;
            }
            ParentField.HasFocus = false;
        }
        #endregion Keyboard Focus

        #region IsEnabled
        private void userControl_IsEnabledChanged(object sender, DependencyPropertyChangedEventArgs e)
        {
            // The parent field is written only when the enabled state really flips, for example to
            // false when a containing panel is disabled.
            if ((Boolean)e.OldValue == (Boolean)e.NewValue) return;
            ParentField.Enabled = (Boolean)e.NewValue;
        }
        #endregion IsEnabled
        #region Add Row
        /// <summary>
        /// Occurs when a new row needs to be added to the collection.
        /// </summary>
        public event AddRowRequestedEventHandler AddRowRequested;
        /// <summary>
        /// Delegate of AddRowRequested event.
        /// </summary>
        public delegate void AddRowRequestedEventHandler();
        private void btnAddRow_Click(object sender, RoutedEventArgs e)
        {
            // The subscriber adds the row. The click is marked handled so it stops here and does
            // not bubble further.
            if (null != AddRowRequested) AddRowRequested();
            e.Handled = true;
        }
        #endregion Add Row
        #endregion Events

        #region Properties
        #region ParentField
        /// <summary>
        /// Identifies the generic input field dependency property for the control.
        /// </summary>
        public static readonly DependencyProperty ParentFieldProperty =
            DependencyProperty.Register("ParentField", typeof(IGenericInputField), typeof(XSaveAsExtensionsBox),
                new FrameworkPropertyMetadata(new PropertyChangedCallback(ParentFieldPropertyChanged)));

        /// <summary>
        /// Gets or sets dependency property value associated with the parent field control.
        /// </summary>
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        public IGenericInputField ParentField
        {
            get { return (IGenericInputField)GetValue(ParentFieldProperty); }
            set { SetValue(ParentFieldProperty, value); }
        }
        /// <summary>
        /// Occurs when the dependency property value associated with the ParentField has changed.
        /// </summary>
        /// <param name="obj">Dependency object associated with the dependency property.</param>
        /// <param name="e">Event data.</param>
        private static void ParentFieldPropertyChanged(DependencyObject obj,
            DependencyPropertyChangedEventArgs e)
        {
            // Turns the dependency property change into a PropertyChanged notification, so
            // listeners that watch INotifyPropertyChanged also see a new parent.
            XSaveAsExtensionsBox box = (XSaveAsExtensionsBox)obj;
            box.NotifyPropertyChanged("ParentField");
        }
        #endregion ParentField

        #region IGenericFieldControl Members
        /// <summary>
        /// Returns a new copy of the control.
        /// </summary>
        /// <param name="parentField">Parent generic input field.</param>
        /// <returns>A new copy of the control.</returns>
        public IGenericFieldControl Clone(IGenericInputField parentField)
        {
            // The copy is a new control bound to the given field. CodeLineStart, CodeLineEnd and
            // IsWatched go back to their defaults rather than being carried over.
            return new XSaveAsExtensionsBox(parentField);
        }
        /// <summary>
        /// Returns a new copy of the control.
        /// </summary>
        /// <returns>A new copy of the control.</returns>
        public IGenericFieldControl Clone()
        {
            return new XSaveAsExtensionsBox();
        }
        /// <summary>
        /// Determines whether or not the control is valid for use with the specified type.
        /// </summary>
        /// <param name="type">Type to validate.</param>
        /// <returns>Boolean value indicating whether or not the control is valid for use with the specified type.</returns>
        public bool AllowType(FieldTypeEnum type)
        {
            // Only ObjectField fields can use this control; every other field type is rejected.
            switch (type)
            {
                case FieldTypeEnum.ObjectField:
                    return true;
                default:
                    return false;
            }
        }
        /// <summary>
        /// Gets a value indicating whether or not a list is used to limit the value of a field.
        /// </summary>
        public YesNoEither LimitToList
        {
            // Always No, so the field's value is never limited to a list.
            get { return YesNoEither.No; }
        }
        #endregion IGenericFieldControl Members
        #endregion Properties

        #region INamedObject Members
        /// <summary>
        /// Gets or sets the name.
        /// </summary>
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        [System.ComponentModel.DefaultValue("")]
        public string Name
        {
           
            // Derived from the parent's name, so a parent named Output gives OutputControl;
            // without a parent it is empty. The setter discards its value, so the name always
            // follows the parent.
            get { return (ParentField != null) ? ParentField.Name + "Control" : ""; }
            set { }
        }
        #endregion INamedObject Members
        #region ICodeOwner Members
        // Starts at -1, matching the DefaultValue attribute on CodeLineEnd; m_codeLineStart below
        // does the same.
        int m_codeLineEnd = -1;
        /// <summary>
        /// Gets or sets the code line number where the closing method symbol
        /// is originally stored.  Used when writing back to the original file.
        /// </summary>
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        [DefaultValue(-1)]
        public virtual int CodeLineEnd
        {
            get
            {
                return m_codeLineEnd;
            }
            set
            {
                m_codeLineEnd = value;
                // Raises PropertyChanged on every assignment, even when the value is unchanged,
                // unlike IsWatched.
                NotifyPropertyChanged("CodeLineEnd");
            }
        }

        int m_codeLineStart = -1;
        /// <summary>
        /// Gets or sets the code line number where the opening method symbol
        /// is originally stored.  Used when writing back to the original file.
        /// </summary>
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        [DefaultValue(-1)]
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

        /// <summary>
        /// Gets a value indicating from where rule events should be read in determining which rules to 
        /// include when translating this control (ie code window text, control properties, or both).
        /// </summary>
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        public ICodeOwner IncludeRuleEventsFrom
        {
            // Always null for this control.
            get { return null; }
        }
        /// <summary>
        /// Gets or sets the user-define attribute for the generic
        /// code owner object.  Used by code-related lists and grids.
        /// </summary>
        public bool UserDefined
        {
            get
            {
                // Mirrors the parent field's flag, or false when there is no parent. Because the
                // setter is empty, the value can change only through the parent.
                return (ParentField != null) ? ParentField.UserDefined : false;
            }
            set { }
        }
        #endregion ICodeOwner Members

        #region IKBObject Members
        // New controls start out watched.
        bool m_isWatched = true;
        /// <summary>
        /// Gets or sets the value indicating whether this
        /// object is watched for modifications.
        /// </summary>
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        public bool IsWatched
        {
            get { return m_isWatched; }
            set
            {
                // The values are compared before assigning, so PropertyChanged is raised only on a
                // real change; setting true on a watched control raises nothing.
                bool changed = !object.Equals(m_isWatched, value);
                m_isWatched = value;
                if (changed) NotifyPropertyChanged("IsWatched");
            }
        }
        #endregion IKBObject Members
    }
}
