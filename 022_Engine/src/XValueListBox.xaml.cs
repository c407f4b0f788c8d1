/*
 * Hosts the editable value list for an object field as a grid of XComboBoxItem rows bound through
 * grid.ItemsSource. The add, sort and per-row image buttons only raise events, so whoever
 * subscribes does the adding, sorting and row action. Keyboard focus and IsEnabled changes are
 * copied onto the parent field, and Name and UserDefined are read back from it. Rows are reordered
 * in place: a mouse-down records the start point, a long enough move starts a WPF drag of the row
 * with an adorner that follows the pointer, and the drop moves the dragged item to the target
 * row's index in the bound ObservableCollection.
 */
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Diagnostics;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;
using System.Windows.Media;
using System.Windows.Documents;

namespace Engine
{
    /// <summary>
    /// Interaction logic for XValueListBox.xaml
    /// </summary>
    [KBObject(true, true, false, new string[] { "ParentField" })]
    public partial class XValueListBox : System.Windows.Controls.UserControl, IGenericFieldControl, INotifyPropertyChanged
    {
        #region Create and attach
        ///<summary>
        ///Constructor for XValueListBox objects.
        ///</summary>
        ///<param name="parentField">The parent field that this object is attached to.</param>
        public XValueListBox(IGenericInputField parentField)
        {
            // The field must exist: it is dereferenced on the next lines, and the focus and
            // enabled handlers below dereference ParentField too.
            Debug.Assert(parentField != null);

            // Links both ways: the field reaches this control through FieldControl, and Name and
            // UserDefined read back through ParentField.
            ParentField = parentField;
            ParentField.FieldControl = this;

            Initialize();
        }

        ///<summary>
        ///Constructor for XValueListBox objects.
        ///</summary>
        public XValueListBox()
        {
            // Without a parent field, Name returns an empty string and UserDefined returns false
            // until ParentField is set.
            Initialize();
        }

        private void Initialize()
        {
            // The shared dictionary is merged before InitializeComponent so that resources the
            // XAML refers to can be found while it loads.
            this.Resources.MergedDictionaries.Add(SharedResourceDictionaryManager._me.SharedDictionary);

            InitializeComponent();
        }

        // -1 is the default for both code line markers, matching the DefaultValue attributes;
        // setting either one raises PropertyChanged even when the value is unchanged.
        private int m_codeLineEnd = -1;
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        [System.ComponentModel.DefaultValue(-1)]
        public virtual int CodeLineEnd
        {
            get { return m_codeLineEnd; }
            set
            {
                m_codeLineEnd = value;
                this.NotifyPropertyChanged("CodeLineEnd");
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
                this.NotifyPropertyChanged("CodeLineStart");
            }
        }

        // Always null, so no ICodeOwner is offered for rule events.
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        public ICodeOwner IncludeRuleEventsFrom
        {
            get
            {
                return null;
            }
        }

