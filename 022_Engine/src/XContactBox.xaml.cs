/*
 * Shows contact rows in a data grid and serves as the on-screen control of an input field, passing
 * focus and enabled state on to ParentField. Button clicks become events (add row, sort A to Z,
 * sort Z to A, icon click) for subscribers to handle; the only change the control makes to the
 * rows itself is reordering. Reordering starts with a press on a row's icon cell, which sets
 * m_canDrag and records the start point. Moving past the system drag distance starts a blocking
 * DoDragDrop while an adorner follows the mouse. A drop onto another row moves the source item to
 * that row's index in the grid's ObservableCollection.
 */
using System.Diagnostics;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Documents;
using System.Windows.Input;
using System.Windows.Media;
using DataGridRow = System.Windows.Controls.DataGridRow;

namespace Engine
{
    /// <summary>
    /// Interaction logic for XContactBox.xaml
    /// </summary>
    [KBObject(true, true, false, new string[] { "ParentField" }, "", "", "")]
    public partial class XContactBox : UserControl, IGenericFieldControl, ICodeOwner, IKBObject, INamedObject, System.ComponentModel.INotifyPropertyChanged
    {
        #region Properties
    
        // Registered as a dependency property so it can be bound; every change is also reported
        // through PropertyChanged by the callback below.
        public static readonly DependencyProperty ParentFieldProperty =
            DependencyProperty.Register("ParentField", typeof(IGenericInputField), typeof(XContactBox), new FrameworkPropertyMetadata(null, new PropertyChangedCallback(ParentFieldPropertyChanged)));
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
        // Passes dependency-property changes on to INotifyPropertyChanged listeners, so both kinds
        // of binding see a new ParentField.
        private static void ParentFieldPropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {
            XContactBox target = (XContactBox)obj;
            target.NotifyPropertyChanged("ParentField");
        }

        #endregion

        public event System.ComponentModel.PropertyChangedEventHandler PropertyChanged;

        public void NotifyPropertyChanged(string propertyName)
        {
            if (PropertyChanged != null)
            {
                PropertyChanged(this, new System.ComponentModel.PropertyChangedEventArgs(propertyName));
            }
        }

        #region IGenericFieldControl Members

        // Going through the field-taking constructor links both ways: the new control stores the
        // field, and the field's FieldControl points at the new control.
        public IGenericFieldControl Clone(IGenericInputField parentField)
        {
            return new XContactBox(parentField);
        }

        public IGenericFieldControl Clone()
        {
            return new XContactBox();
        }

        // Only object fields can be shown by this control; every other field type is refused.
        public bool AllowType(FieldTypeEnum type)
        {
            switch (type)
            {
                case FieldTypeEnum.ObjectField:
                    return true;
                default:
                    return false;
            }
        }
        public YesNoEither LimitToList
        {
            get { return YesNoEither.No; }
        }

        // Derived from the field, so a field named "Contacts" gives "ContactsControl"; with no
        // field the name is empty, and assignments are ignored.
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        [System.ComponentModel.DefaultValue("")]
        public string Name
        {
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
            set // Not supported
            {
            }
        }
        // Both code line markers start at -1, and every set raises PropertyChanged, even when the
        // value is unchanged.
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        [System.ComponentModel.DefaultValue(-1)]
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
        int m_codeLineEnd = -1;

        [System.ComponentModel.DefaultValue(-1)]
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
        int m_codeLineStart = -1;


        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        public ICodeOwner IncludeRuleEventsFrom
        {
            get { return null; }
        }
        // Mirrors the field's flag and is false without a field; the setter discards its value.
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
            set // Not supported
            {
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
                // IsWatched starts as true, and PropertyChanged is raised only when the stored
                // value actually changes.
                bool changed = (!object.Equals(m_isWatched, value));
                m_isWatched = value;
                if (changed)
                {
                    NotifyPropertyChanged("IsWatched");
                }
            }
        }
        private bool m_isWatched = true;        
        #endregion

