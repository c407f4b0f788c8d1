/*
 * Lets managed code attach delegates to the event source of a COM object for click, help, move,
 * key, paint, layout, resize and mouse events. The constructor only stores the object as a
 * connection point container. The first add call runs Init, which looks up one connection point
 * and creates the list of sink helpers. Every add creates its own sink helper, advises it on that
 * connection point and keeps it with its cookie, so each added delegate is a separate
 * subscription. Each remove finds the first helper holding an equal delegate and unadvises it by
 * cookie; when that was the last helper, it releases the connection point and clears both fields,
 * so the next add starts over through Init. All add and remove calls hold the lock on this
 * instance, which keeps the list, the connection point and the cookies consistent across threads.
 */
#pragma warning disable CS1591

namespace EvviZa
{
    using System.Runtime.InteropServices;

    internal sealed partial class _RevisionPreviewEvents_EventProvider : _RevisionPreviewEvents_Event, System.IDisposable
    {
        /// <summary>
        /// Set once by the constructor. Init asks it for the connection point each time
        /// subscriptions restart from empty.
        /// </summary>
        private System.Runtime.InteropServices.ComTypes.IConnectionPointContainer m_ConnectionPointContainer;
        /// <summary>
        /// Holds one sink helper per add call, each with one delegate and its cookie. It is null
        /// before the first add and again after the last remove, and the remove methods do nothing
        /// while it is null.
        /// </summary>
        private System.Collections.ArrayList m_aEventSinkHelpers;
        /// <summary>
        /// The single connection point shared by every event kind. Null means no subscription is
        /// active, which is the signal the add methods use to call Init.
        /// </summary>
        private System.Runtime.InteropServices.ComTypes.IConnectionPoint m_ConnectionPoint;

        /// <summary>
        /// Looks up the connection point for the event interface identified by the GUID below and
        /// starts a fresh, empty helper list. It is called only from the add methods, with the lock
        /// held and only when the connection point is null, so it never replaces a live list. If
        /// the lookup throws, both fields stay null and the exception reaches the add caller; the
        /// next add tries again.
        /// </summary>
        private void Init()
        {
            System.Runtime.InteropServices.ComTypes.IConnectionPoint pCP = null;
            // The interface identifier is built from sixteen raw bytes in the order the
            // Guid(byte[]) constructor expects. FindConnectionPoint fails if the container exposes
            // no connection point for it.
            var tmp = new System.Guid(
            new byte[] {
            (byte)60,
            (byte)27,
            (byte)243,
            (byte)190,
            (byte)94,
            (byte)22,
            (byte)250,
            (byte)73,
            (byte)182,
            (byte)45,
            (byte)243,
            (byte)65,
            (byte)101,
            (byte)38,
            (byte)89,
            (byte)254
        });
            // The identifier is passed by reference because the interop signature takes it by ref;
            // the connection point comes back through the out parameter.
            m_ConnectionPointContainer.FindConnectionPoint(ref tmp, out pCP);
            m_ConnectionPoint = (System.Runtime.InteropServices.ComTypes.IConnectionPoint)pCP;
            // The list is created only here, so it lives exactly as long as the connection point
            // it belongs to.
            m_aEventSinkHelpers = new System.Collections.ArrayList();
        }

        /// <summary>
        /// Subscribes a click handler. Every call makes a new sink helper and a new Advise, even
        /// for a delegate that is already added. Adding the same handler twice therefore makes the
        /// source call it twice until it has been removed twice.
        /// </summary>
        public void add_click(_RevisionPreviewEvents_clickEventHandler p)
        {
            // The lock makes the null check, the Init call and the list update one step. Without
            // it, two first subscribers on different threads could both run Init, and one of them
            // would lose its helper.
            System.Threading.Monitor.Enter(this);
            try
            {
                // The connection point is null both before the first subscription and after the
                // last one is removed, so this check also restarts the connection after a full
                // teardown.
                if (null == m_ConnectionPoint) { Init(); }
                // The sink helper is the object the COM source calls back. It has a field for
                // every event kind, and only the click field is set here, so it forwards just
                // clicks to p.
                var tmp = new _RevisionPreviewEvents_SinkHelper();
                int cookie = 0;
                // Advise registers the helper with the source and returns a cookie that names this
                // one registration. If Advise throws, the helper is never added to the list, and
                // the finally block still releases the lock.
                m_ConnectionPoint.Advise(tmp, out cookie);
                // The cookie is kept on the helper because Unadvise needs exactly this value to
                // cancel the registration later.
                tmp.m_dwCookie = cookie;
                tmp.m_clickDelegate = p;
                // The list is the provider's only reference to the helper; the remove methods
                // search it to find the cookie again.
                m_aEventSinkHelpers.Add(tmp);
            }
            finally { System.Threading.Monitor.Exit(this); }
        }

