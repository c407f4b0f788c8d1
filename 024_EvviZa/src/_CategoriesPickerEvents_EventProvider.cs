/*
 * Routes events from a COM control to .NET delegates through the COM connection-point mechanism.
 * The constructor keeps the control's connection-point container. The first add call for any event
 * looks up the event interface's connection point. Every add call creates its own sink helper that
 * holds exactly one delegate, advises it on that connection point, and stores it with its cookie
 * in one shared list. Every remove call searches that list for the first helper whose delegate for
 * that event equals the handler, unadvises it, and releases the connection point once the list
 * would be empty. All add and remove calls lock on this instance, so the list and the connection
 * point change together.
 */
namespace EvviZa
{
    using System;
    using System.Runtime.InteropServices;
    using System.Collections;
    using System.Runtime.InteropServices.ComTypes;
    using System.Threading;


    // Helper class to support _CategoriesPickerEvents event connection

    internal sealed partial class _CategoriesPickerEvents_EventProvider : _CategoriesPickerEvents_Event, IDisposable
    {
        // Connection Point Container object
        private IConnectionPointContainer m_ConnectionPointContainer;
        /// <summary>
        /// One entry per successful add call, whatever the event, so click, help and mouse helpers
        /// all sit in the same list. It is null before the first add and again after the last
        /// remove. It is non-null exactly when m_ConnectionPoint is non-null, provided Init
        /// completed.
        /// </summary>
        private ArrayList m_aEventSinkHelpers = null;
        /// <summary>
        /// A null value means there is no live connection. Add methods use that null as their
        /// signal to call Init, and the remove methods set it back to null when they release the
        /// last connection, so the next add starts over.
        /// </summary>
        private IConnectionPoint m_ConnectionPoint = null;

        /// <summary>
        /// Only the add methods call this, and only while holding the lock and while
        /// m_ConnectionPoint is null. It replaces the list with a fresh one. That loses nothing,
        /// because the list is null whenever the connection point is null.
        /// </summary>
        private void Init()
        {
            IConnectionPoint tempConnectionPoint = null;
            // These 16 bytes form the interface ID of the event interface whose connection point
            // the container is asked for. FindConnectionPoint takes it by ref because the COM
            // signature passes the ID by reference.
            Guid IID__CategoriesPickerEvents = new Guid(new byte[] {
              0x01, 0x1f, 0xfc, 0x9f, 0xb4, 0x77, 0xba, 0x40, 0xb5, 0x9f, 
              0x00, 0xd9, 0x61, 0x9e, 0x2c, 0x5f});
            // Find the connection point object.
            m_ConnectionPointContainer.FindConnectionPoint(ref IID__CategoriesPickerEvents, out tempConnectionPoint);
            // FindConnectionPoint is a ComTypes method, so a failing HRESULT surfaces as an
            // exception. In that case m_ConnectionPoint stays null, the list is not created, and
            // the calling add method rethrows after releasing the lock.
            m_ConnectionPoint = tempConnectionPoint;

            // The list starts empty and is filled only by add methods after their Advise succeeds.
            m_aEventSinkHelpers = new ArrayList();
        }

