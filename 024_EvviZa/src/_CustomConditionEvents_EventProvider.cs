/*
 * Subscribes .NET delegates to a COM object's outgoing event interface, giving every added handler
 * its own sink helper with its own cookie. The constructor stores the connection point container;
 * the first add of any event kind calls Init, which finds the connection point and starts the sink
 * list. Each add advises a new sink and records it, and each remove finds the first matching sink,
 * unadvises it by cookie and drops it. When the last sink goes, the connection point is released
 * and both fields return to null, so the next add connects again. All adds and removes lock on the
 * instance, so the shared fields change one call at a time.
 */
namespace EvviZa
{
    using System.Collections;
    using System.Runtime.InteropServices;
    using System.Runtime.InteropServices.ComTypes;
    using System.Threading;
    using System;


    /// <summary>
    /// Hidden from COM. The add_/remove_ pairs implement _CustomConditionEvents_Event, and all of
    /// them share the three fields below. The connection point and the sink list are both null or
    /// both set, except inside Init, and every entry in the list has been advised and not yet
    /// unadvised.
    /// </summary>
    [ComVisible(false)]
    internal sealed partial class _CustomConditionEvents_EventProvider : _CustomConditionEvents_Event, IDisposable
    {
        /// <summary>
        /// Set only by the constructor and read only by Init to find the connection point. This
        /// class never releases it.
        /// </summary>
        private IConnectionPointContainer m_ConnectionPointContainer;

        /// <summary>
        /// Holds one sink helper per successful add, in the order they were added. It is null
        /// before the first add and again after the last removal. In each entry only the delegate
        /// field of one event kind is set, and that is what each remove method uses to skip sinks
        /// of other kinds.
        /// </summary>
        private ArrayList m_aEventSinkHelpers;

        /// <summary>
        /// A null value is the "nothing subscribed" state. Every add method tests it to decide
        /// whether to call Init, and the remove that takes out the last sink sets it back to null.
        /// </summary>
        private IConnectionPoint m_ConnectionPoint;


        /// <summary>
        /// Connects lazily. Callers invoke it only under the instance lock and only when the
        /// connection point is null, which is true before the first add and after the last removal.
        /// Either way the sink list is already null, so replacing it with a new empty list drops
        /// nothing.
        /// </summary>
        private void Init()
        {
            // Names the outgoing event interface whose connection point the container is asked
            // for. The Guid byte-array constructor needs exactly 16 bytes.
            Guid g = new Guid(new byte[] { 0xf1, 0x91, 120, 0xcf, 0x9a, 0xd4, 6, 0x45, 0xbc, 0xec, 0x2f, 220, 0x44, 0xd6, 0x25, 0xa7 });
            // The interface id goes by reference, as the interop signature declares. A failing
            // HRESULT surfaces as an exception before either field is assigned, so the object
            // stays unconnected and the next add simply tries Init again.
            this.m_ConnectionPointContainer.FindConnectionPoint(ref g, out IConnectionPoint point);
            this.m_ConnectionPoint = point;
            // Starts empty. The caller adds the first sink right after this, once Advise has
            // succeeded.
            this.m_aEventSinkHelpers = new ArrayList();
        }

