/*
 * Shows a parent input field's output values in a grid and passes user requests to its owner
 * through events. Deleting rows and opening a value rule are left to the owner, but drag
 * reordering moves items directly in the grid's ObservableCollection source. Pressing a row's
 * drag-handle cell records a start point and arms a drag. A mouse move past the system drag
 * distance then runs a blocking DoDragDrop with an adorner following the cursor, and the Drop
 * handler moves the dragged item to the target row's index. Keyboard focus and enabled state are
 * copied onto ParentField.
 */
using System;
using System.Collections.Generic;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Media;
using System.Windows.Media.Animation;
using System.Windows.Input;
using System.Windows.Documents;
using System.ComponentModel;
using System.Diagnostics;
using System.Collections.ObjectModel;
using DataGridRow = System.Windows.Controls.DataGridRow;


namespace Engine
{
    [KBObject(true, true, false, new string[] { "ParentField" }, "", "", "")]
    public partial class XOutputFieldBox : UserControl, IGenericFieldControl, ICodeOwner, Engine.IKBObject  
    {
        /////////////////////////////////////////////////////////////////////////////////////////////////////
        /// <remarks>
        ///     Event to update bindings.
        /// </remarks>
        /////////////////////////////////////////////////////////////////////////////////////////////////////
        public event PropertyChangedEventHandler PropertyChanged; 
        // Raises PropertyChanged for the given name, and does nothing when no handler is attached.
        public void NotifyPropertyChanged(string propertyName)
        {
            if (null != PropertyChanged)
            {
                PropertyChanged(this, new PropertyChangedEventArgs(propertyName));
            }
        }

        // The collection handed out is filled from the selection at key-press time. A handler can
        // therefore remove those items from the grid's source without changing the list it is
        // iterating.
        public delegate void OnRequestDeleteRowsEventHandler(ObservableCollection<object> ItemsToDelete);
        public event OnRequestDeleteRowsEventHandler OnRequestDeleteRows;

        // Raised with the output field behind the row whose "..." button was clicked.
        public delegate void RuleButtonClickedEventHandler(IGenericOutputField outputField);
        public event RuleButtonClickedEventHandler RuleButtonClicked;

        #region Member Fields

        //----Dependency Property
        public static readonly DependencyProperty ParentFieldProperty =
                              DependencyProperty.Register("ParentField",
                              typeof(IGenericInputField), typeof(Engine.XOutputFieldBox),
                              new FrameworkPropertyMetadata(new PropertyChangedCallback(ParentFieldPropertyChanged)));

        //----
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        public IGenericInputField ParentField
        {
            get { return (IGenericInputField)GetValue(ParentFieldProperty); }
            set { SetValue(ParentFieldProperty, value); }
        }

        //----
        private static void ParentFieldPropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {
            // The property is registered with XOutputFieldBox as its owner, so obj is always an
            // instance of this control.
            XOutputFieldBox me = (XOutputFieldBox)obj;
            // Forwards dependency property changes to PropertyChanged, so listeners see
            // ParentField changes the same way they see changes to the plain properties.
            me.NotifyPropertyChanged("ParentField");
        }

        //----
        public IGenericFieldControl Clone(IGenericInputField parentField)
        {
            return new XOutputFieldBox(parentField);
        }

        //----
        public IGenericFieldControl Clone()
        {
            return new XOutputFieldBox();
        }

        //----
        public bool AllowType(FieldTypeEnum type)
        {
            // Only ObjectField is accepted; every other FieldTypeEnum value returns false.
            switch (type)
            {
                case FieldTypeEnum.ObjectField:
                    return true;

                default:
                    return false;
            }
        }

        //----
        public YesNoEither LimitToList
        {
            get { return YesNoEither.No; }
        }