        // Follows the parent field's flag and is false with no parent; the setter discards the
        // value.
        public bool UserDefined
        {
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

        // Explicit add and remove accessors keep the handlers in a private delegate field, which
        // OnSortAtoZRequested invokes with empty EventArgs; when no handler is attached the call
        // does nothing.
        private EventHandler _SortAtoZRequested;
        public event EventHandler SortAtoZRequested
        {
            add
            {
                _SortAtoZRequested = (EventHandler)System.Delegate.Combine(_SortAtoZRequested, value);
            }
            remove
            {
                _SortAtoZRequested = (EventHandler)System.Delegate.Remove(_SortAtoZRequested, value);
            }
        }
        public void OnSortAtoZRequested()
        {
            if ((_SortAtoZRequested != null))
            {
                _SortAtoZRequested(this, new System.EventArgs());
            }
        }

        // Same pattern as the A-to-Z event, raised from the Z-to-A button.
        private EventHandler _SortZtoARequested;
        public event EventHandler SortZtoARequested
        {
            add
            {
                _SortZtoARequested = (EventHandler)System.Delegate.Combine(_SortZtoARequested, value);

            }
            remove
            {
                _SortZtoARequested = (EventHandler)System.Delegate.Remove(_SortZtoARequested, value);

            }
        }
        public void OnSortZtoARequested()
        {
            if ((_SortZtoARequested != null))
            {
                _SortZtoARequested(this, new System.EventArgs());
            }
        }
        #endregion

        #region Properties
        ///<summary>
        ///DependencyProperty for the ParentField property.
        ///</summary>
        public static readonly DependencyProperty ParentFieldProperty = DependencyProperty.Register("ParentField", typeof(IGenericInputField), typeof(XValueListBox), new FrameworkPropertyMetadata(new PropertyChangedCallback(ParentFieldPropertyChanged)));
        ///<summary>
        ///ParentField is an IGenericInputField.
        ///</summary>
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        public IGenericInputField ParentField
        {
            get { return (IGenericInputField)GetValue(ParentFieldProperty); }
            set { SetValue(ParentFieldProperty, value); }
        }
        // Bridges the dependency property to INotifyPropertyChanged, so listeners that watch
        // PropertyChanged also see ParentField changes.
        private static void ParentFieldPropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {
            XValueListBox theXValueListBox = (XValueListBox)obj;
            theXValueListBox.NotifyPropertyChanged("ParentField");
        }
        #endregion

        #region Methods
        // Both clones build a fresh control and copy nothing from this instance; this overload
        // attaches to the given field exactly as the constructor does.
        public IGenericFieldControl Clone(IGenericInputField parentField)
        {
            return new XValueListBox(parentField);
        }

        public IGenericFieldControl Clone()
        {
            return new XValueListBox();
        }

        /// <summary>
        /// Flags whether or not this field type is allowed to have this control type.
        /// </summary>
        /// <param name="type"></param>
        /// <returns></returns>
        public bool AllowType(FieldTypeEnum type)
        {

            // Only object fields may use this control; every other FieldTypeEnum value falls
            // through to false.
            switch (type)
            {
                case FieldTypeEnum.ObjectField:
                    return true;
            }
            return false;
        }

        public YesNoEither LimitToList
        {
            get
            {
                // Fixed at No, so the value is never limited to the list.
                return YesNoEither.No;
            }
        }
        #endregion

        #region Name property to create control Property
        [System.ComponentModel.DefaultValue("")]
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        public string Name
        {
            get
            {
                // Derived from the field: a parent field named Colors gives ColorsControl; with no
                // parent the name is empty.
                if (ParentField != null)
                {
                    return ParentField.Name + "Control";
                }
                else
                {
                    return "";
                }
            }
            //just to make the rule dialog happy, not really needed.
            set
            {
            }
        }
        #endregion

        #region Project explorer methods
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        public bool IsWatched
        {
            get { return m_isWatched; }
            set
            {
                // PropertyChanged fires only on a real change; the value starts as true.
                var hasChanged = !Object.Equals(m_isWatched, value);
                m_isWatched = value;

                if (hasChanged)
                {
                    this.NotifyPropertyChanged("IsWatched");
                }
            }
        }

        private bool m_isWatched = true;
        #endregion

        #region Event handlers
        private void userControl_GotKeyboardFocus(object sender, System.Windows.RoutedEventArgs e)
        {
            // Marks the parent field focused whenever keyboard focus enters this control or any
            // element inside it.
            ParentField.HasFocus = true;
        }

        private void userControl_LostKeyboardFocus(object sender, System.Windows.RoutedEventArgs e)
        {
            // Focus moving between child elements also raises LostKeyboardFocus; while focus stays
            // inside, the field stays focused and the event is marked handled.
            if (IsKeyboardFocusWithin)
            {
                e.Handled = true;
                return;
            }

            ParentField.HasFocus = false;
        }

        private void userControl_IsEnabledChanged(object sender, System.Windows.DependencyPropertyChangedEventArgs e)
        {
            // Copies the enabled state to the parent field only when it really changed.
            if ((bool)e.OldValue != (bool)e.NewValue)
            {
                ParentField.Enabled = (bool)e.NewValue;
            }
        }

        private void XButton_Click(object sender, System.Windows.RoutedEventArgs e)
        {
            // Per-row button: the row's XComboBoxItem comes from the button's DataContext; clicks
            // from other senders or rows without an item are ignored.
            XButton b = sender as XButton;

            if (null == b)
                return;

            XComboBoxItem theXCBI = b.DataContext as XComboBoxItem;

            if (null == theXCBI)
                return;

            if (null != ImageButtonClicked)
                ImageButtonClicked(theXCBI);
        }
        #endregion

        // Raised with the clicked row's item; the subscriber decides what the button does.
        public delegate void ImageButtonClickedEventHandler(XComboBoxItem theXCBI);
        public event ImageButtonClickedEventHandler ImageButtonClicked;

        // This control adds no row itself; any new row comes from the subscriber.
        public delegate void AddRowRequestedEventHandler();
        public event AddRowRequestedEventHandler AddRowRequested;

        public event PropertyChangedEventHandler PropertyChanged;

        public void NotifyPropertyChanged(string propertyName)
        {
            if (PropertyChanged != null)
            {
                PropertyChanged(this, new PropertyChangedEventArgs(propertyName));
            }
        }

        private void TextBox_PreviewKeyDown(object sender, KeyEventArgs e)
        {
            var theTextBox = sender as TextBox;
            Debug.Assert(theTextBox != null);

            if (null == theTextBox)
                return;

            // Entries can only be cleared from the keyboard: Delete or Backspace empties the whole
            // text box instead of removing one character.
            if (Key.Delete == e.Key || Key.Back == e.Key)
            {
                theTextBox.Clear();
                e.Handled = true;
            }
            else
            {
                //Handle all keys to prevent clipboard and globalization specific delete key in some cultures.
                e.Handled = true;
            }
        }

        private void btnAddRow_Click(object sender, System.Windows.RoutedEventArgs e)
        {
            if (null != AddRowRequested)
                AddRowRequested();

            // Marked handled so the click does not bubble further once AddRowRequested has run.
            e.Handled = true;
        }

        #region Drag and Drop

        // For drag and drop
        private System.Windows.Point m_startPoint;
        // Drag state shared by the handlers below: m_startPoint and m_canDrag are set on
        // left-button down, m_isDragging blocks a second drag while DoDragDrop runs, and
        // m_sourceRow is the dragged row, read again by DataGrid_Drop.
        public DragAdorner m_adorner = null;
        public AdornerLayer m_layer;
        private bool m_canDrag = false;
        private bool m_isDragging;
        private FrameworkElement m_dragScope;
        private DataGridRow m_sourceRow;

        #region DataGrid_PreviewMouseMove
        /// <summary>
        /// PreviewMouseMove event function for the DataGrid control.
        /// Starts the drag once the mouse has moved far enough with the left button pressed.
        /// </summary>
        /// <param name="sender">The sender.</param>
        /// <param name="e">The MouseEventArgs instance containing the event data.</param>
        /// <see cref="DataGrid.PreviewMouseMove"/>
        // **START DataGrid_PreviewMouseMove
        private void DataGrid_PreviewMouseMove(object sender,
                                                System.Windows.Input.MouseEventArgs e)
        {
            // A drag starts only with the left button down, no drag running, m_canDrag armed by a
            // mouse-down here, and the pointer past the system minimum distance on either axis;
            // with both minimums at 4 px, a move of 3 px across and 5 px down starts it.
            if ((e.LeftButton == System.Windows.Input.MouseButtonState.Pressed) &&
                !m_isDragging)
            {
                System.Windows.Point currentPosition = e.GetPosition(null);

                if ((Math.Abs(currentPosition.X - m_startPoint.X) >
                    SystemParameters.MinimumHorizontalDragDistance) ||
                    (Math.Abs(currentPosition.Y - m_startPoint.Y) >
                    SystemParameters.MinimumVerticalDragDistance))
                {
                    if (false != m_canDrag)
                    {
                        StartDragInProcAdorner(e);
                    }
                }
            }
        }
        // **END DataGrid_PreviewMouseMove
        #endregion

        // Get Starting Drag Point
        private void gridDrag_PreviewMouseLeftButtonDown(object sender, MouseButtonEventArgs e)
        {
            // Window-relative, matching the GetPosition(null) used in the move handler.
            m_startPoint = e.GetPosition(null);
            m_canDrag = true;
        }

        // Best time to cease drag since window is already gone 
        private void gridDrag_MouseLeftButtonUp(object sender, MouseButtonEventArgs e)
        {
            // Releasing the button disarms the drag, so later moves without a new press start
            // nothing.
            m_canDrag = false;
        }

        #region StartDragInProcAdorner
        /// <summary>
        /// This method enables the drag and drop.
        /// </summary>
        /// <param name="e">The current instance of MouseEventArgs.</param>
        /// <see cref="System.Windows.DragDrop"/>
        // **START StartDragInProcAdorner
        private void StartDragInProcAdorner(System.Windows.Input.MouseEventArgs e)
        {
            // Find Logical Parent
            m_sourceRow = FindVisualParent<DataGridRow>(e.OriginalSource as FrameworkElement);
            // A move that did not begin over a row, such as over a column header, starts no drag.
            if (null == m_sourceRow)
                return;


            m_dragScope = grid;
            Debug.Assert(m_dragScope != null);

            // Enable Drop From Here
            bool dropEnabled = m_dragScope.AllowDrop;
            // The previous AllowDrop value is saved above and restored after DoDragDrop returns.
            m_dragScope.AllowDrop = true;

            // Add Event Handlers
            m_dragScope.PreviewDragOver += new DragEventHandler(DragScope_DragOver);
            // DragEnter shares the position handler with PreviewDragOver, so the adorner jumps to
            // the pointer as soon as the drag enters the grid.
            m_dragScope.DragEnter += new DragEventHandler(DragScope_DragOver);
            m_dragScope.DragLeave += new DragEventHandler(DragScope_DragLeave);
            m_dragScope.QueryContinueDrag += new QueryContinueDragEventHandler(DragScope_QueryContinueDrag);
            m_dragScope.DragEnter += new DragEventHandler(DragScope_DragEnter);

            // 1) Get position of mouse relative to source (upper-left = 0,0 of source). 
            // 2) Use this to ensure that the Adorner is relative to mouse.
            System.Windows.Point position =
                                Mouse.GetPosition(m_sourceRow);
            // Create Adorner
            m_adorner = new DragAdorner(m_dragScope, m_sourceRow,
                                                            true, 0.5, position);

            // Add to Layer
            m_layer = AdornerLayer.GetAdornerLayer(m_dragScope);
            // Placed in the grid's adorner layer so it draws above the rows while
            // DragScope_DragOver moves it.
            m_layer.Add(m_adorner);
            m_isDragging = true;

            // DoDragDrop below runs a nested loop with the row's data item as payload and Move as
            // the only effect; it returns only after the drop or cancel, so DataGrid_Drop runs
            // during that call and the rest is cleanup.
            m_canDrag = false;

            // Drag Drop Operation 
            // store datagridrow w/ selected item
            DragDropEffects de =
                        DragDrop.DoDragDrop(m_sourceRow, m_sourceRow.DataContext,
                                            DragDropEffects.Move);

            // Housekeeping
            m_dragScope.AllowDrop = dropEnabled;

            // Remove Adorner
            AdornerLayer.GetAdornerLayer(m_dragScope).Remove(m_adorner);
            // Cleared so DragScope_DragOver stops moving it if called again.
            m_adorner = null;

            // Remove Handlers
            m_dragScope.DragEnter -= new DragEventHandler(DragScope_DragOver);
            m_dragScope.DragLeave -= new DragEventHandler(DragScope_DragLeave);
            m_dragScope.QueryContinueDrag -=
                                   new QueryContinueDragEventHandler(DragScope_QueryContinueDrag);
            m_dragScope.PreviewDragOver -= new DragEventHandler(DragScope_DragOver);
            // Reset last, so the next qualifying move can start a new drag.
            m_isDragging = false;
        }
        // **END StartDragInProcAdorner
        #endregion

        #region DragScope_QueryContinueDrag
        /// <summary>
        /// DragSource_QueryContinueDrag event function for the FrameworkElement control
        /// </summary>
        /// <param name="sender">The sender.</param>
        /// <param name="e">The QueryContinueDragEventArgs instance containing the event data.</param>
        /// <see cref="FrameworkElement.QueryContinueDrag"/>
        // **START DragScope_QueryContinueDrag
        void DragScope_QueryContinueDrag(object sender, QueryContinueDragEventArgs e)
        {
        }
        // **END DragScope_QueryContinueDrag
        #endregion


        #region DragScope_DragLeave
        /// <summary>
        /// DragScope_DragLeave event function for the FrameworkElement control
        /// </summary>
        /// <param name="sender">The sender.</param>
        /// <param name="e">The DragEventArgs instance containing the event data.</param>
        /// <see cref="FrameworkElement.DragLeave"/>
        // **START DragScope_DragLeave
        void DragScope_DragLeave(object sender, DragEventArgs e)
        {
        }
        // **END DragScope_DragLeave
        #endregion

        #region DragScope_DragEnter
        /// <summary>
        /// DragScope_DragEnter event function for the FrameworkElement control
        /// </summary>
        /// <param name="sender">The sender.</param>
        /// <param name="e">The DragEventArgs instance containing the event data.</param>
        /// <see cref="FrameworkElement.DragEnter"/>
        // **START DragScope_DragEnter
        void DragScope_DragEnter(object sender, DragEventArgs e)
        {
        }
        // **END DragScope_DragEnter
        #endregion

        #region DragScope_DragOver
        /// <summary>
        /// DragScope_DragOver event function for the FrameworkElement control
        /// </summary>
        /// <param name="sender">The sender.</param>
        /// <param name="e">The DragEventArgs instance containing the event data.</param>
        /// <see cref="FrameworkElement.DragOver"/>
        // **START DragScope_DragOver
        void DragScope_DragOver(object sender, DragEventArgs e)
        {
            // The adorner follows the pointer in grid coordinates on every drag-over.
            if (m_adorner != null)
            {
                m_adorner.LeftOffset = e.GetPosition(m_dragScope).X;
                m_adorner.TopOffset = e.GetPosition(m_dragScope).Y;
            }

            // mark as handled (e.g. coming out of column header)
            e.Handled = true;

            // determine source is datagridrow
            DataGridRow sourceItem = FindVisualParent<DataGridRow>(e.OriginalSource as UIElement);

            // Move is offered only while over a row; anywhere else the drop is refused.
            if (sourceItem != null)
                e.Effects = DragDropEffects.Move;
            else
                e.Effects = DragDropEffects.None;
        }
        // **END DragScope_DragOver
        #endregion

        #region DataGrid_Drop
        /// <summary>
        /// Drop event function for the DataGrid control.
        /// Moves the dragged item to the position of the row it was dropped on.
        /// </summary>
        /// <param name="sender">The sender.</param>
        /// <param name="e">The DragEventArgs instance containing the event data.</param>
        /// <see cref="UIElement.Drop"/>
        // **START DataGrid_Drop
        void DataGrid_Drop(object sender, DragEventArgs e)
        {
            // Starts as no effect and becomes Move only for a drop onto a row.
            e.Effects = DragDropEffects.None;
            e.Handled = true;

            DataGridRow lastvalue = FindVisualParent<DataGridRow>(e.OriginalSource as UIElement);

            if (null != lastvalue)
            {
                e.Effects = DragDropEffects.Move;


                // ItemsSource must be an ObservableCollection<XComboBoxItem>; any other source
                // makes this cast throw.
                ObservableCollection<XComboBoxItem> ocp = ((ObservableCollection<XComboBoxItem>)grid.ItemsSource);

                // Moves by index: dragging the item at 0 onto the row at 3 in [A,B,C,D,E] gives
                // [B,C,D,A,E], so the dropped item takes the target's index and those between
                // shift up one; dropping a row on itself changes nothing.
                ocp.Move(ocp.IndexOf(m_sourceRow.Item as XComboBoxItem),
                         ocp.IndexOf(lastvalue.Item as XComboBoxItem));

            }
        }
        // **END DataGrid_Drop
        #endregion


        #region FindVisualParent
        /// <summary>
        /// This function travels up the visual tree up until it matches the right type.
        /// </summary>
        /// <typeparam name="T">The type the parent must be.</typeparam>
        /// <param name="element">The current child element.</param>
        /// <returns>The first parent item that matches the submitted type parameter. 
        /// If not matching item can be found, nullptr/null reference is being returned.</returns>
        // **START FindVisualParent
        private static T FindVisualParent<T>(UIElement element)
                                             where T : UIElement
        {
            // Starts at the element itself, so a T is returned directly; a null start, or climbing
            // past the last UIElement ancestor, yields null.
            UIElement parent = element;
            while (parent != null)
            {
                T correctlyTyped = parent as T;
                if (correctlyTyped != null)
                {
                    return correctlyTyped;
                }
                parent =
                       VisualTreeHelper.GetParent(parent) as UIElement;
            }
            return null;
        }
        // **END FindVisualParent
        #endregion

        #endregion

        private void btnSortAtoZ_Click(object sender, System.Windows.RoutedEventArgs e)
        {
            // The control itself reorders nothing; sorting is left to the event's subscribers.
            OnSortAtoZRequested();
        }

        private void btnSortZtoA_Click(object sender, System.Windows.RoutedEventArgs e)
        {
            OnSortZtoARequested();
        }

    }
}
