/*
 * Wraps an XTreeViewControl in a user control that lets users rearrange ITreeviewInterop items by
 * dragging them and edit them through a context menu built for each item. A left press records the
 * start point. Once the pointer moves past the system drag distance, a blocking DoDragDrop runs
 * with an adorner following the pointer. DragOver highlights containers according to what
 * ValidateTarget returns, and Drop reparents the item or moves it above the target. Cut, Copy,
 * Paste and Delete act on the selected item through the clipboard field and
 * LastClipboardOperation. DataParent supplies the menu and the paste target when nothing is
 * selected.
 */
using System;
using System.Collections.Generic;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Controls.Primitives;
using System.Windows.Documents;
using System.Windows.Input;
using System.Windows.Markup;
using System.Windows.Media;
using System.Windows.Media.Animation;
using System.ComponentModel;
using System.Diagnostics;
namespace Engine
{
    public partial class XTreeView : UserControl, INotifyPropertyChanged
    {
        #region Notify Property Changed Stuff
        public event PropertyChangedEventHandler PropertyChanged;
        /// <summary>
        /// Raises PropertyChanged for the given name; since DataContext is this control, XAML
        /// bindings to its own properties refresh from it.
        /// </summary>
        public void NotifyPropertyChanged(String propertyName)
        {
            if (null != PropertyChanged) PropertyChanged(this, new PropertyChangedEventArgs(propertyName));
        }
        #endregion
        #region Event Handler SelectedItemChanged
        /// <summary>
        /// Raised after each selection change with the new item, which is null when the selection
        /// has been cleared.
        /// </summary>
        public delegate void SelectedItemChangedEventHandler(ITreeviewInterop NewlySelectedItem);
        public event SelectedItemChangedEventHandler SelectedItemChanged;
        #endregion
        #region DependencyProperty DataParentProperty
        /// <summary>
        /// DataParent is the item whose menu is shown for a right-click outside any item and the
        /// paste target when nothing is selected; every change is re-announced through
        /// PropertyChanged.
        /// </summary>
        public static readonly DependencyProperty DataParentProperty = DependencyProperty.Register("DataParent", typeof(ITreeviewInterop), typeof(XTreeView), new FrameworkPropertyMetadata(new PropertyChangedCallback(DataParentPropertyChanged)));
        public ITreeviewInterop DataParent
        {
            get { return (ITreeviewInterop)GetValue(DataParentProperty); }
            set { SetValue(DataParentProperty, value); }
        }
        private static void DataParentPropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {
            XTreeView me = (XTreeView)obj;

            me.NotifyPropertyChanged("DataParent");
        }
        #endregion
        #region property UseChildren2
        /// <summary>
        /// When true, menus are built from GetContextMenuInfo2 instead of GetContextMenuInfo; a
        /// menu already attached keeps its entries until it is built again.
        /// </summary>
        private bool m_useChildren2;

        /// <summary>
        /// Gets or Sets the value of UseChildren2
        /// </summary>
        public bool UseChildren2
        {
            get { return m_useChildren2; }
            set
            {
                m_useChildren2 = value;
                NotifyPropertyChanged("UseChildren2");
            }
        }
        #endregion

        private string m_title = "TreeView";

        #region property Title
        /// <summary>
        /// Gets or Sets the value of Title
        /// </summary>
        public string Title
        {
            get{ return m_title;}
            set
            {
                m_title = value;
                NotifyPropertyChanged("Title");
            }
        }
        #endregion
        