        //----
        [DefaultValue("")]
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        public string Name
        {
            get
            {
                // The name follows the parent's name: a parent named "Total" gives "TotalControl".
                // It is empty while there is no parent, and the setter ignores assignments.
                if (null != ParentField)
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

        // Both code line markers start at -1, matching their DefaultValue attributes. Their
        // setters notify on every assignment, even when the value has not changed.
        private int m_codeLineEnd = -1;
        [DefaultValue(-1)]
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
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        [DefaultValue(-1)]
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
                // Taken from the parent and false without one; values assigned to the setter are
                // discarded.
                if (null != ParentField)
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

        private bool m_isWatched = true;
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        public bool IsWatched
        {
            get { return m_isWatched; }
            set
            {
                // Unlike the code line markers, IsWatched raises its notification only when the
                // value actually changes.
                bool changed = !object.Equals(m_isWatched, value);
                m_isWatched = value;

                if (!changed)
                {
                }
                else
                {
                    NotifyPropertyChanged("IsWatched");
                }
            }
        }

        // m_adorner is non-null only during a drag. StartDragInProcAdorner creates it and resets
        // it to null when DoDragDrop returns, and DragScope_DragOver checks it before moving it.
        public DragAdorner m_adorner = null;
        // Set by pressing the drag-handle cell and cleared on release or when a drag starts. A
        // mouse move therefore starts a drag only if the press began on that handle, not in text
        // boxes or other cells.
        private bool m_canDrag = false;

        #endregion


        /////////////////////////////////////////////////////////////////////////////////////////////////////
        /// <remarks>
        ///     Constructor.
        /// </remarks>
        /////////////////////////////////////////////////////////////////////////////////////////////////////
        public XOutputFieldBox(IGenericInputField parentField)
        {
            // The constructor registers this control as the parent's FieldControl on the next
            // line, so parentField must not be null; the assert only checks this in debug builds.
            Debug.Assert(null != parentField);
            ParentField = parentField;
            ParentField.FieldControl = this;
            
            Initialize();
        }

        // This constructor leaves ParentField null. The focus and enabled handlers dereference
        // ParentField, so it must be set before the control gets focus or changes its enabled
        // state.
        public XOutputFieldBox()
        {
            Initialize();
        }

        private void Initialize()
        {
            // The shared dictionary is merged before InitializeComponent, so resources named in
            // the XAML can be found while it loads.
            Resources.MergedDictionaries.Add(SharedResourceDictionaryManager._me.SharedDictionary);

            InitializeComponent();
        }

        //-----------------------------------------------
        // XOutputFieldBox UI Event Handlers
        //-----------------------------------------------

        /////////////////////////////////////////////////////////////////////////////////////////////////////
        /// <remarks>
        ///     Event handler for GotFocus.
        /// </remarks>
        /////////////////////////////////////////////////////////////////////////////////////////////////////
        private void userControl_GotKeyboardFocus(object sender, RoutedEventArgs e)
        {
            ParentField.HasFocus = true;
        }

        /////////////////////////////////////////////////////////////////////////////////////////////////////
        /// <remarks>
        ///     Event handler for LostFocus.
        /// </remarks>
        /////////////////////////////////////////////////////////////////////////////////////////////////////
        private void userControl_LostKeyboardFocus(object sender, RoutedEventArgs e)
        {
            // Cell editors also route their LostFocus here. When focus only moves between child
            // elements the control still has focus within it, so the event is swallowed and
            // HasFocus stays true.
            if (IsKeyboardFocusWithin)
            {
                e.Handled = true;
                return;
            }

            ParentField.HasFocus = false;
        }

        /////////////////////////////////////////////////////////////////////////////////////////////////////
        /// <remarks>
        ///     Event handler for EnabledChanged.
        /// </remarks>
        /////////////////////////////////////////////////////////////////////////////////////////////////////
        private void userControl_IsEnabledChanged(object sender, DependencyPropertyChangedEventArgs e)
        {
            // Skips the update when the enabled state has not actually changed.
            if ((bool)e.OldValue == (bool)e.NewValue) return;

            ParentField.Enabled = (bool)e.NewValue;
        }

        private void userControl_PreviewKeyDown(object sender, System.Windows.Input.KeyEventArgs e)
        {
            if (e.Key == Key.Delete)
            {
                // The selection is copied into a new collection, so the handler receives a stable
                // list even if the grid's selection changes while rows are removed.
                ObservableCollection<object> itemsToDelete = new ObservableCollection<object>();
                foreach (var item in grid.SelectedItems)
                {
                    itemsToDelete.Add(item);
                }
                OnRequestDeleteRows?.Invoke(itemsToDelete);
                // Marking Delete handled in the preview phase keeps the grid from acting on it,
                // even when no handler is attached.
                e.Handled = true;
            }
        }

        private void TextBox_PreviewKeyDown(object sender, KeyEventArgs e)
        {
            TextBox textBox = sender as TextBox;
            System.Diagnostics.Debug.Assert(textBox != null);
            if (textBox == null) return;

            // Every key press is marked handled, so typing does not change the text. Only Delete
            // or Backspace change it, and they clear the whole rule at once.
            if (e.Key == Key.Delete || e.Key == Key.Back) textBox.Clear();
            e.Handled = true;
        }

        private void XButton_Click(object sender, RoutedEventArgs e)
        {
            Debug.Assert(!(ParentField == null));
            if ((ParentField == null)) return;
            XButton senderButton = sender as XButton;
            if (senderButton == null) return;
            // The button inherits the row item as its DataContext through the cell template, which
            // tells which output field the row shows. Any other DataContext is ignored.
            IGenericOutputField outputField = senderButton.DataContext as IGenericOutputField;
            if (outputField == null) return;
            if (RuleButtonClicked != null)  RuleButtonClicked(outputField);
        }

        private void DataGrid_PreviewMouseMove(object sender, MouseEventArgs e)
        {
            // Moves without the left button are ignored, and so are moves during a drag, because
            // DoDragDrop is still running then.
            if (e.LeftButton != MouseButtonState.Pressed || m_isDragging)
                return;

            // Both this position and m_startPoint are taken relative to null, which gives root
            // coordinates, so their difference is the distance moved. If the horizontal minimum is
            // 4, a move from X 100 to 103 starts nothing, while a move to 105 does.
            Point position = e.GetPosition(null);
            if (Math.Abs(position.X - m_startPoint.X) > SystemParameters.MinimumHorizontalDragDistance ||
                Math.Abs(position.Y - m_startPoint.Y) > SystemParameters.MinimumVerticalDragDistance)
            {
                if (m_canDrag)
                    StartDragInProcAdorner(e);
            }
        }

        Point m_startPoint;
        bool m_isDragging;
        FrameworkElement m_dragScope;
        DataGridRow m_sourceRow;
        public AdornerLayer m_layer;

        private void gridDrag_PreviewMouseLeftButtonDown(object sender, MouseButtonEventArgs e)
        {
            m_startPoint = e.GetPosition(null);
            m_canDrag = true;
        }

        private void gridDrag_MouseLeftButtonUp(object sender, MouseButtonEventArgs e)
        {
            m_canDrag = false;
        }

        void StartDragInProcAdorner(MouseEventArgs e)
        {
            // Walks up from the element under the cursor to its row. A press outside any row
            // leaves the drag unstarted.
            m_sourceRow = FindVisualParent<DataGridRow>(e.OriginalSource as FrameworkElement);
            if (m_sourceRow == null)
                return;

            m_dragScope = grid;      // window with the layer that will host the adorner
            Debug.Assert(m_dragScope != null);
            // The grid's AllowDrop value is saved here and restored after DoDragDrop returns.
            bool allowDrop = m_dragScope.AllowDrop;
            m_dragScope.AllowDrop = true;
            // PreviewDragOver and DragEnter both go to DragScope_DragOver, so the adorner tracks
            // the pointer from the moment it enters the grid.
            m_dragScope.PreviewDragOver += new DragEventHandler(DragScope_DragOver);
            m_dragScope.DragEnter += new DragEventHandler(DragScope_DragOver);          // need for adorner to follow cursor
            m_dragScope.DragLeave += new DragEventHandler(DragScope_DragLeave);
            m_dragScope.QueryContinueDrag += new QueryContinueDragEventHandler(DragScope_QueryContinueDrag);
            m_dragScope.DragEnter += new DragEventHandler(DragScope_DragEnter);

            // The grab offset within the row is passed to DragAdorner along with the row it draws.
            Point pos = Mouse.GetPosition(m_sourceRow);     // position relative to dragged item
            m_adorner = new DragAdorner(m_dragScope, m_sourceRow, true, 0.5, pos);
            m_layer = AdornerLayer.GetAdornerLayer(m_dragScope);
            m_layer.Add(m_adorner);

            m_isDragging = true;
            m_canDrag = false;
            // DoDragDrop blocks until the drop or cancel. The Drop handler runs inside this call
            // while m_sourceRow still holds the dragged row, and everything after it runs whether
            // or not a drop took place.
            DragDropEffects effects = DragDrop.DoDragDrop(m_sourceRow, m_sourceRow.DataContext, DragDropEffects.Move);

            m_dragScope.AllowDrop = allowDrop;
            AdornerLayer.GetAdornerLayer(m_dragScope).Remove(m_adorner);
            m_adorner = null;

            m_dragScope.DragEnter -= new DragEventHandler(DragScope_DragOver);
            m_dragScope.DragLeave -= new DragEventHandler(DragScope_DragLeave);
            m_dragScope.QueryContinueDrag -= new QueryContinueDragEventHandler(DragScope_QueryContinueDrag);
            m_dragScope.PreviewDragOver -= new DragEventHandler(DragScope_DragOver);
            m_isDragging = false;
        }

        void DragScope_QueryContinueDrag(object sender, QueryContinueDragEventArgs e)
        {

        }

        void DragScope_DragLeave(object sender, DragEventArgs e)
        {

        }

        void DragScope_DragEnter(object sender, DragEventArgs e)
        {

        }

        void DragScope_DragOver(object sender, DragEventArgs e)
        {
            // Both offsets are measured against the grid, so the adorner is placed in the grid's
            // coordinates.
            if (m_adorner != null)
            {
                m_adorner.LeftOffset = e.GetPosition(m_dragScope).X;
                m_adorner.TopOffset = e.GetPosition(m_dragScope).Y;
            }

            e.Handled = true;
            DataGridRow row = FindVisualParent<DataGridRow>(e.OriginalSource as UIElement);
            // Move is offered only while the pointer is over a row; elsewhere the cursor shows
            // that no drop is possible.
            if (row != null)
                e.Effects = DragDropEffects.Move;
            else
                e.Effects = DragDropEffects.None;
        }

        private void DataGrid_Drop(object sender, DragEventArgs e)
        {
            // The effect starts as None, so only a drop onto a row counts as a move.
            e.Effects = DragDropEffects.None;
            e.Handled = true;
            DataGridRow targetRow = FindVisualParent<DataGridRow>(e.OriginalSource as UIElement);
            if (targetRow != null)
            {
                e.Effects = DragDropEffects.Move;

                // ItemsSource must be an ObservableCollection of IGenericOutputField, or the cast
                // throws.
                ObservableCollection<IGenericOutputField> items = (ObservableCollection<IGenericOutputField>)grid.ItemsSource;
                // The dragged item takes the target's index and the items between them shift over.
                // For example, with [A,B,C,D], dropping A on C calls Move(0,2) and gives
                // [B,C,A,D]. Dropping a row on itself calls Move(i,i) and changes nothing.
                items.Move(items.IndexOf(m_sourceRow.Item as IGenericOutputField), items.IndexOf(targetRow.Item as IGenericOutputField));
            }
        }

        static T FindVisualParent<T>(UIElement element) where T : UIElement
        {
            // The search starts with the element itself and climbs through visual parents. It
            // returns null for a null element, which happens when OriginalSource is not a
            // UIElement, and also when no ancestor of type T exists.
            UIElement parent = element;

            while (parent != null)
            {
                T correctlyTyped = parent as T;
                if (correctlyTyped != null)
                    return correctlyTyped;
                parent = VisualTreeHelper.GetParent(parent) as UIElement;
            }

            return null;
        }
    }
}