        /// <summary>
        /// Subscribes a click handler through its own sink rather than sharing one sink per event.
        /// Adding the same delegate twice therefore advises two sinks with two cookies, and it
        /// takes two remove_click calls to take both away.
        /// </summary>
        public void add_click(_CustomConditionEvents_clickEventHandler handler)
        {
            // Locking the instance serializes this call with every other add and remove. The lazy
            // Init, the Advise and the list change therefore cannot interleave with a concurrent
            // removal that nulls the fields.
            Monitor.Enter(this);
            try
            {
                // A null connection point means either no handler was ever added or the last one
                // was removed. Both cases need a fresh lookup.
                if (this.m_ConnectionPoint == null)
                {
                    this.Init();
                }
                _CustomConditionEvents_SinkHelper item = new _CustomConditionEvents_SinkHelper();
                // Advise hands the new sink to the COM object and writes the returned cookie into
                // the helper, and a later Unadvise needs that cookie. If Advise throws, the sink
                // never reaches the list and the finally block still releases the lock.
                this.m_ConnectionPoint.Advise(item, out item.m_dwCookie);
                // Only the click field is set on this helper. That single non-null field is what
                // lets remove_click find it and lets the other remove methods skip it.
                item.m_clickDelegate = handler;
                this.m_aEventSinkHelpers.Add(item);
            }
            finally
            {
                // Runs even when Init or Advise throws, so a failed subscription never leaves the
                // instance locked.
                Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Removes at most one sink per call: the first one, in add order, whose click delegate
        /// equals the handler. Delegate equality compares target and method, so an equal delegate
        /// built later also matches. A handler that was never added, or was already removed, leaves
        /// everything unchanged.
        /// </summary>
        public void remove_click(_CustomConditionEvents_clickEventHandler handler)
        {
            Monitor.Enter(this);
            try
            {
                // A null list means nothing is subscribed. The method then returns without calling
                // Init, so removing before any add is harmless.
                if (this.m_aEventSinkHelpers != null)
                {
                    // The count is read once, before any removal. It bounds the scan and also
                    // tells whether the sink being removed was the last one.
                    int count = this.m_aEventSinkHelpers.Count;
                    int index = 0;
                    // Skips the scan when the list exists but is empty, so the first list access
                    // below never reads index 0 of an empty list.
                    if (0 < count)
                    {
                        while (true)
                        {
                            // The cast always holds, because only the add methods put entries in
                            // this list and they put only sink helpers there.
                            _CustomConditionEvents_SinkHelper helper = (_CustomConditionEvents_SinkHelper) this.m_aEventSinkHelpers[index];
                            // Sinks created for other event kinds have a null click field, so the
                            // null check passes over them before Equals is called.
                            if ((helper.m_clickDelegate != null) && helper.m_clickDelegate.Equals(handler))
                            {
                                // The entry leaves the list first. Unadvise then uses the cookie
                                // saved at add time to stop the connection point from calling this
                                // sink.
                                this.m_aEventSinkHelpers.RemoveAt(index);
                                this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                                // The test compares the count taken before the removal. With three
                                // sinks the count is 3, two remain, and the connection stays. With
                                // one sink the count is 1, the list is now empty, and the branch
                                // disconnects.
                                if (count <= 1)
                                {
                                    // Releases this object's reference to the connection point.
                                    // Nulling both fields then restores the unconnected state, so
                                    // the next add goes through Init again.
                                    Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                    this.m_ConnectionPoint = null;
                                    this.m_aEventSinkHelpers = null;
                                    break;
                                }
                                // The call ends after the first match, even if more sinks hold an
                                // equal delegate.
                                break;
                            }
                            // Moves on to the next entry. Once the index reaches the count taken
                            // at the start, the scan ends with nothing changed.
                            index++;
                            if (index >= count)
                            {
                                break;
                            }
                        }
                    }
                }
            }
            finally
            {
                Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Follows the same pattern as the click subscription, but stores the handler in the
        /// helper's help field. A help handler and a click handler therefore always live in
        /// different sinks.
        /// </summary>
        public void add_help(_CustomConditionEvents_helpEventHandler handler)
        {
            Monitor.Enter(this);
            try
            {
                // The first subscription of any event kind connects, so a help handler added
                // before any click handler still triggers Init here.
                if (this.m_ConnectionPoint == null)
                {
                    this.Init();
                }
                _CustomConditionEvents_SinkHelper item = new _CustomConditionEvents_SinkHelper();
                // The cookie comes back through an out argument straight into the helper's field,
                // before the helper is stored anywhere.
                this.m_ConnectionPoint.Advise(item, out item.m_dwCookie);
                item.m_helpDelegate = handler;
                // The list gains an entry only after Advise has returned, so every stored sink
                // holds a valid cookie.
                this.m_aEventSinkHelpers.Add(item);
            }
            finally
            {
                Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Walks the list in add order. For example, with entries [click X, help H], the count is
        /// 2: at index 0 the help field is null and the entry is skipped, and at index 1 H matches
        /// and is removed and unadvised. Because 2 &gt; 1, the connection stays open with [click X]
        /// left.
        /// </summary>
        public void remove_help(_CustomConditionEvents_helpEventHandler handler)
        {
            Monitor.Enter(this);
            try
            {
                // Also null after every handler of every kind has been removed, not only before
                // the first add.
                if (this.m_aEventSinkHelpers != null)
                {
                    int count = this.m_aEventSinkHelpers.Count;
                    int index = 0;
                    if (0 < count)
                    {
                        while (true)
                        {
                            _CustomConditionEvents_SinkHelper helper = (_CustomConditionEvents_SinkHelper) this.m_aEventSinkHelpers[index];
                            // A help handler registered through a sink of another kind cannot
                            // exist, because each add sets only its own field.
                            if ((helper.m_helpDelegate != null) && helper.m_helpDelegate.Equals(handler))
                            {
                                this.m_aEventSinkHelpers.RemoveAt(index);
                                this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                                if (count <= 1)
                                {
                                    // Reached only when the removed sink was the sole entry.
                                    // Nothing remains to receive events, so the connection point
                                    // is released.
                                    Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                    this.m_ConnectionPoint = null;
                                    this.m_aEventSinkHelpers = null;
                                    break;
                                }
                                break;
                            }
                            index++;
                            if (index >= count)
                            {
                                break;
                            }
                        }
                    }
                }
            }
            finally
            {
                Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Subscribes a move handler in its own advised sink. Other event kinds and other move
        /// handlers are unaffected.
        /// </summary>
        public void add_move(_CustomConditionEvents_moveEventHandler handler)
        {
            Monitor.Enter(this);
            try
            {
                if (this.m_ConnectionPoint == null)
                {
                    // The same lazy connect shared by every add method. Whichever event kind comes
                    // first pays for the lookup.
                    this.Init();
                }
                _CustomConditionEvents_SinkHelper item = new _CustomConditionEvents_SinkHelper();
                this.m_ConnectionPoint.Advise(item, out item.m_dwCookie);
                // Setting the move field is what makes this sink visible to remove_move later.
                item.m_moveDelegate = handler;
                this.m_aEventSinkHelpers.Add(item);
            }
            finally
            {
                Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Unsubscribes the earliest move sink whose delegate equals the handler. Later duplicates
        /// stay advised until further calls.
        /// </summary>
        public void remove_move(_CustomConditionEvents_moveEventHandler handler)
        {
            Monitor.Enter(this);
            try
            {
                if (this.m_aEventSinkHelpers != null)
                {
                    // The count is taken before RemoveAt. After the removal it is one larger than
                    // the list's real size, which is why the last-sink test below checks it
                    // against 1.
                    int count = this.m_aEventSinkHelpers.Count;
                    int index = 0;
                    if (0 < count)
                    {
                        while (true)
                        {
                            _CustomConditionEvents_SinkHelper helper = (_CustomConditionEvents_SinkHelper) this.m_aEventSinkHelpers[index];
                            // Compares only the move field, so a sink that happens to share the
                            // same delegate under another event kind is never removed here.
                            if ((helper.m_moveDelegate != null) && helper.m_moveDelegate.Equals(handler))
                            {
                                this.m_aEventSinkHelpers.RemoveAt(index);
                                this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                                if (count <= 1)
                                {
                                    // After this the instance behaves as freshly constructed,
                                    // apart from the stored container.
                                    Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                    this.m_ConnectionPoint = null;
                                    this.m_aEventSinkHelpers = null;
                                    break;
                                }
                                break;
                            }
                            index++;
                            if (index >= count)
                            {
                                break;
                            }
                        }
                    }
                }
            }
            finally
            {
                Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Key-up subscription. Each call costs one Advise and one list entry, whatever handlers
        /// already exist.
        /// </summary>
        public void add_keyUp(_CustomConditionEvents_keyUpEventHandler handler)
        {
            Monitor.Enter(this);
            try
            {
                if (this.m_ConnectionPoint == null)
                {
                    this.Init();
                }
                _CustomConditionEvents_SinkHelper item = new _CustomConditionEvents_SinkHelper();
                // A failure here leaves the list and connection exactly as they were. The
                // connection point may, however, already have been created by Init just above.
                this.m_ConnectionPoint.Advise(item, out item.m_dwCookie);
                item.m_keyUpDelegate = handler;
                this.m_aEventSinkHelpers.Add(item);
            }
            finally
            {
                Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Scans linearly. With n sinks, a handler that matches nothing costs n comparisons and
        /// changes nothing.
        /// </summary>
        public void remove_keyUp(_CustomConditionEvents_keyUpEventHandler handler)
        {
            Monitor.Enter(this);
            try
            {
                if (this.m_aEventSinkHelpers != null)
                {
                    int count = this.m_aEventSinkHelpers.Count;
                    int index = 0;
                    if (0 < count)
                    {
                        while (true)
                        {
                            _CustomConditionEvents_SinkHelper helper = (_CustomConditionEvents_SinkHelper) this.m_aEventSinkHelpers[index];
                            // Sinks of every other kind have a null key-up field and are passed
                            // over.
                            if ((helper.m_keyUpDelegate != null) && helper.m_keyUpDelegate.Equals(handler))
                            {
                                this.m_aEventSinkHelpers.RemoveAt(index);
                                this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                                // The sink just removed was the only subscription, so the
                                // connection point has no sinks left and is given up.
                                if (count <= 1)
                                {
                                    Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                    this.m_ConnectionPoint = null;
                                    this.m_aEventSinkHelpers = null;
                                    break;
                                }
                                break;
                            }
                            index++;
                            if (index >= count)
                            {
                                break;
                            }
                        }
                    }
                }
            }
            finally
            {
                Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Paint subscription. Like every add, it runs entirely under the instance lock.
        /// </summary>
        public void add_paint(_CustomConditionEvents_paintEventHandler handler)
        {
            Monitor.Enter(this);
            try
            {
                if (this.m_ConnectionPoint == null)
                {
                    this.Init();
                }
                _CustomConditionEvents_SinkHelper item = new _CustomConditionEvents_SinkHelper();
                this.m_ConnectionPoint.Advise(item, out item.m_dwCookie);
                // Only the paint field carries the handler on this helper.
                item.m_paintDelegate = handler;
                this.m_aEventSinkHelpers.Add(item);
            }
            finally
            {
                Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Removes the first matching paint sink. For example, if handler P was added twice and
        /// then removed once, the earlier sink goes and the later one keeps its cookie and stays in
        /// the list.
        /// </summary>
        public void remove_paint(_CustomConditionEvents_paintEventHandler handler)
        {
            Monitor.Enter(this);
            try
            {
                if (this.m_aEventSinkHelpers != null)
                {
                    int count = this.m_aEventSinkHelpers.Count;
                    int index = 0;
                    if (0 < count)
                    {
                        while (true)
                        {
                            _CustomConditionEvents_SinkHelper helper = (_CustomConditionEvents_SinkHelper) this.m_aEventSinkHelpers[index];
                            // The null check comes first, so Equals is only ever called on a
                            // stored delegate.
                            if ((helper.m_paintDelegate != null) && helper.m_paintDelegate.Equals(handler))
                            {
                                this.m_aEventSinkHelpers.RemoveAt(index);
                                this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                                if (count <= 1)
                                {
                                    // The connection point is released and nulled only after its
                                    // final Unadvise, which uses it one last time.
                                    Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                    this.m_ConnectionPoint = null;
                                    this.m_aEventSinkHelpers = null;
                                    break;
                                }
                                break;
                            }
                            index++;
                            if (index >= count)
                            {
                                break;
                            }
                        }
                    }
                }
            }
            finally
            {
                Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Key-down subscription, handled exactly as the other adds: lazy connect, advise a new
        /// sink, then record it.
        /// </summary>
        public void add_keyDown(_CustomConditionEvents_keyDownEventHandler handler)
        {
            Monitor.Enter(this);
            try
            {
                if (this.m_ConnectionPoint == null)
                {
                    this.Init();
                }
                _CustomConditionEvents_SinkHelper item = new _CustomConditionEvents_SinkHelper();
                this.m_ConnectionPoint.Advise(item, out item.m_dwCookie);
                // Stored after Advise, so the helper is already connected when it receives its
                // handler.
                item.m_keyDownDelegate = handler;
                this.m_aEventSinkHelpers.Add(item);
            }
            finally
            {
                Monitor.Exit(this);
            }
        }

        /// <summary>
        /// A removal that finds the list null or nothing equal returns quietly.
        /// </summary>
        public void remove_keyDown(_CustomConditionEvents_keyDownEventHandler handler)
        {
            Monitor.Enter(this);
            try
            {
                if (this.m_aEventSinkHelpers != null)
                {
                    int count = this.m_aEventSinkHelpers.Count;
                    int index = 0;
                    if (0 < count)
                    {
                        while (true)
                        {
                            _CustomConditionEvents_SinkHelper helper = (_CustomConditionEvents_SinkHelper) this.m_aEventSinkHelpers[index];
                            // Matches by key-down field only. Duplicates are resolved in add
                            // order.
                            if ((helper.m_keyDownDelegate != null) && helper.m_keyDownDelegate.Equals(handler))
                            {
                                this.m_aEventSinkHelpers.RemoveAt(index);
                                this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                                // Example: when this was the sole remaining sink, the count was 1,
                                // so the list is now empty and the connection is torn down.
                                if (count <= 1)
                                {
                                    Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                    this.m_ConnectionPoint = null;
                                    this.m_aEventSinkHelpers = null;
                                    break;
                                }
                                break;
                            }
                            index++;
                            if (index >= count)
                            {
                                break;
                            }
                        }
                    }
                }
            }
            finally
            {
                Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Double-click subscription. It is independent of click subscriptions, since those use a
        /// different field of their own sinks.
        /// </summary>
        public void add_doubleClick(_CustomConditionEvents_doubleClickEventHandler handler)
        {
            Monitor.Enter(this);
            try
            {
                if (this.m_ConnectionPoint == null)
                {
                    this.Init();
                }
                _CustomConditionEvents_SinkHelper item = new _CustomConditionEvents_SinkHelper();
                this.m_ConnectionPoint.Advise(item, out item.m_dwCookie);
                // Setting the double-click field is what lets remove_doubleClick find this sink.
                item.m_doubleClickDelegate = handler;
                this.m_aEventSinkHelpers.Add(item);
            }
            finally
            {
                Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Takes out one double-click sink per call, unadvising it with the cookie saved when it
        /// was added.
        /// </summary>
        public void remove_doubleClick(_CustomConditionEvents_doubleClickEventHandler handler)
        {
            Monitor.Enter(this);
            try
            {
                if (this.m_aEventSinkHelpers != null)
                {
                    int count = this.m_aEventSinkHelpers.Count;
                    int index = 0;
                    if (0 < count)
                    {
                        while (true)
                        {
                            _CustomConditionEvents_SinkHelper helper = (_CustomConditionEvents_SinkHelper) this.m_aEventSinkHelpers[index];
                            // Click sinks leave the double-click field null and are skipped here.
                            if ((helper.m_doubleClickDelegate != null) && helper.m_doubleClickDelegate.Equals(handler))
                            {
                                this.m_aEventSinkHelpers.RemoveAt(index);
                                this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                                if (count <= 1)
                                {
                                    // The last sink of any kind, not only the last double-click
                                    // sink, triggers the release.
                                    Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                    this.m_ConnectionPoint = null;
                                    this.m_aEventSinkHelpers = null;
                                    break;
                                }
                                break;
                            }
                            index++;
                            if (index >= count)
                            {
                                break;
                            }
                        }
                    }
                }
            }
            finally
            {
                Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Layout subscription, following the shared add pattern.
        /// </summary>
        public void add_layout(_CustomConditionEvents_layoutEventHandler handler)
        {
            Monitor.Enter(this);
            try
            {
                if (this.m_ConnectionPoint == null)
                {
                    this.Init();
                }
                _CustomConditionEvents_SinkHelper item = new _CustomConditionEvents_SinkHelper();
                this.m_ConnectionPoint.Advise(item, out item.m_dwCookie);
                // Only the layout field is set. This single-field rule keeps the remove methods
                // from touching each other's sinks.
                item.m_layoutDelegate = handler;
                this.m_aEventSinkHelpers.Add(item);
            }
            finally
            {
                Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Unsubscribes one layout handler. If other sinks remain, the connection point stays
        /// shared by them.
        /// </summary>
        public void remove_layout(_CustomConditionEvents_layoutEventHandler handler)
        {
            Monitor.Enter(this);
            try
            {
                if (this.m_aEventSinkHelpers != null)
                {
                    int count = this.m_aEventSinkHelpers.Count;
                    int index = 0;
                    if (0 < count)
                    {
                        while (true)
                        {
                            _CustomConditionEvents_SinkHelper helper = (_CustomConditionEvents_SinkHelper) this.m_aEventSinkHelpers[index];
                            // A layout delegate only ever appears in a layout sink, so this check
                            // fully identifies the target.
                            if ((helper.m_layoutDelegate != null) && helper.m_layoutDelegate.Equals(handler))
                            {
                                this.m_aEventSinkHelpers.RemoveAt(index);
                                this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                                if (count <= 1)
                                {
                                    // The count was taken before the removal, so a value of 1
                                    // means the list is now empty.
                                    Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                    this.m_ConnectionPoint = null;
                                    this.m_aEventSinkHelpers = null;
                                    break;
                                }
                                break;
                            }
                            index++;
                            if (index >= count)
                            {
                                break;
                            }
                        }
                    }
                }
            }
            finally
            {
                Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Mouse-down subscription, with the same one-sink-per-handler rule.
        /// </summary>
        public void add_mouseDown(_CustomConditionEvents_mouseDownEventHandler handler)
        {
            Monitor.Enter(this);
            try
            {
                if (this.m_ConnectionPoint == null)
                {
                    this.Init();
                }
                _CustomConditionEvents_SinkHelper item = new _CustomConditionEvents_SinkHelper();
                this.m_ConnectionPoint.Advise(item, out item.m_dwCookie);
                // Only the mouse-down field is set on this sink.
                item.m_mouseDownDelegate = handler;
                this.m_aEventSinkHelpers.Add(item);
            }
            finally
            {
                Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Removes the first mouse-down sink whose delegate equals the handler and leaves any later
        /// equal ones in place.
        /// </summary>
        public void remove_mouseDown(_CustomConditionEvents_mouseDownEventHandler handler)
        {
            Monitor.Enter(this);
            try
            {
                if (this.m_aEventSinkHelpers != null)
                {
                    int count = this.m_aEventSinkHelpers.Count;
                    int index = 0;
                    if (0 < count)
                    {
                        while (true)
                        {
                            _CustomConditionEvents_SinkHelper helper = (_CustomConditionEvents_SinkHelper) this.m_aEventSinkHelpers[index];
                            // Passes over sinks of other kinds, whose mouse-down field is null.
                            if ((helper.m_mouseDownDelegate != null) && helper.m_mouseDownDelegate.Equals(handler))
                            {
                                this.m_aEventSinkHelpers.RemoveAt(index);
                                this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                                if (count <= 1)
                                {
                                    // Disconnects once nothing remains subscribed.
                                    Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                    this.m_ConnectionPoint = null;
                                    this.m_aEventSinkHelpers = null;
                                    break;
                                }
                                break;
                            }
                            index++;
                            if (index >= count)
                            {
                                break;
                            }
                        }
                    }
                }
            }
            finally
            {
                Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Mouse-move subscription. Each registration is its own sink and its own cookie.
        /// </summary>
        public void add_mouseMove(_CustomConditionEvents_mouseMoveEventHandler handler)
        {
            Monitor.Enter(this);
            try
            {
                if (this.m_ConnectionPoint == null)
                {
                    this.Init();
                }
                _CustomConditionEvents_SinkHelper item = new _CustomConditionEvents_SinkHelper();
                this.m_ConnectionPoint.Advise(item, out item.m_dwCookie);
                // The mouse-move field identifies this sink for later removal.
                item.m_mouseMoveDelegate = handler;
                this.m_aEventSinkHelpers.Add(item);
            }
            finally
            {
                Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Same search-and-unadvise scan as the other removes, keyed on the mouse-move field.
        /// </summary>
        public void remove_mouseMove(_CustomConditionEvents_mouseMoveEventHandler handler)
        {
            Monitor.Enter(this);
            try
            {
                if (this.m_aEventSinkHelpers != null)
                {
                    int count = this.m_aEventSinkHelpers.Count;
                    int index = 0;
                    if (0 < count)
                    {
                        while (true)
                        {
                            _CustomConditionEvents_SinkHelper helper = (_CustomConditionEvents_SinkHelper) this.m_aEventSinkHelpers[index];
                            // Delegate equality, not reference identity, decides the match.
                            if ((helper.m_mouseMoveDelegate != null) && helper.m_mouseMoveDelegate.Equals(handler))
                            {
                                this.m_aEventSinkHelpers.RemoveAt(index);
                                this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                                if (count <= 1)
                                {
                                    // After this, the next add of any kind starts over with Init.
                                    Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                    this.m_ConnectionPoint = null;
                                    this.m_aEventSinkHelpers = null;
                                    break;
                                }
                                break;
                            }
                            index++;
                            if (index >= count)
                            {
                                break;
                            }
                        }
                    }
                }
            }
            finally
            {
                Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Key-press subscription, run under the instance lock like the others.
        /// </summary>
        public void add_keyPress(_CustomConditionEvents_keyPressEventHandler handler)
        {
            Monitor.Enter(this);
            try
            {
                if (this.m_ConnectionPoint == null)
                {
                    this.Init();
                }
                _CustomConditionEvents_SinkHelper item = new _CustomConditionEvents_SinkHelper();
                this.m_ConnectionPoint.Advise(item, out item.m_dwCookie);
                // Only the key-press field is set.
                item.m_keyPressDelegate = handler;
                this.m_aEventSinkHelpers.Add(item);
            }
            finally
            {
                Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Removes one key-press sink. A handler that was never added leaves the list and the
        /// connection untouched.
        /// </summary>
        public void remove_keyPress(_CustomConditionEvents_keyPressEventHandler handler)
        {
            Monitor.Enter(this);
            try
            {
                if (this.m_aEventSinkHelpers != null)
                {
                    int count = this.m_aEventSinkHelpers.Count;
                    int index = 0;
                    if (0 < count)
                    {
                        while (true)
                        {
                            _CustomConditionEvents_SinkHelper helper = (_CustomConditionEvents_SinkHelper) this.m_aEventSinkHelpers[index];
                            // A null key-press field marks a sink of some other kind.
                            if ((helper.m_keyPressDelegate != null) && helper.m_keyPressDelegate.Equals(handler))
                            {
                                this.m_aEventSinkHelpers.RemoveAt(index);
                                this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                                if (count <= 1)
                                {
                                    // The last sink's removal releases the connection point and
                                    // resets both fields.
                                    Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                    this.m_ConnectionPoint = null;
                                    this.m_aEventSinkHelpers = null;
                                    break;
                                }
                                break;
                            }
                            index++;
                            if (index >= count)
                            {
                                break;
                            }
                        }
                    }
                }
            }
            finally
            {
                Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Resize subscription through a freshly advised sink.
        /// </summary>
        public void add_resize(_CustomConditionEvents_resizeEventHandler handler)
        {
            Monitor.Enter(this);
            try
            {
                if (this.m_ConnectionPoint == null)
                {
                    this.Init();
                }
                _CustomConditionEvents_SinkHelper item = new _CustomConditionEvents_SinkHelper();
                this.m_ConnectionPoint.Advise(item, out item.m_dwCookie);
                // The resize field carries the handler for this sink.
                item.m_resizeDelegate = handler;
                this.m_aEventSinkHelpers.Add(item);
            }
            finally
            {
                Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Scans in add order and stops at the first resize match.
        /// </summary>
        public void remove_resize(_CustomConditionEvents_resizeEventHandler handler)
        {
            Monitor.Enter(this);
            try
            {
                if (this.m_aEventSinkHelpers != null)
                {
                    int count = this.m_aEventSinkHelpers.Count;
                    int index = 0;
                    if (0 < count)
                    {
                        while (true)
                        {
                            _CustomConditionEvents_SinkHelper helper = (_CustomConditionEvents_SinkHelper) this.m_aEventSinkHelpers[index];
                            // Sinks created for other event kinds are skipped.
                            if ((helper.m_resizeDelegate != null) && helper.m_resizeDelegate.Equals(handler))
                            {
                                this.m_aEventSinkHelpers.RemoveAt(index);
                                this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                                if (count <= 1)
                                {
                                    // With the list empty, the connection point is let go.
                                    Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                    this.m_ConnectionPoint = null;
                                    this.m_aEventSinkHelpers = null;
                                    break;
                                }
                                break;
                            }
                            index++;
                            if (index >= count)
                            {
                                break;
                            }
                        }
                    }
                }
            }
            finally
            {
                Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Mouse-enter subscription. It is kept separate from mouse-leave by the field it sets.
        /// </summary>
        public void add_mouseEnter(_CustomConditionEvents_mouseEnterEventHandler handler)
        {
            Monitor.Enter(this);
            try
            {
                if (this.m_ConnectionPoint == null)
                {
                    this.Init();
                }
                _CustomConditionEvents_SinkHelper item = new _CustomConditionEvents_SinkHelper();
                this.m_ConnectionPoint.Advise(item, out item.m_dwCookie);
                // Only the mouse-enter field is filled.
                item.m_mouseEnterDelegate = handler;
                this.m_aEventSinkHelpers.Add(item);
            }
            finally
            {
                Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Removes one mouse-enter sink and its advise cookie.
        /// </summary>
        public void remove_mouseEnter(_CustomConditionEvents_mouseEnterEventHandler handler)
        {
            Monitor.Enter(this);
            try
            {
                if (this.m_aEventSinkHelpers != null)
                {
                    int count = this.m_aEventSinkHelpers.Count;
                    int index = 0;
                    if (0 < count)
                    {
                        while (true)
                        {
                            _CustomConditionEvents_SinkHelper helper = (_CustomConditionEvents_SinkHelper) this.m_aEventSinkHelpers[index];
                            // Equality on the mouse-enter field alone selects the sink.
                            if ((helper.m_mouseEnterDelegate != null) && helper.m_mouseEnterDelegate.Equals(handler))
                            {
                                this.m_aEventSinkHelpers.RemoveAt(index);
                                this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                                if (count <= 1)
                                {
                                    // Reached only when this was the final subscription.
                                    Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                    this.m_ConnectionPoint = null;
                                    this.m_aEventSinkHelpers = null;
                                    break;
                                }
                                break;
                            }
                            index++;
                            if (index >= count)
                            {
                                break;
                            }
                        }
                    }
                }
            }
            finally
            {
                Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Mouse-leave subscription, using the shared lazy-connect and advise steps.
        /// </summary>
        public void add_mouseLeave(_CustomConditionEvents_mouseLeaveEventHandler handler)
        {
            Monitor.Enter(this);
            try
            {
                if (this.m_ConnectionPoint == null)
                {
                    this.Init();
                }
                _CustomConditionEvents_SinkHelper item = new _CustomConditionEvents_SinkHelper();
                this.m_ConnectionPoint.Advise(item, out item.m_dwCookie);
                // Only the mouse-leave field is set on the new helper.
                item.m_mouseLeaveDelegate = handler;
                this.m_aEventSinkHelpers.Add(item);
            }
            finally
            {
                Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Removes the first mouse-leave sink whose delegate equals the handler.
        /// </summary>
        public void remove_mouseLeave(_CustomConditionEvents_mouseLeaveEventHandler handler)
        {
            Monitor.Enter(this);
            try
            {
                if (this.m_aEventSinkHelpers != null)
                {
                    int count = this.m_aEventSinkHelpers.Count;
                    int index = 0;
                    if (0 < count)
                    {
                        while (true)
                        {
                            _CustomConditionEvents_SinkHelper helper = (_CustomConditionEvents_SinkHelper) this.m_aEventSinkHelpers[index];
                            // Mouse-enter sinks leave this field null and are not confused with
                            // mouse-leave ones.
                            if ((helper.m_mouseLeaveDelegate != null) && helper.m_mouseLeaveDelegate.Equals(handler))
                            {
                                this.m_aEventSinkHelpers.RemoveAt(index);
                                this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                                if (count <= 1)
                                {
                                    // Disconnects when the list is emptied.
                                    Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                    this.m_ConnectionPoint = null;
                                    this.m_aEventSinkHelpers = null;
                                    break;
                                }
                                break;
                            }
                            index++;
                            if (index >= count)
                            {
                                break;
                            }
                        }
                    }
                }
            }
            finally
            {
                Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Mouse-wheel subscription, with one sink per call.
        /// </summary>
        public void add_mouseWheel(_CustomConditionEvents_mouseWheelEventHandler handler)
        {
            Monitor.Enter(this);
            try
            {
                if (this.m_ConnectionPoint == null)
                {
                    this.Init();
                }
                _CustomConditionEvents_SinkHelper item = new _CustomConditionEvents_SinkHelper();
                this.m_ConnectionPoint.Advise(item, out item.m_dwCookie);
                // The mouse-wheel field marks the sink for remove_mouseWheel.
                item.m_mouseWheelDelegate = handler;
                this.m_aEventSinkHelpers.Add(item);
            }
            finally
            {
                Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Same removal scan as the other event kinds, matched on the mouse-wheel field.
        /// </summary>
        public void remove_mouseWheel(_CustomConditionEvents_mouseWheelEventHandler handler)
        {
            Monitor.Enter(this);
            try
            {
                if (this.m_aEventSinkHelpers != null)
                {
                    int count = this.m_aEventSinkHelpers.Count;
                    int index = 0;
                    if (0 < count)
                    {
                        while (true)
                        {
                            _CustomConditionEvents_SinkHelper helper = (_CustomConditionEvents_SinkHelper) this.m_aEventSinkHelpers[index];
                            // Other kinds' sinks have a null mouse-wheel field and are skipped.
                            if ((helper.m_mouseWheelDelegate != null) && helper.m_mouseWheelDelegate.Equals(handler))
                            {
                                this.m_aEventSinkHelpers.RemoveAt(index);
                                this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                                if (count <= 1)
                                {
                                    // The release happens only after the final sink has been
                                    // unadvised.
                                    Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                    this.m_ConnectionPoint = null;
                                    this.m_aEventSinkHelpers = null;
                                    break;
                                }
                                break;
                            }
                            index++;
                            if (index >= count)
                            {
                                break;
                            }
                        }
                    }
                }
            }
            finally
            {
                Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Mouse-up subscription, the last of the add methods, all of which share the instance lock
        /// and the sink list.
        /// </summary>
        public void add_mouseUp(_CustomConditionEvents_mouseUpEventHandler handler)
        {
            Monitor.Enter(this);
            try
            {
                if (this.m_ConnectionPoint == null)
                {
                    this.Init();
                }
                _CustomConditionEvents_SinkHelper item = new _CustomConditionEvents_SinkHelper();
                this.m_ConnectionPoint.Advise(item, out item.m_dwCookie);
                // Only the mouse-up field is set.
                item.m_mouseUpDelegate = handler;
                this.m_aEventSinkHelpers.Add(item);
            }
            finally
            {
                Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Removes one mouse-up sink. It releases the connection point if that sink was the last of
        /// any kind.
        /// </summary>
        public void remove_mouseUp(_CustomConditionEvents_mouseUpEventHandler handler)
        {
            Monitor.Enter(this);
            try
            {
                if (this.m_aEventSinkHelpers != null)
                {
                    int count = this.m_aEventSinkHelpers.Count;
                    int index = 0;
                    if (0 < count)
                    {
                        while (true)
                        {
                            _CustomConditionEvents_SinkHelper helper = (_CustomConditionEvents_SinkHelper) this.m_aEventSinkHelpers[index];
                            // Matches on the mouse-up field alone.
                            if ((helper.m_mouseUpDelegate != null) && helper.m_mouseUpDelegate.Equals(handler))
                            {
                                this.m_aEventSinkHelpers.RemoveAt(index);
                                this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                                if (count <= 1)
                                {
                                    // The last subscription is gone, so the connection point is
                                    // released and both fields return to null.
                                    Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                    this.m_ConnectionPoint = null;
                                    this.m_aEventSinkHelpers = null;
                                    break;
                                }
                                break;
                            }
                            index++;
                            if (index >= count)
                            {
                                break;
                            }
                        }
                    }
                }
            }
            finally
            {
                Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Only stores the container. No connection is made until the first add calls Init.
        /// </summary>
        public _CustomConditionEvents_EventProvider(object ConnectionPointContainerObject)
        {
            // The cast throws InvalidCastException if the object does not implement
            // IConnectionPointContainer. A null argument passes the cast and only fails later,
            // when Init uses the container.
            this.m_ConnectionPointContainer = (IConnectionPointContainer) ConnectionPointContainerObject;
        }

        /// <summary>
        /// Runs Cleanup, which unadvises every sink still listed and releases the connection point,
        /// then suppresses finalization so it does not run again.
        /// </summary>
        public void Dispose()
        {
            Cleanup();
            GC.SuppressFinalize(this);
        }
    }
}