        #region property CS
        /// <summary>
        /// Returns the shared ConfigureSettingsClass._me instance on every read; nothing is stored
        /// per control.
        /// </summary>
        public ConfigureSettingsClass ConfigureSettings
        {
            get
            {
                return ConfigureSettingsClass._me;
            }
        }
        #endregion
        /// <summary>
        /// The adorner exists only while a drag runs and is removed and cleared once DoDragDrop
        /// returns.
        /// </summary>
        public AdornerLayer _layer;
        public DragAdorner _adorner = null;
        /// <summary>
        /// Window-relative, like the GetPosition(null) call in the move handler, so the two points
        /// can be subtracted.
        /// </summary>
        private Point _startPoint;
        private bool _isDragging;
        private FrameworkElement _dragScope;
        /// <summary>
        /// Holds a reference to the last copied or cut item, not a duplicate and not the system
        /// clipboard; any cloning happens only at paste time.
        /// </summary>
        public ITreeviewInterop clipboard = null;
        /// <summary>
        /// False when the last left press landed on a scroll bar, so dragging the scroll thumb
        /// never starts an item drag.
        /// </summary>
        private bool _canDrag = true;
        /// <summary>
        /// Reset to false at every drag start and checked in QueryContinueDrag to cancel the drag.
        /// </summary>
        private bool _dragHasLeftScope = false;

        #region enum CopyOperationType
        public enum CopyOperationType
        {
            Copy,
            Cut,
        }
        #endregion
        /// <summary>
        /// Decides whether Paste clones the stored item (Copy) or reparents the detached item
        /// (Cut).
        /// </summary>
        public CopyOperationType LastClipboardOperation = CopyOperationType.Copy;

        public XTreeView()
        {
            // Merged before InitializeComponent so that key lookups from this control, including
            // the FindResource calls for the menu styles, can reach the shared dictionary.
            this.Resources.MergedDictionaries.Add(SharedResourceDictionaryManager._me.SharedDictionary);
            this.DataContext = this;
            InitializeComponent();
        }
        public bool IsDragging
        {
            get { return _isDragging; }
            set { _isDragging = value; }
        }

        public FrameworkElement DragScope
        {
            get { return _dragScope; }
            set { _dragScope = value; }
        }



        private void XTreeView_Loaded(object sender, RoutedEventArgs e)
        {
            // Attached on Loaded, when TheTreeView exists; the Preview events tunnel, so the press
            // and the moves are seen before the tree items handle them.
            TheTreeView.PreviewMouseLeftButtonDown += new MouseButtonEventHandler(TheTreeView_PreviewMouseLeftButtonDown);
            TheTreeView.PreviewMouseMove += new MouseEventHandler(TheTreeView_PreviewMouseMove);
            TheTreeView.Drop += new DragEventHandler(TheTreeView_Drop);
        }

        private void TheTreeView_PreviewMouseMove(object sender, MouseEventArgs e)
        {
            // Ignores moves without the left button and moves during a drag; DoDragDrop blocks
            // inside StartDragInProcAdorner, so IsDragging keeps a second drag from starting.
            if (e.LeftButton != MouseButtonState.Pressed || IsDragging)
                return;

            Point position = e.GetPosition(null);

            // Either axis past its threshold starts the drag: with a horizontal threshold of 4, a
            // press at (10,10) and a move to (15,11) gives a 5-pixel X change and starts it.
            if (Math.Abs(position.X - _startPoint.X) > SystemParameters.MinimumHorizontalDragDistance || Math.Abs(position.Y - _startPoint.Y) > SystemParameters.MinimumVerticalDragDistance)
            {
                if (_canDrag)
                {
                    StartDragInProcAdorner(e);
                }
            }
        }
        private void TheTreeView_PreviewMouseLeftButtonDown(object sender, MouseButtonEventArgs e)
        {
            _startPoint = e.GetPosition(null);
            // Measured relative to TheTreeView because IsMouseOverScrollbar hit-tests in the
            // tree's coordinates.
            _canDrag = !IsMouseOverScrollbar(e.GetPosition(TheTreeView));
        }