        private void userControl_GotKeyboardFocus(object sender, System.Windows.Input.KeyboardFocusChangedEventArgs e)
        {
            ParentField.HasFocus = true;
        }


        // Also wired to each cell TextBox's LostFocus, so moving between cells inside this control
        // does not count as losing focus.
        private void userControl_LostKeyboardFocus(object sender, System.Windows.RoutedEventArgs e)
        {
            // Focus is still inside the control, so the event is marked handled to stop it
            // bubbling further and the field keeps HasFocus true.
            if (this.IsKeyboardFocusWithin)
            {
                e.Handled = true;
            }
            else
            {
                ParentField.HasFocus = false;
            }
        }

        private void userControl_IsEnabledChanged(object sender, DependencyPropertyChangedEventArgs e)
        {
            // The field's Enabled is written only when the state really flips.
            if ((bool)e.OldValue != (bool)e.NewValue)
            {
                ParentField.Enabled = (bool)e.NewValue;
            }
        }

        // The icon button's DataContext is the row's item, which is handed to ImageButtonClicked;
        // a sender or context of another type is ignored silently.
        private void XButton_Click(object sender, RoutedEventArgs e)
        {
            XButton theXButton = sender as XButton;
            if (theXButton == null)
            {
                return;
            }
            XComboBoxItem theXCBI = theXButton.DataContext as XComboBoxItem;
            if (theXCBI == null)
            {
                return;
            }
            if (null != ImageButtonClicked)
            {
                ImageButtonClicked(theXCBI);
            }
        }

        #region Events
        // The control only raises these events; subscribers decide what an icon click or a new row
        // does to the data.
        public delegate void ImageButtonClickedEventHandler(XComboBoxItem theXCBI);        
        public event ImageButtonClickedEventHandler ImageButtonClicked;
        public delegate void AddRowRequestedEventHandler();
        public event AddRowRequestedEventHandler AddRowRequested;
        #endregion

        private void TextBox_PreviewKeyDown(object sender, System.Windows.Input.KeyEventArgs e)
        {
            TextBox theTB = sender as TextBox;
            Debug.Assert(theTB != null);
            if(theTB == null)
            {
                return;
            }
            if (e.Key == System.Windows.Input.Key.Delete || e.Key == System.Windows.Input.Key.Back)
            {
                theTB.Clear();
                e.Handled = true;
            }
            else
            { e.Handled = true; }
        }

        private void btnAddRow_Click(object sender, RoutedEventArgs e)
        {
            if(null != AddRowRequested)
            {
                AddRowRequested();
            }
            // Marked handled so the click does not bubble to ancestors after the request has been
            // raised.
            e.Handled = true;
        }
        #region Drag and drop
        
        // Set only for the length of a drag; DragScope_DragOver moves it and checks it for null.
        public DragAdorner m_adorner = null;
        public AdornerLayer m_layer;
        // Captured relative to the root element, the same frame PreviewMouseMove uses, so the
        // difference between the two is a true drag distance.
        private Point m_startPoint;
        // True while DoDragDrop runs; it keeps PreviewMouseMove from starting a second drag.
        private bool m_isDragging;
        private FrameworkElement m_dragScope;
        private DataGridRow m_sourceRow;
        #region Constructors
        public XContactBox(IGenericInputField parentField)
        {
            Debug.Assert(parentField != null);
            ParentField = parentField;
            ParentField.FieldControl = this;
            Initialize();
        }
        public XContactBox()
        {
            Initialize();
        }
        // Shared by both constructors.
        private void Initialize()
        {
            // Merged before InitializeComponent so resources the markup refers to are found while
            // it loads.
            Resources.MergedDictionaries.Add(SharedResourceDictionaryManager._me.SharedDictionary);
            InitializeComponent();
        }
        #endregion 