        // Add/Remove functions for event click
        public void add_click(_CategoriesPickerEvents_clickEventHandler handler)
        {
            // Registers a click handler. A new sink helper is advised on the shared connection
            // point, and the handler goes into its click delegate field. Adding the same handler
            // twice creates two helpers with two cookies, so it must be removed twice.
            try
            {
                // lock to ensure atomicity
                System.Threading.Monitor.Enter(this);

                // The list and the connection point are created together by Init. This null check
                // therefore covers both, and it reuses the connection when handlers for any other
                // event are already registered.
                if (m_ConnectionPoint == null)
                {
                    Init();
                }

                // Create new event sink helper object
                _CategoriesPickerEvents_SinkHelper EventSinkHelper;
                // There is one helper per registration rather than one per event kind. Each
                // registration therefore has its own COM connection and its own cookie, which is
                // what lets remove drop exactly one of them.
                EventSinkHelper = new _CategoriesPickerEvents_SinkHelper();

                // Advise the connection point container of our sink
                int cookie = 0;
                // Advise runs before the helper is stored. If it throws, the helper never enters
                // the list, so every listed helper holds a valid cookie.
                m_ConnectionPoint.Advise(EventSinkHelper, out cookie);
                // This cookie identifies the connection. The matching remove method passes it to
                // Unadvise.
                EventSinkHelper.m_dwCookie = cookie;

                // hook up with the delegate and save the cookie
                EventSinkHelper.m_clickDelegate = handler;
                // Storing the helper keeps it referenced from managed code for as long as it stays
                // registered.
                m_aEventSinkHelpers.Add(EventSinkHelper);
            }
            finally
            {
                // Exit runs in finally, so the lock is released even when Init or Advise throws.
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Unregisters one click handler. It walks the shared list in order and drops the first
        /// helper whose click delegate equals the handler. If the list is null, or no helper
        /// matches, it returns without changing anything.
        /// </summary>
        public void remove_click(_CategoriesPickerEvents_clickEventHandler handler)
        {
            try
            {
                // lock to ensure atomicity
                Monitor.Enter(this);

                if (m_aEventSinkHelpers != null)
                {
                    // nCount is the count before any removal. Reading it once is safe only because
                    // the loop breaks right after RemoveAt, so the shortened list is never indexed
                    // past its end.
                    int nCount = m_aEventSinkHelpers.Count;
                    for (int i = 0; i < nCount; ++i)
                    {
                        _CategoriesPickerEvents_SinkHelper EventSinkHelper = (_CategoriesPickerEvents_SinkHelper)m_aEventSinkHelpers[i];
                        // Helpers registered for other events have a null click delegate, so the
                        // null test skips them. Delegate Equals matches when the target object and
                        // method are the same, so an equal new delegate built from the same method
                        // also matches.
                        if (EventSinkHelper.m_clickDelegate != null && EventSinkHelper.m_clickDelegate.Equals(handler))
                        {
                            // The helper leaves the list before Unadvise, using the cookie saved
                            // at add time.
                            m_aEventSinkHelpers.RemoveAt(i);
                            m_ConnectionPoint.Unadvise(EventSinkHelper.m_dwCookie);

                            // nCount still holds the pre-removal count. If only this helper was
                            // listed (nCount 1), the list is now empty and the connection is
                            // released. With a click and a help helper listed (nCount 2), removing
                            // the click leaves one, so the connection stays.
                            if (nCount <= 1)
                            {
                                // This releases this provider's runtime wrapper reference to the
                                // connection point. Clearing both fields afterwards makes the next
                                // add call Init again, which queries the container again for a new
                                // connection point.
                                Marshal.ReleaseComObject(m_ConnectionPoint);
                                m_ConnectionPoint = null;
                                m_aEventSinkHelpers = null;
                            }

                            // Only one registration goes per call. A handler added three times
                            // needs three remove calls.
                            break;
                        }
                    } // end for
                }
            }
            finally
            {
                // The lock taken at the start of the method is released here on every path.
                Monitor.Exit(this);
            }
        }

        // Add/Remove functions for event help
        public void add_help(_CategoriesPickerEvents_helpEventHandler handler)
        {
            // Same flow as the click registration, but the handler is stored in the helper's help
            // delegate field. If a click handler is already registered, this reuses its connection
            // point and adds a second helper to the same list.
            try
            {
                // lock to ensure atomicity
                System.Threading.Monitor.Enter(this);

                // For example, call add_click and then add_help. The first call runs Init and the
                // second skips it, so the list holds two helpers under one connection point.
                if (m_ConnectionPoint == null)
                {
                    Init();
                }

                // Create new event sink helper object
                _CategoriesPickerEvents_SinkHelper EventSinkHelper;
                // The helper type is shared by all events. Only the field assigned below decides
                // which event this registration answers to.
                EventSinkHelper = new _CategoriesPickerEvents_SinkHelper();

                // Advise the connection point container of our sink
                int cookie = 0;
                // Each help handler gets its own Advise call, so two help handlers mean two
                // separate connections on the same connection point.
                m_ConnectionPoint.Advise(EventSinkHelper, out cookie);
                EventSinkHelper.m_dwCookie = cookie;

                // hook up with the delegate and save the cookie
                EventSinkHelper.m_helpDelegate = handler;
                // The list keeps insertion order, and the remove methods search from the front.
                m_aEventSinkHelpers.Add(EventSinkHelper);
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Mirrors remove_click, but compares the help delegate field. A handler never added for
        /// help, even one added for click, is not found, because only the help field is compared.
        /// </summary>
        public void remove_help(_CategoriesPickerEvents_helpEventHandler handler)
        {
            try
            {
                // lock to ensure atomicity
                Monitor.Enter(this);

                if (m_aEventSinkHelpers != null)
                {
                    int nCount = m_aEventSinkHelpers.Count;
                    for (int i = 0; i < nCount; ++i)
                    {
                        _CategoriesPickerEvents_SinkHelper EventSinkHelper = (_CategoriesPickerEvents_SinkHelper)m_aEventSinkHelpers[i];
                        // A helper made by add_click has a null help delegate and is passed over
                        // here, so removing the same delegate object as a help handler cannot
                        // unhook its click registration.
                        if (EventSinkHelper.m_helpDelegate != null && EventSinkHelper.m_helpDelegate.Equals(handler))
                        {
                            m_aEventSinkHelpers.RemoveAt(i);
                            m_ConnectionPoint.Unadvise(EventSinkHelper.m_dwCookie);

                            // Example: list [help] gives nCount 1, so after this removal the
                            // connection point is released and both fields become null.
                            if (nCount <= 1)
                            {
                                Marshal.ReleaseComObject(m_ConnectionPoint);
                                m_ConnectionPoint = null;
                                m_aEventSinkHelpers = null;
                            }

                            // Stops after the first match. Later helpers holding the same handler
                            // stay advised.
                            break;
                        }
                    } // end for
                }
            }
            finally
            {
                Monitor.Exit(this);
            }
        }

        // Add/Remove functions for event move
        public void add_move(_CategoriesPickerEvents_moveEventHandler handler)
        {
            // Registers a move handler through its own helper and cookie. The lock is the same
            // monitor used by every add and remove method, so a concurrent remove cannot release
            // the connection point between the null check and Advise.
            try
            {
                // lock to ensure atomicity
                System.Threading.Monitor.Enter(this);

                // Checks only the connection point, not the list. Init sets both, and the remove
                // methods clear both together.
                if (m_ConnectionPoint == null)
                {
                    Init();
                }

                // Create new event sink helper object
                _CategoriesPickerEvents_SinkHelper EventSinkHelper;
                EventSinkHelper = new _CategoriesPickerEvents_SinkHelper();

                // Advise the connection point container of our sink
                int cookie = 0;
                // The connection point calls back into the helper object passed here. The helper
                // therefore has to be a COM-visible sink for this event interface.
                m_ConnectionPoint.Advise(EventSinkHelper, out cookie);
                EventSinkHelper.m_dwCookie = cookie;

                // hook up with the delegate and save the cookie
                EventSinkHelper.m_moveDelegate = handler;
                // The helper is listed only after Advise returned a cookie.
                m_aEventSinkHelpers.Add(EventSinkHelper);
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Trace with the list [click, move, keyUp]: the click entry is skipped because its move
        /// field is null, i is 1 on the match, and nCount was 3. After the removal the list is
        /// [click, keyUp] and the connection stays open.
        /// </summary>
        public void remove_move(_CategoriesPickerEvents_moveEventHandler handler)
        {
            try
            {
                // lock to ensure atomicity
                Monitor.Enter(this);

                if (m_aEventSinkHelpers != null)
                {
                    int nCount = m_aEventSinkHelpers.Count;
                    for (int i = 0; i < nCount; ++i)
                    {
                        _CategoriesPickerEvents_SinkHelper EventSinkHelper = (_CategoriesPickerEvents_SinkHelper)m_aEventSinkHelpers[i];
                        // The move delegate field is the only one compared. Other fields of the
                        // same helper are null because each helper is filled for one event.
                        if (EventSinkHelper.m_moveDelegate != null && EventSinkHelper.m_moveDelegate.Equals(handler))
                        {
                            m_aEventSinkHelpers.RemoveAt(i);
                            m_ConnectionPoint.Unadvise(EventSinkHelper.m_dwCookie);

                            // Because the list is shared, the connection outlives the last move
                            // handler as long as handlers for any other event remain.
                            if (nCount <= 1)
                            {
                                Marshal.ReleaseComObject(m_ConnectionPoint);
                                m_ConnectionPoint = null;
                                m_aEventSinkHelpers = null;
                            }

                            // Leaves the loop while i still indexes the pre-removal layout.
                            break;
                        }
                    } // end for
                }
            }
            finally
            {
                Monitor.Exit(this);
            }
        }

        // Add/Remove functions for event keyUp
        public void add_keyUp(_CategoriesPickerEvents_keyUpEventHandler handler)
        {
            // Registers a keyUp handler. The cookie assigned below is the only link between this
            // helper and its COM connection. Remove cannot unadvise without it.
            try
            {
                // lock to ensure atomicity
                System.Threading.Monitor.Enter(this);

                // After a full teardown (every handler of every event removed), this branch runs
                // again and Init finds the connection point anew.
                if (m_ConnectionPoint == null)
                {
                    Init();
                }

                // Create new event sink helper object
                _CategoriesPickerEvents_SinkHelper EventSinkHelper;
                EventSinkHelper = new _CategoriesPickerEvents_SinkHelper();

                // Advise the connection point container of our sink
                int cookie = 0;
                // Cookie starts at 0 and is overwritten by Advise. It is stored on the helper only
                // after the call returns.
                m_ConnectionPoint.Advise(EventSinkHelper, out cookie);
                EventSinkHelper.m_dwCookie = cookie;

                // hook up with the delegate and save the cookie
                EventSinkHelper.m_keyUpDelegate = handler;
                // Adds to the list that Init created or that earlier add calls already filled.
                m_aEventSinkHelpers.Add(EventSinkHelper);
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Unregisters one keyUp handler. The search order is insertion order, so with two equal
        /// keyUp handlers the earlier one is removed first.
        /// </summary>
        public void remove_keyUp(_CategoriesPickerEvents_keyUpEventHandler handler)
        {
            try
            {
                // lock to ensure atomicity
                Monitor.Enter(this);

                if (m_aEventSinkHelpers != null)
                {
                    int nCount = m_aEventSinkHelpers.Count;
                    for (int i = 0; i < nCount; ++i)
                    {
                        _CategoriesPickerEvents_SinkHelper EventSinkHelper = (_CategoriesPickerEvents_SinkHelper)m_aEventSinkHelpers[i];
                        // Only entries whose keyUp field is set can match. A null handler argument
                        // therefore never matches anything.
                        if (EventSinkHelper.m_keyUpDelegate != null && EventSinkHelper.m_keyUpDelegate.Equals(handler))
                        {
                            m_aEventSinkHelpers.RemoveAt(i);
                            // Ends the COM connection of this single registration. Others on the
                            // same connection point keep receiving calls.
                            m_ConnectionPoint.Unadvise(EventSinkHelper.m_dwCookie);

                            // Example: the list holds [keyUp, keyUp] with equal handlers. The
                            // first call sees nCount 2 and keeps the connection. The second sees
                            // nCount 1 and releases it.
                            if (nCount <= 1)
                            {
                                Marshal.ReleaseComObject(m_ConnectionPoint);
                                m_ConnectionPoint = null;
                                m_aEventSinkHelpers = null;
                            }

                            break;
                        }
                    } // end for
                }
            }
            finally
            {
                Monitor.Exit(this);
            }
        }

        // Add/Remove functions for event paint
        public void add_paint(_CategoriesPickerEvents_paintEventHandler handler)
        {
            // Registers a paint handler. It follows the same lazy-initialize, advise, store
            // sequence under the instance lock.
            try
            {
                // lock to ensure atomicity
                System.Threading.Monitor.Enter(this);

                if (m_ConnectionPoint == null)
                {
                    Init();
                }

                // Create new event sink helper object
                _CategoriesPickerEvents_SinkHelper EventSinkHelper;
                EventSinkHelper = new _CategoriesPickerEvents_SinkHelper();

                // Advise the connection point container of our sink
                int cookie = 0;
                // If this is the first registration, Init has just produced the connection point.
                // Otherwise it is the one shared with all earlier registrations.
                m_ConnectionPoint.Advise(EventSinkHelper, out cookie);
                EventSinkHelper.m_dwCookie = cookie;

                // hook up with the delegate and save the cookie
                EventSinkHelper.m_paintDelegate = handler;
                // The paint helper joins the list shared with every other event.
                m_aEventSinkHelpers.Add(EventSinkHelper);
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Unregisters one paint handler by comparing the paint delegate field of each listed
        /// helper. It has no effect if the list is null.
        /// </summary>
        public void remove_paint(_CategoriesPickerEvents_paintEventHandler handler)
        {
            try
            {
                // lock to ensure atomicity
                Monitor.Enter(this);

                if (m_aEventSinkHelpers != null)
                {
                    int nCount = m_aEventSinkHelpers.Count;
                    for (int i = 0; i < nCount; ++i)
                    {
                        _CategoriesPickerEvents_SinkHelper EventSinkHelper = (_CategoriesPickerEvents_SinkHelper)m_aEventSinkHelpers[i];
                        // Equals on a delegate also compares invocation lists, so a combined
                        // delegate matches only a helper holding an equal combined delegate.
                        if (EventSinkHelper.m_paintDelegate != null && EventSinkHelper.m_paintDelegate.Equals(handler))
                        {
                            m_aEventSinkHelpers.RemoveAt(i);
                            m_ConnectionPoint.Unadvise(EventSinkHelper.m_dwCookie);

                            // The release happens only when the removed helper was the last entry
                            // of any event kind.
                            if (nCount <= 1)
                            {
                                Marshal.ReleaseComObject(m_ConnectionPoint);
                                m_ConnectionPoint = null;
                                m_aEventSinkHelpers = null;
                            }

                            // The list was modified, so iteration must stop here.
                            break;
                        }
                    } // end for
                }
            }
            finally
            {
                Monitor.Exit(this);
            }
        }

        // Add/Remove functions for event keyDown
        public void add_keyDown(_CategoriesPickerEvents_keyDownEventHandler handler)
        {
            // Registers a keyDown handler with a dedicated helper. The handler is stored after the
            // cookie, so the helper is fully set up before it enters the list.
            try
            {
                // lock to ensure atomicity
                System.Threading.Monitor.Enter(this);

                // Lazy setup means that constructing the provider alone never touches the
                // connection point.
                if (m_ConnectionPoint == null)
                {
                    Init();
                }

                // Create new event sink helper object
                _CategoriesPickerEvents_SinkHelper EventSinkHelper;
                EventSinkHelper = new _CategoriesPickerEvents_SinkHelper();

                // Advise the connection point container of our sink
                int cookie = 0;
                // Each keyDown registration is a separate advise on the same connection point.
                m_ConnectionPoint.Advise(EventSinkHelper, out cookie);
                EventSinkHelper.m_dwCookie = cookie;

                // hook up with the delegate and save the cookie
                EventSinkHelper.m_keyDownDelegate = handler;
                // The entry stays listed until a matching remove_keyDown call finds it.
                m_aEventSinkHelpers.Add(EventSinkHelper);
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Unregisters one keyDown handler. It walks from index 0 and stops at the first helper
        /// whose keyDown delegate equals the argument.
        /// </summary>
        public void remove_keyDown(_CategoriesPickerEvents_keyDownEventHandler handler)
        {
            try
            {
                // lock to ensure atomicity
                Monitor.Enter(this);

                if (m_aEventSinkHelpers != null)
                {
                    int nCount = m_aEventSinkHelpers.Count;
                    for (int i = 0; i < nCount; ++i)
                    {
                        _CategoriesPickerEvents_SinkHelper EventSinkHelper = (_CategoriesPickerEvents_SinkHelper)m_aEventSinkHelpers[i];
                        // Entries for keyUp or keyPress are passed over here even when they wrap
                        // the same method, because only the keyDown field is compared.
                        if (EventSinkHelper.m_keyDownDelegate != null && EventSinkHelper.m_keyDownDelegate.Equals(handler))
                        {
                            m_aEventSinkHelpers.RemoveAt(i);
                            m_ConnectionPoint.Unadvise(EventSinkHelper.m_dwCookie);

                            // With list [paint, keyDown], nCount is 2, so removing keyDown keeps
                            // the connection for the paint handler.
                            if (nCount <= 1)
                            {
                                Marshal.ReleaseComObject(m_ConnectionPoint);
                                m_ConnectionPoint = null;
                                m_aEventSinkHelpers = null;
                            }

                            break;
                        }
                    } // end for
                }
            }
            finally
            {
                Monitor.Exit(this);
            }
        }

        // Add/Remove functions for event doubleClick
        public void add_doubleClick(_CategoriesPickerEvents_doubleClickEventHandler handler)
        {
            // Registers a doubleClick handler, kept apart from click registrations because each
            // uses its own delegate field on its own helper.
            try
            {
                // lock to ensure atomicity
                System.Threading.Monitor.Enter(this);

                // Both fields are set by Init together, so checking the connection point alone is
                // enough.
                if (m_ConnectionPoint == null)
                {
                    Init();
                }

                // Create new event sink helper object
                _CategoriesPickerEvents_SinkHelper EventSinkHelper;
                EventSinkHelper = new _CategoriesPickerEvents_SinkHelper();

                // Advise the connection point container of our sink
                int cookie = 0;
                // Advise hands the helper to the COM side and returns the cookie stored next.
                m_ConnectionPoint.Advise(EventSinkHelper, out cookie);
                EventSinkHelper.m_dwCookie = cookie;

                // hook up with the delegate and save the cookie
                EventSinkHelper.m_doubleClickDelegate = handler;
                // This helper is later found by remove_doubleClick through its doubleClick field.
                m_aEventSinkHelpers.Add(EventSinkHelper);
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Unregisters one doubleClick handler. A handler registered only through add_click is
        /// never matched here.
        /// </summary>
        public void remove_doubleClick(_CategoriesPickerEvents_doubleClickEventHandler handler)
        {
            try
            {
                // lock to ensure atomicity
                Monitor.Enter(this);

                if (m_aEventSinkHelpers != null)
                {
                    int nCount = m_aEventSinkHelpers.Count;
                    for (int i = 0; i < nCount; ++i)
                    {
                        _CategoriesPickerEvents_SinkHelper EventSinkHelper = (_CategoriesPickerEvents_SinkHelper)m_aEventSinkHelpers[i];
                        // The null test matters because most listed helpers belong to other events
                        // and leave this field null.
                        if (EventSinkHelper.m_doubleClickDelegate != null && EventSinkHelper.m_doubleClickDelegate.Equals(handler))
                        {
                            m_aEventSinkHelpers.RemoveAt(i);
                            m_ConnectionPoint.Unadvise(EventSinkHelper.m_dwCookie);

                            // The list was [doubleClick] alone when nCount is 1. After RemoveAt it
                            // is empty, so the connection point reference is released.
                            if (nCount <= 1)
                            {
                                Marshal.ReleaseComObject(m_ConnectionPoint);
                                m_ConnectionPoint = null;
                                m_aEventSinkHelpers = null;
                            }

                            // One match per call. The loop does not continue into the shortened
                            // list.
                            break;
                        }
                    } // end for
                }
            }
            finally
            {
                Monitor.Exit(this);
            }
        }

        // Add/Remove functions for event layout
        public void add_layout(_CategoriesPickerEvents_layoutEventHandler handler)
        {
            // Registers a layout handler with its own helper and cookie, initializing the
            // connection on first use.
            try
            {
                // lock to ensure atomicity
                System.Threading.Monitor.Enter(this);

                if (m_ConnectionPoint == null)
                {
                    Init();
                }

                // Create new event sink helper object
                _CategoriesPickerEvents_SinkHelper EventSinkHelper;
                EventSinkHelper = new _CategoriesPickerEvents_SinkHelper();

                // Advise the connection point container of our sink
                int cookie = 0;
                // If Advise fails, the exception passes through the finally block, which releases
                // the lock, and no helper is listed.
                m_ConnectionPoint.Advise(EventSinkHelper, out cookie);
                EventSinkHelper.m_dwCookie = cookie;

                // hook up with the delegate and save the cookie
                EventSinkHelper.m_layoutDelegate = handler;
                // The list grows by one entry per successful registration.
                m_aEventSinkHelpers.Add(EventSinkHelper);
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Unregisters one layout handler. It compares only the layout delegate field of each
        /// helper and stops at the first match.
        /// </summary>
        public void remove_layout(_CategoriesPickerEvents_layoutEventHandler handler)
        {
            try
            {
                // lock to ensure atomicity
                Monitor.Enter(this);

                if (m_aEventSinkHelpers != null)
                {
                    int nCount = m_aEventSinkHelpers.Count;
                    for (int i = 0; i < nCount; ++i)
                    {
                        _CategoriesPickerEvents_SinkHelper EventSinkHelper = (_CategoriesPickerEvents_SinkHelper)m_aEventSinkHelpers[i];
                        if (EventSinkHelper.m_layoutDelegate != null && EventSinkHelper.m_layoutDelegate.Equals(handler))
                        {
                            m_aEventSinkHelpers.RemoveAt(i);
                            m_ConnectionPoint.Unadvise(EventSinkHelper.m_dwCookie);

                            // A count of 0 cannot reach this line, because the loop body never
                            // runs on an empty list. So this test really means "was exactly one".
                            if (nCount <= 1)
                            {
                                Marshal.ReleaseComObject(m_ConnectionPoint);
                                m_ConnectionPoint = null;
                                m_aEventSinkHelpers = null;
                            }

                            // Further equal layout handlers stay registered until removed by their
                            // own calls.
                            break;
                        }
                    } // end for
                }
            }
            finally
            {
                Monitor.Exit(this);
            }
        }

        // Add/Remove functions for event mouseDown
        public void add_mouseDown(_CategoriesPickerEvents_mouseDownEventHandler handler)
        {
            // Registers a mouseDown handler through a fresh helper advised on the shared
            // connection point.
            try
            {
                // lock to ensure atomicity
                System.Threading.Monitor.Enter(this);

                // The first registration of any event creates the connection here. Later ones
                // reuse it.
                if (m_ConnectionPoint == null)
                {
                    Init();
                }

                // Create new event sink helper object
                _CategoriesPickerEvents_SinkHelper EventSinkHelper;
                EventSinkHelper = new _CategoriesPickerEvents_SinkHelper();

                // Advise the connection point container of our sink
                int cookie = 0;
                // The cookie returned here is unique to this registration on this connection
                // point.
                m_ConnectionPoint.Advise(EventSinkHelper, out cookie);
                EventSinkHelper.m_dwCookie = cookie;

                // hook up with the delegate and save the cookie
                EventSinkHelper.m_mouseDownDelegate = handler;
                // Kept in the list so remove_mouseDown can find its cookie later.
                m_aEventSinkHelpers.Add(EventSinkHelper);
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Unregisters one mouseDown handler by delegate equality on the mouseDown field.
        /// </summary>
        public void remove_mouseDown(_CategoriesPickerEvents_mouseDownEventHandler handler)
        {
            try
            {
                // lock to ensure atomicity
                Monitor.Enter(this);

                if (m_aEventSinkHelpers != null)
                {
                    int nCount = m_aEventSinkHelpers.Count;
                    for (int i = 0; i < nCount; ++i)
                    {
                        _CategoriesPickerEvents_SinkHelper EventSinkHelper = (_CategoriesPickerEvents_SinkHelper)m_aEventSinkHelpers[i];
                        // mouseUp and mouseMove helpers leave this field null, so they are
                        // skipped.
                        if (EventSinkHelper.m_mouseDownDelegate != null && EventSinkHelper.m_mouseDownDelegate.Equals(handler))
                        {
                            m_aEventSinkHelpers.RemoveAt(i);
                            m_ConnectionPoint.Unadvise(EventSinkHelper.m_dwCookie);

                            // Example: the list [mouseDown, mouseUp] gives nCount 2, so removing
                            // mouseDown leaves the connection for mouseUp.
                            if (nCount <= 1)
                            {
                                Marshal.ReleaseComObject(m_ConnectionPoint);
                                m_ConnectionPoint = null;
                                m_aEventSinkHelpers = null;
                            }

                            // The loop exits right after the removal.
                            break;
                        }
                    } // end for
                }
            }
            finally
            {
                Monitor.Exit(this);
            }
        }

        // Add/Remove functions for event mouseMove
        public void add_mouseMove(_CategoriesPickerEvents_mouseMoveEventHandler handler)
        {
            // Registers a mouseMove handler. As with every add method, the handler is wrapped in
            // its own helper rather than combined into an existing one.
            try
            {
                // lock to ensure atomicity
                System.Threading.Monitor.Enter(this);

                // This branch runs only when no registration of any event is live.
                if (m_ConnectionPoint == null)
                {
                    Init();
                }

                // Create new event sink helper object
                _CategoriesPickerEvents_SinkHelper EventSinkHelper;
                EventSinkHelper = new _CategoriesPickerEvents_SinkHelper();

                // Advise the connection point container of our sink
                int cookie = 0;
                // Advise connects the helper. The cookie it returns is saved on the helper before
                // the helper is listed.
                m_ConnectionPoint.Advise(EventSinkHelper, out cookie);
                EventSinkHelper.m_dwCookie = cookie;

                // hook up with the delegate and save the cookie
                EventSinkHelper.m_mouseMoveDelegate = handler;
                // Appended after any earlier registrations, so searches reach it after them.
                m_aEventSinkHelpers.Add(EventSinkHelper);
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Unregisters one mouseMove handler. If the list is null because everything was already
        /// removed, it does nothing.
        /// </summary>
        public void remove_mouseMove(_CategoriesPickerEvents_mouseMoveEventHandler handler)
        {
            try
            {
                // lock to ensure atomicity
                Monitor.Enter(this);

                if (m_aEventSinkHelpers != null)
                {
                    int nCount = m_aEventSinkHelpers.Count;
                    for (int i = 0; i < nCount; ++i)
                    {
                        _CategoriesPickerEvents_SinkHelper EventSinkHelper = (_CategoriesPickerEvents_SinkHelper)m_aEventSinkHelpers[i];
                        // Only the mouseMove field is compared, so the same method registered for
                        // mouseDown stays connected.
                        if (EventSinkHelper.m_mouseMoveDelegate != null && EventSinkHelper.m_mouseMoveDelegate.Equals(handler))
                        {
                            m_aEventSinkHelpers.RemoveAt(i);
                            m_ConnectionPoint.Unadvise(EventSinkHelper.m_dwCookie);

                            // The connection point reference is released only when this was the
                            // last helper of any kind.
                            if (nCount <= 1)
                            {
                                Marshal.ReleaseComObject(m_ConnectionPoint);
                                m_ConnectionPoint = null;
                                m_aEventSinkHelpers = null;
                            }

                            break;
                        }
                    } // end for
                }
            }
            finally
            {
                // The lock is always released, whether or not a match was found.
                Monitor.Exit(this);
            }
        }

        // Add/Remove functions for event keyPress
        public void add_keyPress(_CategoriesPickerEvents_keyPressEventHandler handler)
        {
            // Registers a keyPress handler using the same lazy-initialize, advise, store sequence
            // as the other add methods.
            try
            {
                // lock to ensure atomicity
                System.Threading.Monitor.Enter(this);

                // Init also rebuilds the list, which is safe here because the list is null
                // whenever the connection point is.
                if (m_ConnectionPoint == null)
                {
                    Init();
                }

                // Create new event sink helper object
                _CategoriesPickerEvents_SinkHelper EventSinkHelper;
                EventSinkHelper = new _CategoriesPickerEvents_SinkHelper();

                // Advise the connection point container of our sink
                int cookie = 0;
                // Each keyPress handler gets its own connection cookie.
                m_ConnectionPoint.Advise(EventSinkHelper, out cookie);
                EventSinkHelper.m_dwCookie = cookie;

                // hook up with the delegate and save the cookie
                EventSinkHelper.m_keyPressDelegate = handler;
                // Stored so that remove_keyPress can unadvise this exact connection.
                m_aEventSinkHelpers.Add(EventSinkHelper);
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Unregisters one keyPress handler. A keyPress handler added twice is removed one
        /// registration per call.
        /// </summary>
        public void remove_keyPress(_CategoriesPickerEvents_keyPressEventHandler handler)
        {
            try
            {
                // lock to ensure atomicity
                Monitor.Enter(this);

                if (m_aEventSinkHelpers != null)
                {
                    int nCount = m_aEventSinkHelpers.Count;
                    for (int i = 0; i < nCount; ++i)
                    {
                        _CategoriesPickerEvents_SinkHelper EventSinkHelper = (_CategoriesPickerEvents_SinkHelper)m_aEventSinkHelpers[i];
                        // keyDown and keyUp helpers have a null keyPress field and cannot match
                        // here.
                        if (EventSinkHelper.m_keyPressDelegate != null && EventSinkHelper.m_keyPressDelegate.Equals(handler))
                        {
                            m_aEventSinkHelpers.RemoveAt(i);
                            m_ConnectionPoint.Unadvise(EventSinkHelper.m_dwCookie);

                            // Example: [keyPress] alone gives nCount 1, so the connection point is
                            // released and the next add calls Init again.
                            if (nCount <= 1)
                            {
                                Marshal.ReleaseComObject(m_ConnectionPoint);
                                m_ConnectionPoint = null;
                                m_aEventSinkHelpers = null;
                            }

                            // Stops after one removal, leaving the loop with the captured nCount
                            // no longer used.
                            break;
                        }
                    } // end for
                }
            }
            finally
            {
                Monitor.Exit(this);
            }
        }

        // Add/Remove functions for event resize
        public void add_resize(_CategoriesPickerEvents_resizeEventHandler handler)
        {
            // Registers a resize handler with its own helper, under the lock shared by every add
            // and remove method.
            try
            {
                // lock to ensure atomicity
                System.Threading.Monitor.Enter(this);

                // Reuses an existing connection if any handler of any event is already registered.
                if (m_ConnectionPoint == null)
                {
                    Init();
                }

                // Create new event sink helper object
                _CategoriesPickerEvents_SinkHelper EventSinkHelper;
                EventSinkHelper = new _CategoriesPickerEvents_SinkHelper();

                // Advise the connection point container of our sink
                int cookie = 0;
                // The Advise call connects this helper alone. Other registrations keep their own
                // cookies.
                m_ConnectionPoint.Advise(EventSinkHelper, out cookie);
                EventSinkHelper.m_dwCookie = cookie;

                // hook up with the delegate and save the cookie
                EventSinkHelper.m_resizeDelegate = handler;
                // Joins the shared list. The connection now stays open at least until this entry
                // is removed.
                m_aEventSinkHelpers.Add(EventSinkHelper);
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Unregisters one resize handler, matching on the resize delegate field only.
        /// </summary>
        public void remove_resize(_CategoriesPickerEvents_resizeEventHandler handler)
        {
            try
            {
                // lock to ensure atomicity
                Monitor.Enter(this);

                if (m_aEventSinkHelpers != null)
                {
                    int nCount = m_aEventSinkHelpers.Count;
                    for (int i = 0; i < nCount; ++i)
                    {
                        _CategoriesPickerEvents_SinkHelper EventSinkHelper = (_CategoriesPickerEvents_SinkHelper)m_aEventSinkHelpers[i];
                        // Helpers for every other event pass the null test with a null resize
                        // field and are skipped.
                        if (EventSinkHelper.m_resizeDelegate != null && EventSinkHelper.m_resizeDelegate.Equals(handler))
                        {
                            m_aEventSinkHelpers.RemoveAt(i);
                            m_ConnectionPoint.Unadvise(EventSinkHelper.m_dwCookie);

                            // With the list [layout, resize], nCount is 2, so the connection
                            // remains for the layout handler after this removal.
                            if (nCount <= 1)
                            {
                                Marshal.ReleaseComObject(m_ConnectionPoint);
                                m_ConnectionPoint = null;
                                m_aEventSinkHelpers = null;
                            }

                            // Only the first equal resize handler is removed per call.
                            break;
                        }
                    } // end for
                }
            }
            finally
            {
                Monitor.Exit(this);
            }
        }

        // Add/Remove functions for event mouseEnter
        public void add_mouseEnter(_CategoriesPickerEvents_mouseEnterEventHandler handler)
        {
            // Registers a mouseEnter handler. It is stored separately from mouseLeave even when
            // the same method handles both.
            try
            {
                // lock to ensure atomicity
                System.Threading.Monitor.Enter(this);

                // If Init throws here, nothing is advised or listed, and the exception propagates
                // after the lock is released.
                if (m_ConnectionPoint == null)
                {
                    Init();
                }

                // Create new event sink helper object
                _CategoriesPickerEvents_SinkHelper EventSinkHelper;
                EventSinkHelper = new _CategoriesPickerEvents_SinkHelper();

                // Advise the connection point container of our sink
                int cookie = 0;
                // A new connection is made for this one registration on the shared connection
                // point.
                m_ConnectionPoint.Advise(EventSinkHelper, out cookie);
                EventSinkHelper.m_dwCookie = cookie;

                // hook up with the delegate and save the cookie
                EventSinkHelper.m_mouseEnterDelegate = handler;
                // Listed only after a successful Advise.
                m_aEventSinkHelpers.Add(EventSinkHelper);
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Unregisters one mouseEnter handler by equality on the mouseEnter field. Unmatched
        /// handlers are ignored.
        /// </summary>
        public void remove_mouseEnter(_CategoriesPickerEvents_mouseEnterEventHandler handler)
        {
            try
            {
                // lock to ensure atomicity
                Monitor.Enter(this);

                if (m_aEventSinkHelpers != null)
                {
                    int nCount = m_aEventSinkHelpers.Count;
                    for (int i = 0; i < nCount; ++i)
                    {
                        _CategoriesPickerEvents_SinkHelper EventSinkHelper = (_CategoriesPickerEvents_SinkHelper)m_aEventSinkHelpers[i];
                        // A helper registered through add_mouseLeave with the same delegate is not
                        // matched, since its mouseEnter field is null.
                        if (EventSinkHelper.m_mouseEnterDelegate != null && EventSinkHelper.m_mouseEnterDelegate.Equals(handler))
                        {
                            m_aEventSinkHelpers.RemoveAt(i);
                            m_ConnectionPoint.Unadvise(EventSinkHelper.m_dwCookie);

                            // Release and reset happen together, so the fields never show a
                            // released connection point with a live list.
                            if (nCount <= 1)
                            {
                                Marshal.ReleaseComObject(m_ConnectionPoint);
                                m_ConnectionPoint = null;
                                m_aEventSinkHelpers = null;
                            }

                            // The loop breaks right after the removal, as the shortened list
                            // requires.
                            break;
                        }
                    } // end for
                }
            }
            finally
            {
                Monitor.Exit(this);
            }
        }

        // Add/Remove functions for event mouseLeave
        public void add_mouseLeave(_CategoriesPickerEvents_mouseLeaveEventHandler handler)
        {
            // Registers a mouseLeave handler, creating the connection on the first registration of
            // any event.
            try
            {
                // lock to ensure atomicity
                System.Threading.Monitor.Enter(this);

                // After a full teardown, this check sends the next registration back through Init.
                if (m_ConnectionPoint == null)
                {
                    Init();
                }

                // Create new event sink helper object
                _CategoriesPickerEvents_SinkHelper EventSinkHelper;
                EventSinkHelper = new _CategoriesPickerEvents_SinkHelper();

                // Advise the connection point container of our sink
                int cookie = 0;
                // The cookie identifies this mouseLeave registration for its later Unadvise.
                m_ConnectionPoint.Advise(EventSinkHelper, out cookie);
                EventSinkHelper.m_dwCookie = cookie;

                // hook up with the delegate and save the cookie
                EventSinkHelper.m_mouseLeaveDelegate = handler;
                // One list entry per registration, even for repeated identical handlers.
                m_aEventSinkHelpers.Add(EventSinkHelper);
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Unregisters one mouseLeave handler from the shared list, leaving handlers of other
        /// events alone.
        /// </summary>
        public void remove_mouseLeave(_CategoriesPickerEvents_mouseLeaveEventHandler handler)
        {
            try
            {
                // lock to ensure atomicity
                Monitor.Enter(this);

                if (m_aEventSinkHelpers != null)
                {
                    int nCount = m_aEventSinkHelpers.Count;
                    for (int i = 0; i < nCount; ++i)
                    {
                        _CategoriesPickerEvents_SinkHelper EventSinkHelper = (_CategoriesPickerEvents_SinkHelper)m_aEventSinkHelpers[i];
                        // Matching is per field, so the search only looks at the mouseLeave slot
                        // of each helper.
                        if (EventSinkHelper.m_mouseLeaveDelegate != null && EventSinkHelper.m_mouseLeaveDelegate.Equals(handler))
                        {
                            m_aEventSinkHelpers.RemoveAt(i);
                            m_ConnectionPoint.Unadvise(EventSinkHelper.m_dwCookie);

                            // Example: [mouseEnter, mouseLeave] gives nCount 2, so removing
                            // mouseLeave keeps the connection for mouseEnter.
                            if (nCount <= 1)
                            {
                                Marshal.ReleaseComObject(m_ConnectionPoint);
                                m_ConnectionPoint = null;
                                m_aEventSinkHelpers = null;
                            }

                            // Later equal handlers remain listed and advised.
                            break;
                        }
                    } // end for
                }
            }
            finally
            {
                Monitor.Exit(this);
            }
        }

        // Add/Remove functions for event mouseWheel
        public void add_mouseWheel(_CategoriesPickerEvents_mouseWheelEventHandler handler)
        {
            // Registers a mouseWheel handler with its own helper and cookie, under the shared
            // instance lock.
            try
            {
                // lock to ensure atomicity
                System.Threading.Monitor.Enter(this);

                // Lazy setup happens only on this path. The constructor does not touch the
                // connection point.
                if (m_ConnectionPoint == null)
                {
                    Init();
                }

                // Create new event sink helper object
                _CategoriesPickerEvents_SinkHelper EventSinkHelper;
                EventSinkHelper = new _CategoriesPickerEvents_SinkHelper();

                // Advise the connection point container of our sink
                int cookie = 0;
                // Advise on the connection point that Init found or that earlier registrations
                // already use.
                m_ConnectionPoint.Advise(EventSinkHelper, out cookie);
                EventSinkHelper.m_dwCookie = cookie;

                // hook up with the delegate and save the cookie
                EventSinkHelper.m_mouseWheelDelegate = handler;
                // The helper stays listed until remove_mouseWheel removes it.
                m_aEventSinkHelpers.Add(EventSinkHelper);
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Unregisters one mouseWheel handler. It does nothing when the list is null or holds no
        /// equal mouseWheel delegate.
        /// </summary>
        public void remove_mouseWheel(_CategoriesPickerEvents_mouseWheelEventHandler handler)
        {
            try
            {
                // lock to ensure atomicity
                Monitor.Enter(this);

                if (m_aEventSinkHelpers != null)
                {
                    int nCount = m_aEventSinkHelpers.Count;
                    for (int i = 0; i < nCount; ++i)
                    {
                        _CategoriesPickerEvents_SinkHelper EventSinkHelper = (_CategoriesPickerEvents_SinkHelper)m_aEventSinkHelpers[i];
                        // Only helpers created by add_mouseWheel have this field set.
                        if (EventSinkHelper.m_mouseWheelDelegate != null && EventSinkHelper.m_mouseWheelDelegate.Equals(handler))
                        {
                            m_aEventSinkHelpers.RemoveAt(i);
                            m_ConnectionPoint.Unadvise(EventSinkHelper.m_dwCookie);

                            // nCount of 1 means the list held only this helper before RemoveAt, so
                            // the whole connection is torn down.
                            if (nCount <= 1)
                            {
                                Marshal.ReleaseComObject(m_ConnectionPoint);
                                m_ConnectionPoint = null;
                                m_aEventSinkHelpers = null;
                            }

                            // One registration per call is removed.
                            break;
                        }
                    } // end for
                }
            }
            finally
            {
                Monitor.Exit(this);
            }
        }

        // Add/Remove functions for event mouseUp
        public void add_mouseUp(_CategoriesPickerEvents_mouseUpEventHandler handler)
        {
            // Registers a mouseUp handler. It follows the same sequence as the other add methods,
            // sharing their list and connection point.
            try
            {
                // lock to ensure atomicity
                System.Threading.Monitor.Enter(this);

                // A null connection point means either no registration yet or a full teardown by a
                // remove method.
                if (m_ConnectionPoint == null)
                {
                    Init();
                }

                // Create new event sink helper object
                _CategoriesPickerEvents_SinkHelper EventSinkHelper;
                EventSinkHelper = new _CategoriesPickerEvents_SinkHelper();

                // Advise the connection point container of our sink
                int cookie = 0;
                // Each mouseUp registration makes its own connection on the shared connection
                // point.
                m_ConnectionPoint.Advise(EventSinkHelper, out cookie);
                EventSinkHelper.m_dwCookie = cookie;

                // hook up with the delegate and save the cookie
                EventSinkHelper.m_mouseUpDelegate = handler;
                // Appended to the shared list that every remove method searches.
                m_aEventSinkHelpers.Add(EventSinkHelper);
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Unregisters one mouseUp handler by comparing each helper's mouseUp field with the
        /// argument.
        /// </summary>
        public void remove_mouseUp(_CategoriesPickerEvents_mouseUpEventHandler handler)
        {
            try
            {
                // lock to ensure atomicity
                Monitor.Enter(this);

                if (m_aEventSinkHelpers != null)
                {
                    int nCount = m_aEventSinkHelpers.Count;
                    for (int i = 0; i < nCount; ++i)
                    {
                        _CategoriesPickerEvents_SinkHelper EventSinkHelper = (_CategoriesPickerEvents_SinkHelper)m_aEventSinkHelpers[i];
                        // mouseDown helpers leave this field null, so a handler used for both
                        // events is matched only through its mouseUp registration.
                        if (EventSinkHelper.m_mouseUpDelegate != null && EventSinkHelper.m_mouseUpDelegate.Equals(handler))
                        {
                            m_aEventSinkHelpers.RemoveAt(i);
                            m_ConnectionPoint.Unadvise(EventSinkHelper.m_dwCookie);

                            // Example: [mouseUp] alone gives nCount 1, so after removal the
                            // connection point is released and both fields are set to null.
                            if (nCount <= 1)
                            {
                                Marshal.ReleaseComObject(m_ConnectionPoint);
                                m_ConnectionPoint = null;
                                m_aEventSinkHelpers = null;
                            }

                            // The loop stops right after the removal.
                            break;
                        }
                    } // end for
                }
            }
            finally
            {
                Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Stores the container and nothing more. No connection point is looked up until the first
        /// add call.
        /// </summary>
        public _CategoriesPickerEvents_EventProvider(object container)
        {
            // The cast queries the object for IConnectionPointContainer and throws
            // InvalidCastException when the object does not provide it. The container is kept for
            // every later Init call.
            m_ConnectionPointContainer = (IConnectionPointContainer)container;
        }

        /// <summary>
        /// Runs the class's Cleanup directly, then calls SuppressFinalize so the garbage collector
        /// does not run it a second time.
        /// </summary>
        public void Dispose()
        {
            Cleanup();
            GC.SuppressFinalize(this);
        }
    }
}