        /// <summary>
        /// Runs the whole drag synchronously: it attaches the drag handlers, adds an adorner for
        /// the selected item's container and blocks in DoDragDrop until a drop or cancel. It then
        /// restores AllowDrop and removes the adorner and the handlers.
        /// </summary>
        private void StartDragInProcAdorner(MouseEventArgs e)
        {
            // Mouse moved away from the start point while the left mouse button was
            // pressed. Initiate a drag & drop operation.

            // The dragged item is the current selection; with no selection, or no generated
            // container for it, the drag does not start.
            ITreeviewInterop ITI = (ITreeviewInterop)TheTreeView.SelectedItem;
            if (null == ITI) return;
            XTreeViewItem container = GetContainerFromTreeviewInterop(ITI);
            if (null == container) return;

            DragScope = TheTreeView;
            Debug.Assert(null != DragScope);
            // AllowDrop must be true for DragOver and Drop to fire on the tree; the old value is
            // restored after the drag.
            bool previousDrop = DragScope.AllowDrop;

            DragScope.AllowDrop = true;
            DragScope.PreviewDragOver += new DragEventHandler(DragScope_DragOver);
            // DragEnter shares the DragOver handler so the adorner and highlight update as soon as
            // the pointer enters.
            TheTreeView.DragEnter += new DragEventHandler(DragScope_DragOver);
            DragScope.DragLeave += new DragEventHandler(DragScope_DragLeave);
            DragScope.QueryContinueDrag += new QueryContinueDragEventHandler(DragScope_QueryContinueDrag);

            Point relativePos = Mouse.GetPosition(container);

            _adorner = new DragAdorner(DragScope, container, true, 0.5, relativePos);

            _layer = AdornerLayer.GetAdornerLayer(DragScope);
            _layer.Add(_adorner);

            IsDragging = true;
            _dragHasLeftScope = false;

            // The item itself is the payload, offered only as a Move; DragOver and Drop read it
            // back with the first format the data object reports.
            DragDropEffects effects = DragDrop.DoDragDrop(container, ITI, DragDropEffects.Move);

            // Runs only after DoDragDrop returns, whether the drag ended in a drop or a cancel.
            DragScope.AllowDrop = previousDrop;
            AdornerLayer.GetAdornerLayer(DragScope).Remove(_adorner);
            _adorner = null;
            TheTreeView.DragEnter -= new DragEventHandler(DragScope_DragOver);
            DragScope.DragLeave -= new DragEventHandler(DragScope_DragLeave);
            DragScope.QueryContinueDrag -= new QueryContinueDragEventHandler(DragScope_QueryContinueDrag);
            DragScope.PreviewDragOver -= new DragEventHandler(DragScope_DragOver);

            IsDragging = false;
        }
        // This method is invoked when the user is dragging an item.
        private void DragScope_QueryContinueDrag(object sender, QueryContinueDragEventArgs e)
        {
            // If the DragLeave has happened it means that the user moved out of the allowed drag
            // area with the drag item so do not allow the continuation of the drag & drop procedure.
            if (_dragHasLeftScope)
            {
                e.Action = DragAction.Cancel;
                e.Handled = true;
            }
        }

        // This method is invoked when the user has dragged the mouse outside of the
        // allowed drag area.
        private void DragScope_DragLeave(object sender, DragEventArgs e)
        {
            // Clears both highlights on the container the pointer left, so no item stays marked
            // after the drag moves off it.
            XTreeViewItem container = GetNearestContainer(e.OriginalSource as UIElement);
            if (null != container)
            {
                container.TopBorderIsHighlighted = false;
                container.IsHighlighted = false;
            }
        }