        // For a lack of a better place, handle the adorner drawing here.
        #region code that starts the dragging
        private void DataGrid_PreviewMouseMove(object sender, System.Windows.Input.MouseEventArgs e)
        {
            // Nothing happens unless the left button is down and no drag is already in progress.
            if (e.LeftButton != MouseButtonState.Pressed || m_isDragging == true)
                return;

            Point mousePos = e.GetPosition(null);
            Vector diff = mousePos - m_startPoint;

            // A drag starts only past the system thresholds. With thresholds of 4, a move from
            // (100,50) to (103,50) does nothing, while one to (105,50) starts the drag, provided
            // the press began on an icon cell.
            if (System.Math.Abs(diff.X) > SystemParameters.MinimumHorizontalDragDistance ||
                System.Math.Abs(diff.Y) > SystemParameters.MinimumVerticalDragDistance)
            {
                if (m_canDrag == true)
                {
                    StartDragInProcAdorner(e);
                }
            }
        }
        #endregion code that starts the dragging

        // Set true only by a left press on a row's icon cell and cleared on button up or when a
        // drag starts, so presses in text cells never begin a reorder.
        private bool m_canDrag = false;

        //数据行开始拖动
        private void gridDrag_PreviewMouseLeftButtonDown(object sender, MouseButtonEventArgs e)
        {
            // Records the start point and arms dragging; DataGrid_PreviewMouseMove decides later
            // whether the movement is large enough.
            m_startPoint = e.GetPosition(null);
            m_canDrag = true;
        }

        private void gridDrag_MouseLeftButtonUp(object sender, MouseButtonEventArgs e)
        {
            m_canDrag = false;
        }

        // Performs a complete drag: it finds the row, hooks the scope's drag events, shows the
        // adorner, blocks in DoDragDrop until the drop or cancel, then restores AllowDrop, removes
        // the adorner and unhooks the handlers.
        private void StartDragInProcAdorner(System.Windows.Input.MouseEventArgs e)
        {
            // Climbs from whatever element was hit up to its row; when no row is found the drag is
            // abandoned.
            m_sourceRow = FindVisualParent<DataGridRow>(e.OriginalSource as FrameworkElement);
            if (m_sourceRow == null)
            { return; }

            m_dragScope = grid;
            Debug.Assert(m_dragScope != null);
            // AllowDrop is turned on only for this drag, and the old value is put back once
            // DoDragDrop returns.
            bool previousDrop = m_dragScope.AllowDrop;
            m_dragScope.AllowDrop = true;
            m_dragScope.PreviewDragOver += new DragEventHandler(DragScope_DragOver);
            m_dragScope.DragEnter += new System.Windows.DragEventHandler(DragScope_DragOver);
            m_dragScope.DragLeave += new System.Windows.DragEventHandler(DragScope_DragLeave);
            m_dragScope.QueryContinueDrag += new System.Windows.QueryContinueDragEventHandler(DragScope_QueryContinueDrag);

            m_dragScope.DragEnter += new DragEventHandler(DragScope_DragEnter);

            // The mouse offset within the source row is handed to the adorner.
            Point pos = Mouse.GetPosition(m_sourceRow);
            m_adorner = new DragAdorner(m_dragScope, m_sourceRow, true, 0.5, pos);
            m_layer = AdornerLayer.GetAdornerLayer(m_dragScope);
            m_layer.Add(m_adorner);
            m_isDragging = true;
            // Cleared so that, after the drop, further mouse moves cannot start a new drag without
            // a fresh press.
            m_canDrag = false;
            // DoDragDrop returns only when the drag ends, so the cleanup below always runs after
            // DataGrid_Drop has handled any drop.
            DragDropEffects effects = DragDrop.DoDragDrop(m_sourceRow, m_sourceRow.DataContext, DragDropEffects.Move);

            m_dragScope.AllowDrop = previousDrop;
            AdornerLayer.GetAdornerLayer(m_dragScope).Remove(m_adorner);
            m_adorner = null;

            m_dragScope.DragEnter -= DragScope_DragOver;
            m_dragScope.DragLeave -= DragScope_DragLeave;
            m_dragScope.QueryContinueDrag -= DragScope_QueryContinueDrag;
            m_dragScope.PreviewDragOver -= DragScope_DragOver;

            m_isDragging = false;
        }

