/*
 * Hosts a grid of referenced fields, with a column picked per row from a shared list, plus buttons
 * below it, as the editing control for an object-type input field. The constructor links the
 * parent field both ways; after that, focus and enabled-state changes inside the control are
 * pushed to that field, and Name and UserDefined are read from it. The Columns collection feeds
 * every row's combo box, while RuleButtonClicked and AddRowRequested pass row actions to whoever
 * subscribes. Property changes, including a new parent, are raised through PropertyChanged.
 */
using System;
using System.Linq;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;
using System.ComponentModel;
using System.Collections.ObjectModel;
using System.Diagnostics;

namespace Engine
{
    [KBObject(true, true, false, new string[] { "ParentField" }, "", "", "")]
    public partial class XReferencedFieldsBox : UserControl, IGenericFieldControl, ICodeOwner, IKBObject, INamedObject, INotifyPropertyChanged
    {
        #region Constructor
        /// <summary>
        /// Constructor.
        /// </summary>
        /// <param name="parentField">Parent generic input field.</param>
        public XReferencedFieldsBox(IGenericInputField parentField)
        {
            // The lines after this check dereference parentField, so it must not be null.
            System.Diagnostics.Debug.Assert(parentField != null);
           
            // Setting ParentField first raises PropertyChanged through the dependency property
            // callback; then the field records this control as its FieldControl, which completes
            // the two-way link.
            this.ParentField = parentField;
            ParentField.FieldControl = this;
            
            Initialize();
        }
        /// <summary>
        /// Default Constructor.
        /// </summary>
        public XReferencedFieldsBox()
        {
            // Leaves ParentField null, so Name is empty and UserDefined is false until a parent is
            // set.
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
        // Focus bubbling up from any cell editor or button marks the parent field as focused.
        private void userControl_GotKeyboardFocus(object sender, RoutedEventArgs e)
        {
            ParentField.HasFocus = true;
        }
        // Also wired to LostFocus on each cell's combo box and text box. Moving between cells, or
        // from a cell to a button below the grid, leaves IsKeyboardFocusWithin true, so the event
        // is marked handled and the parent keeps its focus. Only leaving the control altogether
        // clears HasFocus.
        private void userControl_LostKeyboardFocus(object sender, RoutedEventArgs e)
        {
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
            // The parent is written only when the enabled state really flips.
            if ((Boolean)e.OldValue == (Boolean)e.NewValue) return;
            ParentField.Enabled = (Boolean)e.NewValue;
        }
        #endregion IsEnabled
        #endregion Events

        #region Properties
        #region ParentField
        /// <summary>
        /// Identifies the generic input field dependency property for the control.
        /// </summary>
        public static readonly DependencyProperty ParentFieldProperty =
            DependencyProperty.Register("ParentField", typeof(IGenericInputField), typeof(XReferencedFieldsBox),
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
            // Turns the dependency property change into a PropertyChanged notification for
            // listeners that watch INotifyPropertyChanged.
            XReferencedFieldsBox box = (XReferencedFieldsBox)obj;
            box.NotifyPropertyChanged("ParentField");
        }
        #endregion ParentField
        #region Columns
        // Created once and exposed read-only, so the combo boxes bound to Columns through
        // ElementName always see the same instance. Callers fill or change it in place, and
        // because it is observable, an open editor picks up names as they are added or removed.
        private ObservableCollection<string> m_columns = new ObservableCollection<string>();
        /// <summary>
        /// Gets the column collection bound to the grid.
        /// </summary>
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        public ObservableCollection<string> Columns
        {
            get { return m_columns; }
        }
        #endregion Columns

        #region IGenericFieldControl Members
        /// <summary>
        /// Returns a new copy of the control.
        /// </summary>
        /// <param name="parentField">Parent generic input field.</param>
        /// <returns>A new copy of the control.</returns>
        public IGenericFieldControl Clone(IGenericInputField parentField)
        {
            // A new control bound to the given field. Columns starts empty, and CodeLineStart,
            // CodeLineEnd and IsWatched go back to their defaults.
            return new XReferencedFieldsBox(parentField);
        }
        /// <summary>
        /// Returns a new copy of the control.
        /// </summary>
        /// <returns>A new copy of the control.</returns>
        public IGenericFieldControl Clone()
        {
            return new XReferencedFieldsBox();
        }
        /// <summary>
        /// Determines whether or not the control is valid for use with the specified type.
        /// </summary>
        /// <param name="type">Type to validate.</param>
        /// <returns>Boolean value indicating whether or not the control is valid for use with the specified type.</returns>
        public bool AllowType(FieldTypeEnum type)
        {
            // Only ObjectField fields can use this control.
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
            // A parent named Inputs gives InputsControl; without a parent the name is empty. The
            // setter ignores its value.
            get { return (ParentField != null) ? ParentField.Name + "Control" : ""; }
            set { }
        }
        #endregion INamedObject Members
        #region ICodeOwner Members
        // Both code line fields start at -1, matching their DefaultValue attributes.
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
                // Raises PropertyChanged on every assignment, changed or not.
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
                // Read through from the parent, or false without one; the empty setter keeps it
                // tied to the parent.
                return (ParentField != null) ? ParentField.UserDefined : false;
            }
            set { }
        }
        #endregion ICodeOwner Members

        #region IKBObject Members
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
                // PropertyChanged is raised only when the flag really changes; the field starts as
                // true.
                bool changed = !object.Equals(m_isWatched, value);
                m_isWatched = value;
                if (changed) NotifyPropertyChanged("IsWatched");
            }
        }
        #endregion IKBObject Members

        #region Events
        #region Rule Button Clicked Event
        /// <summary>
        /// Occurs when the Rule button for a referenced field has been selected.
        /// </summary>
        public event RuleButtonClickedEventHandler RuleButtonClicked;
        /// <summary>
        /// Delegate of RuleButtonClicked.
        /// </summary>
        /// <param name="RefField">Referenced field that defines the button.</param>
        public delegate void RuleButtonClickedEventHandler(ReferencedField RefField);

        // Each guard returns quietly: no parent, a sender that is not an XButton, or a button
        // whose DataContext is not a ReferencedField. Inside a grid row the button inherits the
        // row's item as its DataContext, which is how the clicked row's field is found and handed
        // to subscribers.
        private void XButton_Click(object sender, RoutedEventArgs e)
        {
            Debug.Assert(ParentField != null);
            if (ParentField == null) return;
            XButton button = sender as XButton;
            if (button == null) return;
            ReferencedField RefField = button.DataContext as ReferencedField;
            if (RefField == null) return;
            if (null != RuleButtonClicked) RuleButtonClicked(RefField);
        }
        #endregion Rule Button Clicked Event

        #region Preview Key Down
        private void TextBox_PreviewKeyDown(object sender, KeyEventArgs e)
        {
            TextBox tb = sender as TextBox;
            Debug.Assert(tb != null);
            if (tb == null) return;
            // Keeps the cell's text box from being typed into while still allowing it to be
            // emptied. Delete or Backspace clears all of the text, and every other key is marked
            // handled so the box does not act on it. Example: Backspace on the text Name removes
            // the whole word, not just its last letter.
            if (e.Key == Key.Delete || e.Key == Key.Back)
            {
                tb.Clear();
                e.Handled = true;
            }
            else
            {
                e.Handled = true;
            }
        }
        #endregion Preview Key Down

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
            // The subscriber adds the row to its collection. The click is marked handled so it
            // stops here.
            if (null != AddRowRequested) AddRowRequested();
            e.Handled = true;
        }
        #endregion Add Row
        #endregion Events
    }
}