        /// <summary>
        /// Handles the drag&drop 'preview' event by updating the position of the
        /// item being dragged.
        /// </summary>
        /// <param name="sender"></param>
        /// <param name="e"></param>
        private void DragScope_DragOver(object sender, DragEventArgs e)
        {
            if (null != _adorner)
            {
                // Keeps the adorner at the pointer, in DragScope coordinates.
                _adorner.LeftOffset = e.GetPosition(DragScope).X;
                _adorner.TopOffset = e.GetPosition(DragScope).Y;
            }

            e.Handled = true;

            XTreeViewItem container = GetNearestContainer(e.OriginalSource as UIElement);
            if (null != container)
            {
                // Payload that is not an ITreeviewInterop, or a container whose Header is not one,
                // gets no drop effect and no highlight.
                string[] format = e.Data.GetFormats();
                string dataFormat = "";
                if (format != null)
                {
                    dataFormat = format[0];
                }
                else
                {
                    dataFormat = "";
                }
                ITreeviewInterop dropTarget = e.Data.GetData(dataFormat) as ITreeviewInterop;
                ITreeviewInterop targetITI = container.Header as ITreeviewInterop;
                if (dropTarget != null && targetITI != null)
                {
                    // Into highlights the whole item, because a drop there makes the dragged item
                    // its child. NextTo highlights only the top border, because a drop places it
                    // above via MoveAbove. None and unknown values refuse the drop.
                    TreeviewDragTypeEnum thisTreeviewDragType = dropTarget.ValidateTarget(targetITI);
                    switch (thisTreeviewDragType)
                    {
                        case TreeviewDragTypeEnum.None:
                            e.Effects = DragDropEffects.None;
                            container.TopBorderIsHighlighted = false;
                            container.IsHighlighted = false;
                            break;
                        case TreeviewDragTypeEnum.Into:
                            e.Effects = DragDropEffects.Move;
                            container.TopBorderIsHighlighted = false;
                            container.IsHighlighted = true;
                            break;
                        case TreeviewDragTypeEnum.NextTo:
                            e.Effects = DragDropEffects.Move;
                            container.TopBorderIsHighlighted = true;
                            container.IsHighlighted = false;
                            break;
                        default:
                            e.Effects = DragDropEffects.None;
                            container.TopBorderIsHighlighted = false;
                            container.IsHighlighted = false;
                            break;
                    }
                }
                else
                {
                    e.Effects = DragDropEffects.None;
                    container.TopBorderIsHighlighted = false;
                    container.IsHighlighted = false;
                }
            }
            else
            {
                e.Effects = DragDropEffects.None;
            }
        }
        private void TheTreeView_Drop(object sender, DragEventArgs e)
        {
            // The move is performed on the items themselves here, and the effect reported back to
            // the drag source stays None.
            e.Effects = DragDropEffects.None;
            e.Handled = true;
            XTreeViewItem container = GetNearestContainer(e.OriginalSource as UIElement);
            if (null != container)
            {
                string[] format = e.Data.GetFormats();
                string dataFormat = "";
                if (format != null)
                {
                    dataFormat = format[0];
                }
                else
                {
                    dataFormat = "";
                }
                ITreeviewInterop dropTarget = e.Data.GetData(dataFormat) as ITreeviewInterop;
                ITreeviewInterop dropTarget2 = container.Header as ITreeviewInterop;
                // Dropping an item on itself is ignored; otherwise ValidateTarget is asked again
                // at drop time, as in DragOver.
                if (dropTarget != null && dropTarget2 != null && !(dropTarget.Equals(dropTarget2)))
                {
                    TreeviewDragTypeEnum thisTreeviewDragType = dropTarget.ValidateTarget(dropTarget2);
                    switch (thisTreeviewDragType)
                    {
                        case TreeviewDragTypeEnum.None:
                            break;
                        case TreeviewDragTypeEnum.Into:
                            // Into reparents the dragged item under the target, expands the target
                            // so the moved item has a visible container, lets pending messages run
                            // through DoEvents, then selects it.
                            dropTarget.Parent = dropTarget2;
                            dropTarget.Parent.IsExpanded = true;
                                System.Windows.Forms.Application.DoEvents();
                            dropTarget.IsSelected = true;
                            break;
                        case TreeviewDragTypeEnum.NextTo:
                            // NextTo places the dragged item above the target, then expands
                            // whatever parent it now has before selecting it.
                            dropTarget.MoveAbove(dropTarget2);
                            dropTarget.Parent.IsExpanded = true;
                                System.Windows.Forms.Application.DoEvents();
                            dropTarget.IsSelected = true;
                            break;
                        default:
                            Debug.Assert(false, "new treeviewdragtypeenum not recognized");
                            break;
                    }
                }
                // Highlights are cleared whether or not anything moved.
                container.TopBorderIsHighlighted = false;
                container.IsHighlighted = false;
            }
            e.Effects = DragDropEffects.None;
        }