        private void DragScope_QueryContinueDrag(object sender, QueryContinueDragEventArgs e)
        {
        }

        private void DragScope_DragLeave(object sender, System.Windows.DragEventArgs e)
        {
        }

        private void DragScope_DragEnter(object sender, DragEventArgs e)
        {
        }

        // Runs for enter and preview drag-over on the grid.
        private void DragScope_DragOver(object sender, System.Windows.DragEventArgs e)
        {
            // 让影子跟随着鼠标而移动。
            if (m_adorner != null)
            {
                // Puts the adorner at the mouse position within the grid.
                m_adorner.LeftOffset = e.GetPosition(m_dragScope).X;
                m_adorner.TopOffset = e.GetPosition(m_dragScope).Y;
            }

            // 拒绝拖到空白处
            e.Handled = true;
            // A move drop is allowed only over an element inside a row; elsewhere the effect is
            // None, so the cursor shows that no drop is possible.
            DataGridRow row = FindVisualParent<DataGridRow>(e.OriginalSource as UIElement);
            if (row != null)
            {
                e.Effects = DragDropEffects.Move;
            }
            else
            {
                e.Effects = DragDropEffects.None;
            }
        }

        // The move itself happens here.
        private void DataGrid_Drop(object sender, System.Windows.DragEventArgs e)
        {
            // Defaults to no effect, so a drop outside any row leaves the list unchanged.
            e.Effects = DragDropEffects.None;
            e.Handled = true;
            DataGridRow row = FindVisualParent<DataGridRow>(e.OriginalSource as UIElement);
            if (row != null)
            {
                e.Effects = DragDropEffects.Move;

                // ItemsSource must be an ObservableCollection of XComboBoxItem, because the cast
                // throws otherwise.
                System.Collections.ObjectModel.ObservableCollection<XComboBoxItem> aList = (System.Collections.ObjectModel.ObservableCollection<XComboBoxItem>)grid.ItemsSource;
                // Moves the dragged item to the target row's index. For A,B,C,D, dragging A onto C
                // calls Move(0,2) and gives B,C,A,D; dragging D onto B calls Move(3,1) and gives
                // A,D,B,C.
                aList.Move(aList.IndexOf(m_sourceRow.Item as XComboBoxItem), aList.IndexOf(row.Item as XComboBoxItem));
            }
        }
        #region Utility Methods

        //从VisualTree开始找指定类型的父控件
        private static T FindVisualParent<T>(UIElement element) where T : UIElement
        {
            // Checks the element itself first and then each visual parent; a null start or
            // reaching the root returns null.
            UIElement parent = element;

            while (parent != null)
            {
                T correctlyTyped = parent as T;
                if (correctlyTyped != null)
                {
                    return correctlyTyped;
                }

                // Moving to a visual parent that is not a UIElement also ends the search with
                // null.
                parent = VisualTreeHelper.GetParent(parent) as UIElement;
            }
            return null;
        }

        #endregion Utility Methods
        // Sorting is left to SortAtoZRequested subscribers; the control does not reorder rows
        // here.
        private void btnSortAtoZ_Click(object sender, RoutedEventArgs e)
        {
            OnSortAtoZRequested();
        }

        private void btnSortZtoA_Click(object sender, RoutedEventArgs e)
        {
            OnSortZtoARequested();
        }

        public event System.EventHandler SortAtoZRequested;

        // Public so code outside the control can trigger the same sort request as the button.
        public void OnSortAtoZRequested()
        {
            if (SortAtoZRequested != null)
            {
                SortAtoZRequested(this, new System.EventArgs());
            }
        }

        public event System.EventHandler SortZtoARequested;

        public void OnSortZtoARequested()
        {
            if (SortZtoARequested != null)
            {
                SortZtoARequested(this, new System.EventArgs());
            }
        }

        #endregion
    }
}