        /// <summary>
        /// Unsubscribes one click handler. It has no effect when no subscription exists or when no
        /// stored click delegate equals p, so removing a handler twice, or one never added, changes
        /// nothing.
        /// </summary>
        public void remove_click(_RevisionPreviewEvents_clickEventHandler p)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                // The list is null before any add and after the last removal; in both cases there
                // is nothing to find.
                if (null != m_aEventSinkHelpers)
                {
                    // The count is read before the removal below. The loop breaks right after
                    // removing, so the old count is never used to index the shortened list.
                    int count = m_aEventSinkHelpers.Count;
                    for (int index = 0; index < count; index++)
                    {
                        var tmp = (_RevisionPreviewEvents_SinkHelper)m_aEventSinkHelpers[index];
                        // Delegate Equals compares target and method, so a new delegate built from
                        // the same object and instance method matches the stored one. Helpers set
                        // up for other event kinds have a null click field and are skipped.
                        if (null != tmp.m_clickDelegate
                            && tmp.m_clickDelegate.Equals(p))
                        {
                            // Only the first match is removed. If p was added several times, the
                            // later copies stay subscribed.
                            m_aEventSinkHelpers.RemoveAt(index);
                            // Cancels the COM registration named by the cookie saved in add_click,
                            // so the source stops calling this helper.
                            m_ConnectionPoint.Unadvise(tmp.m_dwCookie);
                            // count is the size before RemoveAt, so a value of 1 means the list is
                            // now empty. For example, with one click and one paint handler, count
                            // is 2 when the click is removed, and the connection stays open for
                            // the paint handler. Removing the paint handler next sees count 1 and
                            // tears the connection down.
                            if (1 >= count)
                            {
                                // Drops the runtime wrapper's reference to the connection point,
                                // so the COM object is no longer held once the last subscription
                                // ends.
                                Marshal.ReleaseComObject(m_ConnectionPoint);
                                m_ConnectionPoint = null;
                                // Both fields are cleared together, which keeps the rule that a
                                // null connection point goes with a null list. The add methods
                                // rely on that rule to call Init again.
                                m_aEventSinkHelpers = null;
                            }
                            break;
                        }
                    }
                }
            }
            finally { System.Threading.Monitor.Exit(this); }
        }

        /// <summary>
        /// Subscribes a help handler in the same way as add_click: one new helper and one Advise
        /// per call, with the delegate stored in the help field.
        /// </summary>
        public void add_help(_RevisionPreviewEvents_helpEventHandler p)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                // This check is shared with every other add method, so a help subscription can be
                // the one that creates the connection that later click or paint subscriptions
                // reuse.
                if (null == m_ConnectionPoint) { Init(); }
                var tmp = new _RevisionPreviewEvents_SinkHelper();
                int cookie = 0;
                m_ConnectionPoint.Advise(tmp, out cookie);
                tmp.m_dwCookie = cookie;
                // Only the help field is set. The helper's other delegate fields stay null, so the
                // remove methods for other kinds skip it.
                tmp.m_helpDelegate = p;
                m_aEventSinkHelpers.Add(tmp);
            }
            finally { System.Threading.Monitor.Exit(this); }
        }

        /// <summary>
        /// Removes the first helper whose help delegate equals p, unadvises it, and releases the
        /// connection when it was the last helper of any kind.
        /// </summary>
        public void remove_help(_RevisionPreviewEvents_helpEventHandler p)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if (null != m_aEventSinkHelpers)
                {
                    int count = m_aEventSinkHelpers.Count;
                    for (int index = 0; index < count; index++)
                    {
                        var tmp = (_RevisionPreviewEvents_SinkHelper)m_aEventSinkHelpers[index];
                        if (null != tmp.m_helpDelegate
                            && tmp.m_helpDelegate.Equals(p))
                        {
                            m_aEventSinkHelpers.RemoveAt(index);
                            m_ConnectionPoint.Unadvise(tmp.m_dwCookie);
                            // The teardown check counts helpers of every kind, not just help
                            // helpers, so one remaining click helper keeps the connection open.
                            if (1 >= count)
                            {
                                Marshal.ReleaseComObject(m_ConnectionPoint);
                                m_ConnectionPoint = null;
                                m_aEventSinkHelpers = null;
                            }
                            break;
                        }
                    }
                }
            }
            finally { System.Threading.Monitor.Exit(this); }
        }
        /// <summary>
        /// Subscribes a move handler. Each call gets its own cookie, so two adds of the same
        /// delegate give two cookies and two list entries.
        /// </summary>
        public void add_move(_RevisionPreviewEvents_moveEventHandler p)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if (null == m_ConnectionPoint) { Init(); }
                var tmp = new _RevisionPreviewEvents_SinkHelper();
                int cookie = 0;
                m_ConnectionPoint.Advise(tmp, out cookie);
                tmp.m_dwCookie = cookie;
                tmp.m_moveDelegate = p;
                m_aEventSinkHelpers.Add(tmp);
            }
            finally { System.Threading.Monitor.Exit(this); }
        }

        /// <summary>
        /// Removes one move subscription by matching the move field. The list keeps the order of
        /// the adds, so the earliest matching add is removed first.
        /// </summary>
        public void remove_move(_RevisionPreviewEvents_moveEventHandler p)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if (null != m_aEventSinkHelpers)
                {
                    int count = m_aEventSinkHelpers.Count;
                    for (int index = 0; index < count; index++)
                    {
                        var tmp = (_RevisionPreviewEvents_SinkHelper)m_aEventSinkHelpers[index];
                        if (null != tmp.m_moveDelegate
                            && tmp.m_moveDelegate.Equals(p))
                        {
                            m_aEventSinkHelpers.RemoveAt(index);
                            // Unadvise uses the cookie from the matching add_move call; every add
                            // received its own cookie.
                            m_ConnectionPoint.Unadvise(tmp.m_dwCookie);
                            if (1 >= count)
                            {
                                Marshal.ReleaseComObject(m_ConnectionPoint);
                                m_ConnectionPoint = null;
                                m_aEventSinkHelpers = null;
                            }
                            break;
                        }
                    }
                }
            }
            finally { System.Threading.Monitor.Exit(this); }
        }

        /// <summary>
        /// Subscribes a key-up handler through a new sink helper advised on the shared connection
        /// point.
        /// </summary>
        public void add_keyUp(_RevisionPreviewEvents_keyUpEventHandler p)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if (null == m_ConnectionPoint) { Init(); }
                var tmp = new _RevisionPreviewEvents_SinkHelper();
                int cookie = 0;
                m_ConnectionPoint.Advise(tmp, out cookie);
                tmp.m_dwCookie = cookie;
                tmp.m_keyUpDelegate = p;
                m_aEventSinkHelpers.Add(tmp);
            }
            finally { System.Threading.Monitor.Exit(this); }
        }

        /// <summary>
        /// Removes the first key-up subscription whose delegate equals p. A null p matches nothing,
        /// because the check requires a non-null stored delegate.
        /// </summary>
        public void remove_keyUp(_RevisionPreviewEvents_keyUpEventHandler p)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if (null != m_aEventSinkHelpers)
                {
                    int count = m_aEventSinkHelpers.Count;
                    for (int index = 0; index < count; index++)
                    {
                        var tmp = (_RevisionPreviewEvents_SinkHelper)m_aEventSinkHelpers[index];
                        if (null != tmp.m_keyUpDelegate
                            && tmp.m_keyUpDelegate.Equals(p))
                        {
                            m_aEventSinkHelpers.RemoveAt(index);
                            m_ConnectionPoint.Unadvise(tmp.m_dwCookie);
                            // For example, if three helpers exist, count is 3 here and the
                            // connection stays open with two helpers left.
                            if (1 >= count)
                            {
                                Marshal.ReleaseComObject(m_ConnectionPoint);
                                m_ConnectionPoint = null;
                                m_aEventSinkHelpers = null;
                            }
                            break;
                        }
                    }
                }
            }
            finally { System.Threading.Monitor.Exit(this); }
        }

        /// <summary>
        /// Subscribes a paint handler. Like the other adds, it creates the connection on first use
        /// and appends one helper.
        /// </summary>
        public void add_paint(_RevisionPreviewEvents_paintEventHandler p)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if (null == m_ConnectionPoint) { Init(); }
                var tmp = new _RevisionPreviewEvents_SinkHelper();
                int cookie = 0;
                m_ConnectionPoint.Advise(tmp, out cookie);
                tmp.m_dwCookie = cookie;
                tmp.m_paintDelegate = p;
                m_aEventSinkHelpers.Add(tmp);
            }
            finally { System.Threading.Monitor.Exit(this); }
        }

        /// <summary>
        /// Removes one paint subscription, leaving the helpers of every other kind untouched.
        /// </summary>
        public void remove_paint(_RevisionPreviewEvents_paintEventHandler p)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if (null != m_aEventSinkHelpers)
                {
                    int count = m_aEventSinkHelpers.Count;
                    for (int index = 0; index < count; index++)
                    {
                        var tmp = (_RevisionPreviewEvents_SinkHelper)m_aEventSinkHelpers[index];
                        if (null != tmp.m_paintDelegate
                            && tmp.m_paintDelegate.Equals(p))
                        {
                            m_aEventSinkHelpers.RemoveAt(index);
                            m_ConnectionPoint.Unadvise(tmp.m_dwCookie);
                            // The connection is released only when this removal empties the whole
                            // list.
                            if (1 >= count)
                            {
                                Marshal.ReleaseComObject(m_ConnectionPoint);
                                m_ConnectionPoint = null;
                                m_aEventSinkHelpers = null;
                            }
                            break;
                        }
                    }
                }
            }
            finally { System.Threading.Monitor.Exit(this); }
        }

        /// <summary>
        /// Subscribes a key-down handler by storing p in the key-down field of a newly advised
        /// helper.
        /// </summary>
        public void add_keyDown(_RevisionPreviewEvents_keyDownEventHandler p)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if (null == m_ConnectionPoint) { Init(); }
                var tmp = new _RevisionPreviewEvents_SinkHelper();
                int cookie = 0;
                m_ConnectionPoint.Advise(tmp, out cookie);
                tmp.m_dwCookie = cookie;
                tmp.m_keyDownDelegate = p;
                m_aEventSinkHelpers.Add(tmp);
            }
            finally { System.Threading.Monitor.Exit(this); }
        }

        /// <summary>
        /// Removes the first key-down subscription equal to p, or does nothing if none exists.
        /// </summary>
        public void remove_keyDown(_RevisionPreviewEvents_keyDownEventHandler p)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if (null != m_aEventSinkHelpers)
                {
                    int count = m_aEventSinkHelpers.Count;
                    for (int index = 0; index < count; index++)
                    {
                        var tmp = (_RevisionPreviewEvents_SinkHelper)m_aEventSinkHelpers[index];
                        if (null != tmp.m_keyDownDelegate
                            && tmp.m_keyDownDelegate.Equals(p))
                        {
                            m_aEventSinkHelpers.RemoveAt(index);
                            m_ConnectionPoint.Unadvise(tmp.m_dwCookie);
                            if (1 >= count)
                            {
                                Marshal.ReleaseComObject(m_ConnectionPoint);
                                m_ConnectionPoint = null;
                                m_aEventSinkHelpers = null;
                            }
                            break;
                        }
                    }
                }
            }
            finally { System.Threading.Monitor.Exit(this); }
        }

        /// <summary>
        /// Subscribes a double-click handler with its own helper and cookie, separate from any
        /// click helper.
        /// </summary>
        public void add_doubleClick(_RevisionPreviewEvents_doubleClickEventHandler p)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if (null == m_ConnectionPoint) { Init(); }
                var tmp = new _RevisionPreviewEvents_SinkHelper();
                int cookie = 0;
                m_ConnectionPoint.Advise(tmp, out cookie);
                tmp.m_dwCookie = cookie;
                tmp.m_doubleClickDelegate = p;
                m_aEventSinkHelpers.Add(tmp);
            }
            finally { System.Threading.Monitor.Exit(this); }
        }

        /// <summary>
        /// Removes one double-click subscription. A plain click helper never matches, because its
        /// double-click field is null.
        /// </summary>
        public void remove_doubleClick(_RevisionPreviewEvents_doubleClickEventHandler p)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if (null != m_aEventSinkHelpers)
                {
                    int count = m_aEventSinkHelpers.Count;
                    for (int index = 0; index < count; index++)
                    {
                        var tmp = (_RevisionPreviewEvents_SinkHelper)m_aEventSinkHelpers[index];
                        if (null != tmp.m_doubleClickDelegate
                            && tmp.m_doubleClickDelegate.Equals(p))
                        {
                            m_aEventSinkHelpers.RemoveAt(index);
                            m_ConnectionPoint.Unadvise(tmp.m_dwCookie);
                            if (1 >= count)
                            {
                                Marshal.ReleaseComObject(m_ConnectionPoint);
                                m_ConnectionPoint = null;
                                m_aEventSinkHelpers = null;
                            }
                            break;
                        }
                    }
                }
            }
            finally { System.Threading.Monitor.Exit(this); }
        }
        /// <summary>
        /// Subscribes a layout handler through a new helper on the shared connection point.
        /// </summary>
        public void add_layout(_RevisionPreviewEvents_layoutEventHandler p)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if (null == m_ConnectionPoint) { Init(); }
                var tmp = new _RevisionPreviewEvents_SinkHelper();
                int cookie = 0;
                m_ConnectionPoint.Advise(tmp, out cookie);
                tmp.m_dwCookie = cookie;
                tmp.m_layoutDelegate = p;
                m_aEventSinkHelpers.Add(tmp);
            }
            finally { System.Threading.Monitor.Exit(this); }
        }

        /// <summary>
        /// Removes the first layout subscription equal to p and unadvises its cookie.
        /// </summary>
        public void remove_layout(_RevisionPreviewEvents_layoutEventHandler p)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if (null != m_aEventSinkHelpers)
                {
                    int count = m_aEventSinkHelpers.Count;
                    for (int index = 0; index < count; index++)
                    {
                        var tmp = (_RevisionPreviewEvents_SinkHelper)m_aEventSinkHelpers[index];
                        if (null != tmp.m_layoutDelegate
                            && tmp.m_layoutDelegate.Equals(p))
                        {
                            m_aEventSinkHelpers.RemoveAt(index);
                            m_ConnectionPoint.Unadvise(tmp.m_dwCookie);
                            // A list that held only this layout helper is now empty, so the
                            // connection point is released and both fields are cleared.
                            if (1 >= count)
                            {
                                Marshal.ReleaseComObject(m_ConnectionPoint);
                                m_ConnectionPoint = null;
                                m_aEventSinkHelpers = null;
                            }
                            break;
                        }
                    }
                }
            }
            finally { System.Threading.Monitor.Exit(this); }
        }

        /// <summary>
        /// Subscribes a mouse-down handler. The lock is released in finally even if Init or Advise
        /// throws.
        /// </summary>
        public void add_mouseDown(_RevisionPreviewEvents_mouseDownEventHandler p)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if (null == m_ConnectionPoint) { Init(); }
                var tmp = new _RevisionPreviewEvents_SinkHelper();
                int cookie = 0;
                m_ConnectionPoint.Advise(tmp, out cookie);
                tmp.m_dwCookie = cookie;
                tmp.m_mouseDownDelegate = p;
                m_aEventSinkHelpers.Add(tmp);
            }
            finally { System.Threading.Monitor.Exit(this); }
        }

        /// <summary>
        /// Removes one mouse-down subscription equal to p.
        /// </summary>
        public void remove_mouseDown(_RevisionPreviewEvents_mouseDownEventHandler p)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if (null != m_aEventSinkHelpers)
                {
                    int count = m_aEventSinkHelpers.Count;
                    for (int index = 0; index < count; index++)
                    {
                        var tmp = (_RevisionPreviewEvents_SinkHelper)m_aEventSinkHelpers[index];
                        if (null != tmp.m_mouseDownDelegate
                            && tmp.m_mouseDownDelegate.Equals(p))
                        {
                            m_aEventSinkHelpers.RemoveAt(index);
                            m_ConnectionPoint.Unadvise(tmp.m_dwCookie);
                            if (1 >= count)
                            {
                                Marshal.ReleaseComObject(m_ConnectionPoint);
                                m_ConnectionPoint = null;
                                m_aEventSinkHelpers = null;
                            }
                            break;
                        }
                    }
                }
            }
            finally { System.Threading.Monitor.Exit(this); }
        }

        /// <summary>
        /// Subscribes a mouse-move handler. Since each add is a separate COM registration, many
        /// mouse-move handlers mean many callbacks from the source for each move.
        /// </summary>
        public void add_mouseMove(_RevisionPreviewEvents_mouseMoveEventHandler p)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if (null == m_ConnectionPoint) { Init(); }
                var tmp = new _RevisionPreviewEvents_SinkHelper();
                int cookie = 0;
                m_ConnectionPoint.Advise(tmp, out cookie);
                tmp.m_dwCookie = cookie;
                tmp.m_mouseMoveDelegate = p;
                m_aEventSinkHelpers.Add(tmp);
            }
            finally { System.Threading.Monitor.Exit(this); }
        }

        /// <summary>
        /// Removes the first mouse-move subscription equal to p.
        /// </summary>
        public void remove_mouseMove(_RevisionPreviewEvents_mouseMoveEventHandler p)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if (null != m_aEventSinkHelpers)
                {
                    int count = m_aEventSinkHelpers.Count;
                    for (int index = 0; index < count; index++)
                    {
                        var tmp = (_RevisionPreviewEvents_SinkHelper)m_aEventSinkHelpers[index];
                        if (null != tmp.m_mouseMoveDelegate
                            && tmp.m_mouseMoveDelegate.Equals(p))
                        {
                            m_aEventSinkHelpers.RemoveAt(index);
                            m_ConnectionPoint.Unadvise(tmp.m_dwCookie);
                            if (1 >= count)
                            {
                                Marshal.ReleaseComObject(m_ConnectionPoint);
                                m_ConnectionPoint = null;
                                m_aEventSinkHelpers = null;
                            }
                            break;
                        }
                    }
                }
            }
            finally { System.Threading.Monitor.Exit(this); }
        }

        /// <summary>
        /// Subscribes a key-press handler by storing it on a newly advised helper.
        /// </summary>
        public void add_keyPress(_RevisionPreviewEvents_keyPressEventHandler p)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if (null == m_ConnectionPoint) { Init(); }
                var tmp = new _RevisionPreviewEvents_SinkHelper();
                int cookie = 0;
                m_ConnectionPoint.Advise(tmp, out cookie);
                tmp.m_dwCookie = cookie;
                tmp.m_keyPressDelegate = p;
                m_aEventSinkHelpers.Add(tmp);
            }
            finally { System.Threading.Monitor.Exit(this); }
        }

        /// <summary>
        /// Removes one key-press subscription, and tears down the connection when it was the only
        /// helper left.
        /// </summary>
        public void remove_keyPress(_RevisionPreviewEvents_keyPressEventHandler p)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if (null != m_aEventSinkHelpers)
                {
                    int count = m_aEventSinkHelpers.Count;
                    for (int index = 0; index < count; index++)
                    {
                        var tmp = (_RevisionPreviewEvents_SinkHelper)m_aEventSinkHelpers[index];
                        if (null != tmp.m_keyPressDelegate
                            && tmp.m_keyPressDelegate.Equals(p))
                        {
                            m_aEventSinkHelpers.RemoveAt(index);
                            m_ConnectionPoint.Unadvise(tmp.m_dwCookie);
                            if (1 >= count)
                            {
                                Marshal.ReleaseComObject(m_ConnectionPoint);
                                m_ConnectionPoint = null;
                                m_aEventSinkHelpers = null;
                            }
                            break;
                        }
                    }
                }
            }
            finally { System.Threading.Monitor.Exit(this); }
        }

        /// <summary>
        /// Subscribes a resize handler through a new helper and cookie.
        /// </summary>
        public void add_resize(_RevisionPreviewEvents_resizeEventHandler p)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if (null == m_ConnectionPoint) { Init(); }
                var tmp = new _RevisionPreviewEvents_SinkHelper();
                int cookie = 0;
                m_ConnectionPoint.Advise(tmp, out cookie);
                tmp.m_dwCookie = cookie;
                tmp.m_resizeDelegate = p;
                m_aEventSinkHelpers.Add(tmp);
            }
            finally { System.Threading.Monitor.Exit(this); }
        }

        /// <summary>
        /// Removes the first resize subscription equal to p.
        /// </summary>
        public void remove_resize(_RevisionPreviewEvents_resizeEventHandler p)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if (null != m_aEventSinkHelpers)
                {
                    int count = m_aEventSinkHelpers.Count;
                    for (int index = 0; index < count; index++)
                    {
                        var tmp = (_RevisionPreviewEvents_SinkHelper)m_aEventSinkHelpers[index];
                        if (null != tmp.m_resizeDelegate
                            && tmp.m_resizeDelegate.Equals(p))
                        {
                            m_aEventSinkHelpers.RemoveAt(index);
                            m_ConnectionPoint.Unadvise(tmp.m_dwCookie);
                            if (1 >= count)
                            {
                                Marshal.ReleaseComObject(m_ConnectionPoint);
                                m_ConnectionPoint = null;
                                m_aEventSinkHelpers = null;
                            }
                            break;
                        }
                    }
                }
            }
            finally { System.Threading.Monitor.Exit(this); }
        }
        /// <summary>
        /// Subscribes a mouse-enter handler on the shared connection point.
        /// </summary>
        public void add_mouseEnter(_RevisionPreviewEvents_mouseEnterEventHandler p)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if (null == m_ConnectionPoint) { Init(); }
                var tmp = new _RevisionPreviewEvents_SinkHelper();
                int cookie = 0;
                m_ConnectionPoint.Advise(tmp, out cookie);
                tmp.m_dwCookie = cookie;
                tmp.m_mouseEnterDelegate = p;
                m_aEventSinkHelpers.Add(tmp);
            }
            finally { System.Threading.Monitor.Exit(this); }
        }

        /// <summary>
        /// Removes one mouse-enter subscription equal to p.
        /// </summary>
        public void remove_mouseEnter(_RevisionPreviewEvents_mouseEnterEventHandler p)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if (null != m_aEventSinkHelpers)
                {
                    int count = m_aEventSinkHelpers.Count;
                    for (int index = 0; index < count; index++)
                    {
                        var tmp = (_RevisionPreviewEvents_SinkHelper)m_aEventSinkHelpers[index];
                        if (null != tmp.m_mouseEnterDelegate
                            && tmp.m_mouseEnterDelegate.Equals(p))
                        {
                            m_aEventSinkHelpers.RemoveAt(index);
                            m_ConnectionPoint.Unadvise(tmp.m_dwCookie);
                            if (1 >= count)
                            {
                                Marshal.ReleaseComObject(m_ConnectionPoint);
                                m_ConnectionPoint = null;
                                m_aEventSinkHelpers = null;
                            }
                            break;
                        }
                    }
                }
            }
            finally { System.Threading.Monitor.Exit(this); }
        }

        /// <summary>
        /// Subscribes a mouse-leave handler on the shared connection point.
        /// </summary>
        public void add_mouseLeave(_RevisionPreviewEvents_mouseLeaveEventHandler p)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if (null == m_ConnectionPoint) { Init(); }
                var tmp = new _RevisionPreviewEvents_SinkHelper();
                int cookie = 0;
                m_ConnectionPoint.Advise(tmp, out cookie);
                tmp.m_dwCookie = cookie;
                tmp.m_mouseLeaveDelegate = p;
                m_aEventSinkHelpers.Add(tmp);
            }
            finally { System.Threading.Monitor.Exit(this); }
        }

        /// <summary>
        /// Removes one mouse-leave subscription equal to p.
        /// </summary>
        public void remove_mouseLeave(_RevisionPreviewEvents_mouseLeaveEventHandler p)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if (null != m_aEventSinkHelpers)
                {
                    int count = m_aEventSinkHelpers.Count;
                    for (int index = 0; index < count; index++)
                    {
                        var tmp = (_RevisionPreviewEvents_SinkHelper)m_aEventSinkHelpers[index];
                        if (null != tmp.m_mouseLeaveDelegate
                            && tmp.m_mouseLeaveDelegate.Equals(p))
                        {
                            m_aEventSinkHelpers.RemoveAt(index);
                            m_ConnectionPoint.Unadvise(tmp.m_dwCookie);
                            if (1 >= count)
                            {
                                Marshal.ReleaseComObject(m_ConnectionPoint);
                                m_ConnectionPoint = null;
                                m_aEventSinkHelpers = null;
                            }
                            break;
                        }
                    }
                }
            }
            finally { System.Threading.Monitor.Exit(this); }
        }

        /// <summary>
        /// Subscribes a mouse-wheel handler with its own helper and cookie.
        /// </summary>
        public void add_mouseWheel(_RevisionPreviewEvents_mouseWheelEventHandler p)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if (null == m_ConnectionPoint) { Init(); }
                var tmp = new _RevisionPreviewEvents_SinkHelper();
                int cookie = 0;
                m_ConnectionPoint.Advise(tmp, out cookie);
                tmp.m_dwCookie = cookie;
                tmp.m_mouseWheelDelegate = p;
                m_aEventSinkHelpers.Add(tmp);
            }
            finally { System.Threading.Monitor.Exit(this); }
        }

        /// <summary>
        /// Removes the first mouse-wheel subscription equal to p.
        /// </summary>
        public void remove_mouseWheel(_RevisionPreviewEvents_mouseWheelEventHandler p)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if (null != m_aEventSinkHelpers)
                {
                    int count = m_aEventSinkHelpers.Count;
                    for (int index = 0; index < count; index++)
                    {
                        var tmp = (_RevisionPreviewEvents_SinkHelper)m_aEventSinkHelpers[index];
                        if (null != tmp.m_mouseWheelDelegate
                            && tmp.m_mouseWheelDelegate.Equals(p))
                        {
                            m_aEventSinkHelpers.RemoveAt(index);
                            m_ConnectionPoint.Unadvise(tmp.m_dwCookie);
                            if (1 >= count)
                            {
                                Marshal.ReleaseComObject(m_ConnectionPoint);
                                m_ConnectionPoint = null;
                                m_aEventSinkHelpers = null;
                            }
                            break;
                        }
                    }
                }
            }
            finally { System.Threading.Monitor.Exit(this); }
        }

        /// <summary>
        /// Subscribes a mouse-up handler. It follows the same path as every other add: Init on
        /// first use, then Advise, then record the cookie and add the helper to the list.
        /// </summary>
        public void add_mouseUp(_RevisionPreviewEvents_mouseUpEventHandler p)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if (null == m_ConnectionPoint) { Init(); }
                var tmp = new _RevisionPreviewEvents_SinkHelper();
                int cookie = 0;
                m_ConnectionPoint.Advise(tmp, out cookie);
                tmp.m_dwCookie = cookie;
                tmp.m_mouseUpDelegate = p;
                m_aEventSinkHelpers.Add(tmp);
            }
            finally { System.Threading.Monitor.Exit(this); }
        }

        /// <summary>
        /// Removes one mouse-up subscription equal to p and unadvises its cookie.
        /// </summary>
        public void remove_mouseUp(_RevisionPreviewEvents_mouseUpEventHandler p)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if (null != m_aEventSinkHelpers)
                {
                    int count = m_aEventSinkHelpers.Count;
                    for (int index = 0; index < count; index++)
                    {
                        var tmp = (_RevisionPreviewEvents_SinkHelper)m_aEventSinkHelpers[index];
                        if (null != tmp.m_mouseUpDelegate
                            && tmp.m_mouseUpDelegate.Equals(p))
                        {
                            m_aEventSinkHelpers.RemoveAt(index);
                            m_ConnectionPoint.Unadvise(tmp.m_dwCookie);
                            if (1 >= count)
                            {
                                Marshal.ReleaseComObject(m_ConnectionPoint);
                                m_ConnectionPoint = null;
                                m_aEventSinkHelpers = null;
                            }
                            break;
                        }
                    }
                }
            }
            finally { System.Threading.Monitor.Exit(this); }
        }

        /// <summary>
        /// Only stores the container; no connection point is looked up until the first add. The
        /// cast queries the object for IConnectionPointContainer and throws InvalidCastException if
        /// the object does not implement it.
        /// </summary>
        public _RevisionPreviewEvents_EventProvider(object container)
        {
            m_ConnectionPointContainer = (System.Runtime.InteropServices.ComTypes.IConnectionPointContainer)container;
        }

        /// <summary>
        /// Runs Cleanup for cleanup, then tells the garbage collector not to call this object's
        /// finalizer, so the cleanup is not done a second time. If Cleanup throws, finalization is
        /// not suppressed.
        /// </summary>
        public void Dispose()
        {
            Cleanup();
            System.GC.SuppressFinalize(this);
        }
    } // class _RevisionPreviewEvents_EventProvider
} // namespace EvviZa