        /// <summary>
        /// Walks down from the top: for C under B under A, the stack holds A, B, C from the top. A
        /// is popped as the root, then B's container comes from TheTreeView and C's from B's
        /// container. If any level has no generated container, the loop stops and null is returned.
        /// </summary>
        private XTreeViewItem GetContainerFromTreeviewInterop(ITreeviewInterop iti)
        {
            Stack<ITreeviewInterop> path = new Stack<ITreeviewInterop>();
            path.Push(iti);
            ITreeviewInterop subITI = iti.Parent;
            while (null != subITI)
            {
                path.Push(subITI);
                subITI = subITI.Parent;
            }
            ItemsControl container = TheTreeView;
            path.Pop(); // pop out the first one. It is the XTreeview itself!
            while (path.Count > 0 && null != container)
            {
                subITI = path.Pop();
                container = (ItemsControl)container.ItemContainerGenerator.ContainerFromItem(subITI);
            }
            return container as XTreeViewItem;
        }

        private XTreeViewItem GetNearestContainer(UIElement element)
        {
            // Walk up the element tree to the nearest tree view item.
            XTreeViewItem container = element as XTreeViewItem;
            // Climbs visual parents from the hit element, such as text inside a header, to the
            // first XTreeViewItem; null when there is none, as over empty space.
            while ((container == null) && (element != null))
            {
                element = VisualTreeHelper.GetParent(element) as UIElement;
                container = element as XTreeViewItem;
            }
            return container;
        }

        /// <summary>
        /// Hit-tests at the point and climbs looking for a ScrollBar; elements that are not Visual
        /// or Visual3D use their logical parent, because VisualTreeHelper.GetParent accepts only
        /// those.
        /// </summary>
        private bool IsMouseOverScrollbar(Point mousePos)
        {
            HitTestResult hitResult = VisualTreeHelper.HitTest(TheTreeView, mousePos);
            if (hitResult == null)
                return false;

            DependencyObject element = hitResult.VisualHit;
            while (element != null)
            {
                if (element is ScrollBar) return true;

                element =
                    (element is Visual || element is System.Windows.Media.Media3D.Visual3D)
                    ? VisualTreeHelper.GetParent(element)
                    : LogicalTreeHelper.GetParent(element);
            }

            return false;
        }

        /// <summary>
        /// Rebuilds the newly selected container's menu on every selection, so its Paste entry
        /// reflects the clipboard at that moment. It then raises SelectedItemChanged, even when the
        /// selection is null.
        /// </summary>
        private void TheTreeView_SelectedItemChanged(object sender, RoutedPropertyChangedEventArgs<object> e)
        {
            ITreeviewInterop NewlySelectedITI = (ITreeviewInterop)TheTreeView.SelectedItem;
            if (NewlySelectedITI != null)
            {
                XTreeViewItem container = GetContainerFromTreeviewInterop(NewlySelectedITI);
                Debug.Assert(null != container);
                if (null != container)
                {
                    if (container.ContextMenu != null)
                    {
                        container.ContextMenu.ClearValue(ContextMenuProperty);
                    }
                    container.ContextMenu = GetContextMenuForItem(NewlySelectedITI);
                }
            }
            if (null != SelectedItemChanged)
            {
                SelectedItemChanged(NewlySelectedITI);
            }
        }

        /// <summary>
        /// A null item, null info or AllowMenu false yields no menu. Otherwise the order is extra
        /// items, separator, Cut, Copy, Paste, separator, Delete. With two extras, IncludeCopyCut
        /// and IncludeDelete, the menu is extra, extra, separator, Cut, Copy, separator, Delete.
        /// With only extras and Delete no separator appears, since both separators need copy, cut
        /// or paste entries.
        /// </summary>
        private ContextMenu GetContextMenuForItem(ITreeviewInterop theITI)
        {
            if (null == theITI)
            {
                return null;   // it's not important!
            }
            ContextMenuClass cmc;
            if (UseChildren2)
            { cmc = theITI.GetContextMenuInfo2(); }
            else
            { cmc = theITI.GetContextMenuInfo(); }
            if (null == cmc)
            {
                return null;
            }
            if (!cmc.AllowMenu)
            {
                return null;
            }
            ContextMenu cm = new ContextMenu();
            // FindResource throws when a key is missing, so these style keys must be reachable
            // from this control's resources.
            cm.Style = this.FindResource("XContextMenuStyle") as Style;
            cm.ItemContainerStyle = this.FindResource("XMenuItemStyle") as Style;
            cm.Closed += new RoutedEventHandler(ContextMenu_Closed);
            // The menu's ItemContainerStyle covers only its direct items, so each extra item, and
            // recursively each submenu, sets it for its own children.
            foreach (MenuItem mi in cmc.ExtraContextItems)
            {
                mi.ItemContainerStyle = this.FindResource("XMenuItemStyle") as Style;
                SetXMenuItemStyleOnHierarchy(mi);
                cm.Items.Add(mi);
            }
            if (cm.Items.Count > 0 && (cmc.IncludeCopyCut || cmc.IncludePaste))
            {
                Separator sep = new Separator();
                sep.Style = this.FindResource("XMenuSeparatorStyle") as Style;
                cm.Items.Add(sep);
            }
            if (cmc.IncludeCopyCut)
            {
                MenuItem cutmenu = new MenuItem();
                cutmenu.Header = Engine.Properties.Resources.Cut;
                cutmenu.Click += new RoutedEventHandler(ContextMenuCut_Click);
                cm.Items.Add(cutmenu);
            }
            if (cmc.IncludeCopyCut)
            {
                MenuItem copymenu = new MenuItem();
                copymenu.Header = Engine.Properties.Resources.Copy;
                copymenu.Click += new RoutedEventHandler(ContextMenuCopy_Click);
                cm.Items.Add(copymenu);
            }
            if (cmc.IncludePaste)
            {
                MenuItem pastemenu = new MenuItem();
                pastemenu.Header = Engine.Properties.Resources.Paste;
                pastemenu.Click += new RoutedEventHandler(ContextMenuPaste_Click);
                // Enabled only if the clipboard item may go into this item; it is computed now, so
                // a later Copy or Cut does not change it until the menu is rebuilt.
                pastemenu.IsEnabled = OKtoPaste(clipboard, theITI);
                cm.Items.Add(pastemenu);
            }
            if (cmc.IncludeDelete)
            {
                if (cm.Items.Count > 0 && (cmc.IncludeCopyCut || cmc.IncludePaste))
                {
                    Separator sep = new Separator();
                    sep.Style = this.FindResource("XMenuSeparatorStyle") as Style;
                    cm.Items.Add(sep);
                }
                MenuItem deleteitem = new MenuItem();
                deleteitem.Header = Engine.Properties.Resources.Delete;
                deleteitem.Click += new RoutedEventHandler(ContextMenuDelete_Click);
                cm.Items.Add(deleteitem);
            }
            return cm;
        }

        private void SetXMenuItemStyleOnHierarchy(MenuItem xmi)
        {
            // The foreach casts every child to MenuItem, so an extra item's submenu must hold only
            // MenuItems.
            foreach (MenuItem subxmi in xmi.Items)
            {
                subxmi.ItemContainerStyle = this.FindResource("XMenuItemStyle") as Style;
                SetXMenuItemStyleOnHierarchy(subxmi);
            }
        }

        /// <summary>
        /// A paste always makes the source a child of the target, so only Into allows it; NextTo,
        /// None, unknown values and either argument being null give false.
        /// </summary>
        public bool OKtoPaste(ITreeviewInterop sourceITI, ITreeviewInterop targetITI)
        {
            if (null == sourceITI || null == targetITI) { return false; }
            TreeviewDragTypeEnum de = sourceITI.ValidateTarget(targetITI);
            switch (de)
            {
                case TreeviewDragTypeEnum.None:
                case TreeviewDragTypeEnum.NextTo:
                    return false;
                case TreeviewDragTypeEnum.Into:
                    return true;
                default:
                    return false;
            }
        }

        private void ContextMenuCopy_Click(object sender, RoutedEventArgs e)
        {
            ITreeviewInterop SelectedITI = TheTreeView.SelectedItem as ITreeviewInterop;
            if (null == SelectedITI) { return; }
            // Copy only remembers the reference; the item stays where it is.
            clipboard = SelectedITI;
            LastClipboardOperation = CopyOperationType.Copy;
        }
        private void ContextMenuCut_Click(object sender, RoutedEventArgs e)
        {
            ITreeviewInterop SelectedITI = TheTreeView.SelectedItem as ITreeviewInterop;
            if (null == SelectedITI) { return; }

            // Cut detaches the item at once by clearing its Parent, so until pasted it is
            // reachable only through the clipboard field.
            SelectedITI.Parent = null;
            clipboard = SelectedITI;
            LastClipboardOperation = CopyOperationType.Cut;
        }
        private void ContextMenuPaste_Click(object sender, RoutedEventArgs e)
        {
            ITreeviewInterop sourceITI = clipboard;
            ITreeviewInterop targetITI = (ITreeviewInterop)TheTreeView.SelectedItem;
            if (null == targetITI)
            {
                // With nothing selected, such as after a right-click on empty space cleared the
                // selection, the paste goes into DataParent.
                targetITI = this.DataParent;
            }
            if (!OKtoPaste(sourceITI, targetITI)) { return; }
            if (LastClipboardOperation == CopyOperationType.Copy)
            {
                // Copy calls Clone with the target on the stored item and leaves the clipboard
                // set, so the same item can be pasted again. Cut reparents the stored item itself.
                // LargeEditMode is true only around each change.
                sourceITI.LargeEditMode = true;
                sourceITI.Clone(targetITI);
                sourceITI.LargeEditMode = false;
            }
            else if (LastClipboardOperation == CopyOperationType.Cut)
            {
                sourceITI.LargeEditMode = true;
                sourceITI.Parent = targetITI;
                sourceITI.LargeEditMode = false;
            }
        }

        private void ContextMenuDelete_Click(object sender, RoutedEventArgs e)
        {
            ITreeviewInterop SelectedITI = TheTreeView.SelectedItem as ITreeviewInterop;
            if (null == SelectedITI) { return; }
            // BeforeDelete can veto the deletion by returning false; otherwise the item is removed
            // by clearing its Parent.
            if (!SelectedITI.BeforeDelete()) { return; }
            SelectedITI.Parent = null;
            SelectedITI = null;
        }

        private void ContextMenu_Closed(object sender, RoutedEventArgs e)
        {
        }

        private void TreeViewItem_MouseRightButtonDown(object sender, MouseEventArgs e)
        {
            // Marked handled so the control-level right-click handler, which clears the selection,
            // does not run for this click; selecting the item makes it the one Cut, Copy, Paste
            // and Delete read.
            e.Handled = true;
            XTreeViewItem container = sender as XTreeViewItem;
            if (null == container) return;
            ITreeviewInterop ithis = container.Header as ITreeviewInterop;
            if (ithis != null)
            {
                ithis.IsSelected = true;
            }
        }
        private void XTreeView_MouseRightButtonDown(object sender, MouseButtonEventArgs e)
        {
            // A right-click outside any item clears the selection and shows DataParent's menu,
            // whose Paste then targets DataParent.
            ITreeviewInterop ithis = (ITreeviewInterop)TheTreeView.SelectedItem;
            if (ithis != null)
            {
                ithis.IsSelected = false;
            }
            ContextMenu cm = GetContextMenuForItem(DataParent);
            TheTreeView.ContextMenu = cm;
        }
        private void TheTreeView_MouseLeftButtonDown(object sender, MouseButtonEventArgs e)
        {
            // Clears the selection when a left press reaches the tree itself.
            ITreeviewInterop ithis = (ITreeviewInterop)TheTreeView.SelectedItem;
            if (ithis != null)
            {
                ithis.IsSelected = false;
            }
        }

    }
}
