/*
 * Lets managed code attach handlers to a COM object's outgoing event interface and detach them
 * again. Each add_ method finds the connection point on the container given to the constructor,
 * but only when it is not already held. It then registers a new sink helper through Advise, stores
 * the returned cookie and one delegate on that helper, and appends it to a shared list. Each
 * remove_ method looks through that list for the first helper whose delegate of its kind is equal
 * to the handler, drops that helper and calls Unadvise with its cookie. When that helper was the
 * only one left, the connection point is released and both it and the list are cleared, so the
 * next add starts again from Init. Every add and remove locks the same object, so the list, the
 * connection point and the cookies always change together.
 */
namespace EvviZa
{
    using System;
    using System.Collections;
    using System.Runtime.InteropServices;
    using System.Runtime.InteropServices.ComTypes;

    internal sealed partial class _RevdentrEvents_EventProvider : _RevdentrEvents_Event, System.IDisposable
    {
        /// <summary>
        /// Source of the connection point. The constructor sets it once and nothing here clears it,
        /// so Init can look the connection point up again after a remove has released it.
        /// </summary>
        private IConnectionPointContainer m_ConnectionPointContainer;

        /// <summary>
        /// Holds one sink helper per successful add, in the order they were added, across all event
        /// kinds. It is null before the first add and again after the last helper is removed. Init
        /// creates it together with the connection point, so in this class the two fields are null
        /// together or set together.
        /// </summary>
        private ArrayList m_aEventSinkHelpers;

        /// <summary>
        /// Connection point for the event interface. Null means it has not been looked up yet or
        /// has already been released. The add methods test this field, not the list, to decide
        /// whether Init must run.
        /// </summary>
        private IConnectionPoint m_ConnectionPoint;

        /// <summary>
        /// Looks up the connection point for the event interface and starts an empty sink list.
        /// Only the add methods call it, under the lock, and only when m_ConnectionPoint is null.
        /// If FindConnectionPoint throws, neither field is assigned, so that add fails and a later
        /// add tries again.
        /// </summary>
        private void Init()
        {
            IConnectionPoint pCP = null;
            // Identifier of the outgoing event interface, built from its 16 raw bytes. It is a
            // local because FindConnectionPoint takes it by ref.
            Guid tmp = new Guid(new byte[] {
                0x7B,
                0x6F,
                0xAD,
                0x1D,
                0x70,
                0x4B,
                0x1B,
                0x4B,
                0xB8,
                0x5F,
                0x31,
                0x7D,
                0xCD,
                0x15,
                0xE,
                0xE9
            });
            // Asks the container for the connection point that serves that interface. pCP receives
            // the result, which the next line stores in the field.
            m_ConnectionPointContainer.FindConnectionPoint(ref tmp, out pCP);
            m_ConnectionPoint = ((IConnectionPoint)(pCP));
            // Creating a fresh list here drops no helpers. Init runs only when the connection
            // point is null, and the removes clear the list at the same moment they clear the
            // connection point.
            m_aEventSinkHelpers = new ArrayList();
        }

        /// <summary>
        /// Registers a click handler by giving it its own connection. Each call adds a separate
        /// helper with its own cookie. Adding the same delegate twice therefore makes it run twice
        /// per event, and it takes two removes to detach it.
        /// </summary>
        public void add_click(_RevdentrEvents_clickEventHandler handler)
        {
            lock (this)
            {
                // Both the very first add and the first add after the last remove find the
                // connection point null here. In both cases Init rebuilds it along with the list.
                if ((m_ConnectionPoint == null))
                {
                    Init();
                }
                // A new helper is made for every call and never reused, so each cookie belongs to
                // exactly one delegate.
                _RevdentrEvents_SinkHelper sinkHelper = new _RevdentrEvents_SinkHelper();
                int cookie = 0;
                // Advise hooks the helper to the component and returns the cookie that Unadvise
                // needs later. If Advise throws, the helper never reaches the list, so the list
                // holds only helpers that were actually advised.
                m_ConnectionPoint.Advise(sinkHelper, out cookie);
                // The cookie is kept on the helper itself because the list stores only helpers.
                // The remove methods read it back from here.
                sinkHelper.m_dwCookie = cookie;
                // Only the click slot is filled on this helper. That is how remove_click can tell
                // it apart from helpers made for other events.
                sinkHelper.m_clickDelegate = handler;
                m_aEventSinkHelpers.Add(sinkHelper);
            }
        }

        /// <summary>
        /// Removes the first helper whose click delegate equals handler. Delegate.Equals is used,
        /// so a separately created delegate for the same method and target also matches. The method
        /// does nothing when the list is null, because no handler was ever added or all were
        /// removed, and nothing when no delegate matches.
        /// </summary>
        public void remove_click(_RevdentrEvents_clickEventHandler handler)
        {
            lock (this)
            {
                // A null list means no connection is open, so there is nothing to unadvise or
                // release.
                if ((m_aEventSinkHelpers != null))
                {
                    // count is read once, before RemoveAt, and is not updated afterwards. Both the
                    // loop bound and the check for the last helper use it as the list size before
                    // this removal.
                    int count = m_aEventSinkHelpers.Count;
                    int index = 0;
                    if ((0 < count))
                    {
                        do
                        {
                            _RevdentrEvents_SinkHelper sinkHelper = ((_RevdentrEvents_SinkHelper)(m_aEventSinkHelpers[index]));
                            // Helpers made by the other add methods leave the click slot null and
                            // are skipped here. The null test comes first so Equals is never
                            // called on a null delegate.
                            if (((null != sinkHelper.m_clickDelegate) 
                                        && (true == sinkHelper.m_clickDelegate.Equals(handler))))
                            {
                                // Only this one entry is removed. An equal delegate added a second
                                // time stays registered until another call to remove_click.
                                m_aEventSinkHelpers.RemoveAt(index);
                                m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                                // Because count is the size before removal, 1 < count means other
                                // helpers remain. Example: with one click helper and one paint
                                // helper, count is 2, so one helper goes and the connection stays
                                // open. With only this helper, count is 1 and the code falls
                                // through to the release.
                                if ((1 < count))
                                {
                                    break;
                                }
                                // Releases this wrapper's reference to the connection point. No
                                // helper is advised on it any longer.
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
                                m_ConnectionPoint = null;
                                // The list is nulled along with the connection point, so the two
                                // stay null together. The next add sees the null connection point
                                // and calls Init.
                                m_aEventSinkHelpers = null;
                                break;
                            }
                            // The index moves on only after a mismatch. Every path that removes an
                            // entry also breaks out, so RemoveAt never shifts an element the loop
                            // still has to visit.
                            index = (index + 1);
                        }
                        while ((index < count));
                    }
                }
            }
        }

        /// <summary>
        /// Does the same steps as add_click for help handlers: take the lock, run Init if needed,
        /// advise a new helper, keep its cookie, set only the help slot and append the helper.
        /// </summary>
        public void add_help(_RevdentrEvents_helpEventHandler handler)
        {
            lock (this)
            {
                if ((m_ConnectionPoint == null))
                {
                    Init();
                }
                _RevdentrEvents_SinkHelper sinkHelper = new _RevdentrEvents_SinkHelper();
                int cookie = 0;
                m_ConnectionPoint.Advise(sinkHelper, out cookie);
                sinkHelper.m_dwCookie = cookie;
                // Filling only the help slot means a helper made by this method can match nothing
                // but remove_help.
                sinkHelper.m_helpDelegate = handler;
                m_aEventSinkHelpers.Add(sinkHelper);
            }
        }

        /// <summary>
        /// Mirrors remove_click for help handlers. Only m_helpDelegate is compared, so a delegate
        /// held in any other slot never matches here.
        /// </summary>
        public void remove_help(_RevdentrEvents_helpEventHandler handler)
        {
            lock (this)
            {
                // The list is null before any add and after the last remove. In that state the
                // method returns without touching the connection point.
                if ((m_aEventSinkHelpers != null))
                {
                    int count = m_aEventSinkHelpers.Count;
                    int index = 0;
                    if ((0 < count))
                    {
                        do
                        {
                            _RevdentrEvents_SinkHelper sinkHelper = ((_RevdentrEvents_SinkHelper)(m_aEventSinkHelpers[index]));
                            if (((null != sinkHelper.m_helpDelegate) 
                                        && (true == sinkHelper.m_helpDelegate.Equals(handler))))
                            {
                                m_aEventSinkHelpers.RemoveAt(index);
                                m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                                // Example: with three helpers of any kinds, count is 3, so after
                                // this removal two remain and the connection point is kept.
                                if ((1 < count))
                                {
                                    break;
                                }
                                // Reached only when count was 1, which means the helper just
                                // unadvised was the last one of any kind.
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
                                m_ConnectionPoint = null;
                                m_aEventSinkHelpers = null;
                                break;
                            }
                            index = (index + 1);
                        }
                        while ((index < count));
                    }
                }
            }
        }

        /// <summary>
        /// Registers a move handler. The whole method runs under lock(this), the same lock every
        /// add and remove takes, so a concurrent remove cannot release the connection point between
        /// the null check and Advise.
        /// </summary>
        public void add_move(_RevdentrEvents_moveEventHandler handler)
        {
            lock (this)
            {
                if ((m_ConnectionPoint == null))
                {
                    Init();
                }
                _RevdentrEvents_SinkHelper sinkHelper = new _RevdentrEvents_SinkHelper();
                int cookie = 0;
                m_ConnectionPoint.Advise(sinkHelper, out cookie);
                sinkHelper.m_dwCookie = cookie;
                // The move slot alone is set. The helper's other delegate slots are not assigned
                // here.
                sinkHelper.m_moveDelegate = handler;
                // The helper is appended at the end, so the list keeps the order of adding across
                // all event kinds.
                m_aEventSinkHelpers.Add(sinkHelper);
            }
        }

        /// <summary>
        /// Removes one move handler. The search starts at index 0, so the earliest added equal
        /// delegate is removed first.
        /// </summary>
        public void remove_move(_RevdentrEvents_moveEventHandler handler)
        {
            lock (this)
            {
                if ((m_aEventSinkHelpers != null))
                {
                    int count = m_aEventSinkHelpers.Count;
                    int index = 0;
                    if ((0 < count))
                    {
                        do
                        {
                            _RevdentrEvents_SinkHelper sinkHelper = ((_RevdentrEvents_SinkHelper)(m_aEventSinkHelpers[index]));
                            if (((null != sinkHelper.m_moveDelegate) 
                                        && (true == sinkHelper.m_moveDelegate.Equals(handler))))
                            {
                                m_aEventSinkHelpers.RemoveAt(index);
                                // The cookie Advise returned in add_move identifies which
                                // connection to cut.
                                m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                                if ((1 < count))
                                {
                                    break;
                                }
                                // Only the connection point is released here. The container field
                                // stays set, so the provider can connect again later.
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
                                m_ConnectionPoint = null;
                                m_aEventSinkHelpers = null;
                                break;
                            }
                            index = (index + 1);
                        }
                        while ((index < count));
                    }
                }
            }
        }

        /// <summary>
        /// Adds a keyUp handler. If Init or Advise throws, the list is left unchanged and no cookie
        /// is stored.
        /// </summary>
        public void add_keyUp(_RevdentrEvents_keyUpEventHandler handler)
        {
            lock (this)
            {
                if ((m_ConnectionPoint == null))
                {
                    Init();
                }
                _RevdentrEvents_SinkHelper sinkHelper = new _RevdentrEvents_SinkHelper();
                int cookie = 0;
                m_ConnectionPoint.Advise(sinkHelper, out cookie);
                sinkHelper.m_dwCookie = cookie;
                // This helper answers keyUp and no other event kind.
                sinkHelper.m_keyUpDelegate = handler;
                m_aEventSinkHelpers.Add(sinkHelper);
            }
        }

        /// <summary>
        /// Removes one keyUp handler. If it was the last helper of any kind, the whole connection
        /// is taken down.
        /// </summary>
        public void remove_keyUp(_RevdentrEvents_keyUpEventHandler handler)
        {
            lock (this)
            {
                if ((m_aEventSinkHelpers != null))
                {
                    int count = m_aEventSinkHelpers.Count;
                    int index = 0;
                    if ((0 < count))
                    {
                        do
                        {
                            _RevdentrEvents_SinkHelper sinkHelper = ((_RevdentrEvents_SinkHelper)(m_aEventSinkHelpers[index]));
                            if (((null != sinkHelper.m_keyUpDelegate) 
                                        && (true == sinkHelper.m_keyUpDelegate.Equals(handler))))
                            {
                                m_aEventSinkHelpers.RemoveAt(index);
                                m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                                // The test does not depend on event kind: one remaining click
                                // helper is enough to keep the connection point open for keyUp
                                // removals.
                                if ((1 < count))
                                {
                                    break;
                                }
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
                                m_ConnectionPoint = null;
                                m_aEventSinkHelpers = null;
                                break;
                            }
                            index = (index + 1);
                        }
                        while ((index < count));
                    }
                }
            }
        }

        /// <summary>
        /// Registers a paint handler with its own helper and cookie, using the same lazy-Init
        /// pattern as the other add methods.
        /// </summary>
        public void add_paint(_RevdentrEvents_paintEventHandler handler)
        {
            lock (this)
            {
                if ((m_ConnectionPoint == null))
                {
                    Init();
                }
                _RevdentrEvents_SinkHelper sinkHelper = new _RevdentrEvents_SinkHelper();
                int cookie = 0;
                m_ConnectionPoint.Advise(sinkHelper, out cookie);
                sinkHelper.m_dwCookie = cookie;
                // Only the paint slot is set. remove_paint relies on this to pick out the helper.
                sinkHelper.m_paintDelegate = handler;
                m_aEventSinkHelpers.Add(sinkHelper);
            }
        }

        /// <summary>
        /// Removes the first paint helper with an equal delegate. A handler that was never added
        /// leaves both the list and the connection untouched.
        /// </summary>
        public void remove_paint(_RevdentrEvents_paintEventHandler handler)
        {
            lock (this)
            {
                if ((m_aEventSinkHelpers != null))
                {
                    int count = m_aEventSinkHelpers.Count;
                    int index = 0;
                    if ((0 < count))
                    {
                        do
                        {
                            _RevdentrEvents_SinkHelper sinkHelper = ((_RevdentrEvents_SinkHelper)(m_aEventSinkHelpers[index]));
                            if (((null != sinkHelper.m_paintDelegate) 
                                        && (true == sinkHelper.m_paintDelegate.Equals(handler))))
                            {
                                m_aEventSinkHelpers.RemoveAt(index);
                                m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                                if ((1 < count))
                                {
                                    break;
                                }
                                // Dropping the last reference this class holds on the connection
                                // point lets the next add_paint rebuild it through Init.
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
                                m_ConnectionPoint = null;
                                m_aEventSinkHelpers = null;
                                break;
                            }
                            index = (index + 1);
                        }
                        while ((index < count));
                    }
                }
            }
        }

        /// <summary>
        /// Adds a keyDown handler. Because the connection point is set up lazily, a provider whose
        /// events are never subscribed never calls FindConnectionPoint.
        /// </summary>
        public void add_keyDown(_RevdentrEvents_keyDownEventHandler handler)
        {
            lock (this)
            {
                if ((m_ConnectionPoint == null))
                {
                    Init();
                }
                _RevdentrEvents_SinkHelper sinkHelper = new _RevdentrEvents_SinkHelper();
                int cookie = 0;
                m_ConnectionPoint.Advise(sinkHelper, out cookie);
                sinkHelper.m_dwCookie = cookie;
                // keyDown gets its own delegate slot on the helper, separate from keyUp and
                // keyPress.
                sinkHelper.m_keyDownDelegate = handler;
                m_aEventSinkHelpers.Add(sinkHelper);
            }
        }

        /// <summary>
        /// Removes one keyDown handler by comparing only the keyDown slot of each helper.
        /// </summary>
        public void remove_keyDown(_RevdentrEvents_keyDownEventHandler handler)
        {
            lock (this)
            {
                if ((m_aEventSinkHelpers != null))
                {
                    int count = m_aEventSinkHelpers.Count;
                    int index = 0;
                    if ((0 < count))
                    {
                        do
                        {
                            _RevdentrEvents_SinkHelper sinkHelper = ((_RevdentrEvents_SinkHelper)(m_aEventSinkHelpers[index]));
                            if (((null != sinkHelper.m_keyDownDelegate) 
                                        && (true == sinkHelper.m_keyDownDelegate.Equals(handler))))
                            {
                                m_aEventSinkHelpers.RemoveAt(index);
                                m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                                // Example: one keyDown helper and one keyUp helper give count 2,
                                // so the connection stays open for keyUp.
                                if ((1 < count))
                                {
                                    break;
                                }
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
                                m_ConnectionPoint = null;
                                m_aEventSinkHelpers = null;
                                break;
                            }
                            index = (index + 1);
                        }
                        while ((index < count));
                    }
                }
            }
        }

        /// <summary>
        /// Registers a doubleClick handler. This slot is separate from click, so a click handler
        /// and a doubleClick handler each need their own add.
        /// </summary>
        public void add_doubleClick(_RevdentrEvents_doubleClickEventHandler handler)
        {
            lock (this)
            {
                if ((m_ConnectionPoint == null))
                {
                    Init();
                }
                _RevdentrEvents_SinkHelper sinkHelper = new _RevdentrEvents_SinkHelper();
                int cookie = 0;
                m_ConnectionPoint.Advise(sinkHelper, out cookie);
                sinkHelper.m_dwCookie = cookie;
                // Only the doubleClick slot is set on this helper.
                sinkHelper.m_doubleClickDelegate = handler;
                m_aEventSinkHelpers.Add(sinkHelper);
            }
        }

        /// <summary>
        /// Removes one doubleClick handler. A click helper holding the same method is not matched,
        /// because only m_doubleClickDelegate is compared.
        /// </summary>
        public void remove_doubleClick(_RevdentrEvents_doubleClickEventHandler handler)
        {
            lock (this)
            {
                if ((m_aEventSinkHelpers != null))
                {
                    int count = m_aEventSinkHelpers.Count;
                    int index = 0;
                    if ((0 < count))
                    {
                        do
                        {
                            _RevdentrEvents_SinkHelper sinkHelper = ((_RevdentrEvents_SinkHelper)(m_aEventSinkHelpers[index]));
                            if (((null != sinkHelper.m_doubleClickDelegate) 
                                        && (true == sinkHelper.m_doubleClickDelegate.Equals(handler))))
                            {
                                m_aEventSinkHelpers.RemoveAt(index);
                                m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                                if ((1 < count))
                                {
                                    break;
                                }
                                // Runs only when this was the single helper left, so no other
                                // handler loses its connection.
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
                                m_ConnectionPoint = null;
                                m_aEventSinkHelpers = null;
                                break;
                            }
                            index = (index + 1);
                        }
                        while ((index < count));
                    }
                }
            }
        }

        /// <summary>
        /// Adds a layout handler through its own Advise call and cookie.
        /// </summary>
        public void add_layout(_RevdentrEvents_layoutEventHandler handler)
        {
            lock (this)
            {
                if ((m_ConnectionPoint == null))
                {
                    Init();
                }
                _RevdentrEvents_SinkHelper sinkHelper = new _RevdentrEvents_SinkHelper();
                int cookie = 0;
                m_ConnectionPoint.Advise(sinkHelper, out cookie);
                sinkHelper.m_dwCookie = cookie;
                // Sets only the layout slot, which is what remove_layout later compares.
                sinkHelper.m_layoutDelegate = handler;
                m_aEventSinkHelpers.Add(sinkHelper);
            }
        }

        /// <summary>
        /// Removes one layout handler. The scan stops at the first match, so later duplicates stay
        /// registered.
        /// </summary>
        public void remove_layout(_RevdentrEvents_layoutEventHandler handler)
        {
            lock (this)
            {
                if ((m_aEventSinkHelpers != null))
                {
                    int count = m_aEventSinkHelpers.Count;
                    int index = 0;
                    if ((0 < count))
                    {
                        do
                        {
                            // Each element is cast to the helper type because the list is an
                            // untyped ArrayList.
                            _RevdentrEvents_SinkHelper sinkHelper = ((_RevdentrEvents_SinkHelper)(m_aEventSinkHelpers[index]));
                            if (((null != sinkHelper.m_layoutDelegate) 
                                        && (true == sinkHelper.m_layoutDelegate.Equals(handler))))
                            {
                                m_aEventSinkHelpers.RemoveAt(index);
                                m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                                if ((1 < count))
                                {
                                    break;
                                }
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
                                m_ConnectionPoint = null;
                                m_aEventSinkHelpers = null;
                                break;
                            }
                            index = (index + 1);
                        }
                        while ((index < count));
                    }
                }
            }
        }

        /// <summary>
        /// Registers a mouseDown handler. Every added handler keeps a helper in the list until the
        /// matching remove runs.
        /// </summary>
        public void add_mouseDown(_RevdentrEvents_mouseDownEventHandler handler)
        {
            lock (this)
            {
                if ((m_ConnectionPoint == null))
                {
                    Init();
                }
                _RevdentrEvents_SinkHelper sinkHelper = new _RevdentrEvents_SinkHelper();
                int cookie = 0;
                m_ConnectionPoint.Advise(sinkHelper, out cookie);
                sinkHelper.m_dwCookie = cookie;
                // Only the mouseDown slot is set.
                sinkHelper.m_mouseDownDelegate = handler;
                m_aEventSinkHelpers.Add(sinkHelper);
            }
        }

        /// <summary>
        /// Removes one mouseDown handler. If that leaves the list empty, the connection point is
        /// released and the list is nulled.
        /// </summary>
        public void remove_mouseDown(_RevdentrEvents_mouseDownEventHandler handler)
        {
            lock (this)
            {
                if ((m_aEventSinkHelpers != null))
                {
                    int count = m_aEventSinkHelpers.Count;
                    int index = 0;
                    if ((0 < count))
                    {
                        do
                        {
                            _RevdentrEvents_SinkHelper sinkHelper = ((_RevdentrEvents_SinkHelper)(m_aEventSinkHelpers[index]));
                            if (((null != sinkHelper.m_mouseDownDelegate) 
                                        && (true == sinkHelper.m_mouseDownDelegate.Equals(handler))))
                            {
                                // Removed from the list before Unadvise is called with its cookie.
                                m_aEventSinkHelpers.RemoveAt(index);
                                m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                                if ((1 < count))
                                {
                                    break;
                                }
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
                                m_ConnectionPoint = null;
                                m_aEventSinkHelpers = null;
                                break;
                            }
                            index = (index + 1);
                        }
                        while ((index < count));
                    }
                }
            }
        }

        /// <summary>
        /// Adds a mouseMove handler. It takes the same lock as all the other add and remove
        /// methods.
        /// </summary>
        public void add_mouseMove(_RevdentrEvents_mouseMoveEventHandler handler)
        {
            lock (this)
            {
                if ((m_ConnectionPoint == null))
                {
                    Init();
                }
                _RevdentrEvents_SinkHelper sinkHelper = new _RevdentrEvents_SinkHelper();
                int cookie = 0;
                m_ConnectionPoint.Advise(sinkHelper, out cookie);
                sinkHelper.m_dwCookie = cookie;
                // Only the mouseMove slot is set on this helper.
                sinkHelper.m_mouseMoveDelegate = handler;
                m_aEventSinkHelpers.Add(sinkHelper);
            }
        }

        /// <summary>
        /// Removes one mouseMove handler. Nothing changes when no helper holds an equal mouseMove
        /// delegate.
        /// </summary>
        public void remove_mouseMove(_RevdentrEvents_mouseMoveEventHandler handler)
        {
            lock (this)
            {
                if ((m_aEventSinkHelpers != null))
                {
                    int count = m_aEventSinkHelpers.Count;
                    int index = 0;
                    if ((0 < count))
                    {
                        do
                        {
                            _RevdentrEvents_SinkHelper sinkHelper = ((_RevdentrEvents_SinkHelper)(m_aEventSinkHelpers[index]));
                            if (((null != sinkHelper.m_mouseMoveDelegate) 
                                        && (true == sinkHelper.m_mouseMoveDelegate.Equals(handler))))
                            {
                                m_aEventSinkHelpers.RemoveAt(index);
                                m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                                if ((1 < count))
                                {
                                    break;
                                }
                                // Reached only when count was 1, so the helper just removed was
                                // the last one of any kind.
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
                                m_ConnectionPoint = null;
                                m_aEventSinkHelpers = null;
                                break;
                            }
                            index = (index + 1);
                        }
                        while ((index < count));
                    }
                }
            }
        }

        /// <summary>
        /// Registers a keyPress handler with its own helper and cookie.
        /// </summary>
        public void add_keyPress(_RevdentrEvents_keyPressEventHandler handler)
        {
            lock (this)
            {
                if ((m_ConnectionPoint == null))
                {
                    Init();
                }
                _RevdentrEvents_SinkHelper sinkHelper = new _RevdentrEvents_SinkHelper();
                int cookie = 0;
                m_ConnectionPoint.Advise(sinkHelper, out cookie);
                sinkHelper.m_dwCookie = cookie;
                // Sets only the keyPress slot, separate from keyDown and keyUp.
                sinkHelper.m_keyPressDelegate = handler;
                m_aEventSinkHelpers.Add(sinkHelper);
            }
        }

        /// <summary>
        /// Removes one keyPress handler, the earliest added equal one.
        /// </summary>
        public void remove_keyPress(_RevdentrEvents_keyPressEventHandler handler)
        {
            lock (this)
            {
                if ((m_aEventSinkHelpers != null))
                {
                    int count = m_aEventSinkHelpers.Count;
                    int index = 0;
                    if ((0 < count))
                    {
                        do
                        {
                            _RevdentrEvents_SinkHelper sinkHelper = ((_RevdentrEvents_SinkHelper)(m_aEventSinkHelpers[index]));
                            if (((null != sinkHelper.m_keyPressDelegate) 
                                        && (true == sinkHelper.m_keyPressDelegate.Equals(handler))))
                            {
                                // One entry is removed, and then the loop always breaks, so the
                                // stale count is never used again as a loop bound.
                                m_aEventSinkHelpers.RemoveAt(index);
                                m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                                if ((1 < count))
                                {
                                    break;
                                }
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
                                m_ConnectionPoint = null;
                                m_aEventSinkHelpers = null;
                                break;
                            }
                            index = (index + 1);
                        }
                        while ((index < count));
                    }
                }
            }
        }

        /// <summary>
        /// Adds a resize handler. The connection point is looked up only if no helper is currently
        /// registered.
        /// </summary>
        public void add_resize(_RevdentrEvents_resizeEventHandler handler)
        {
            lock (this)
            {
                if ((m_ConnectionPoint == null))
                {
                    Init();
                }
                _RevdentrEvents_SinkHelper sinkHelper = new _RevdentrEvents_SinkHelper();
                int cookie = 0;
                m_ConnectionPoint.Advise(sinkHelper, out cookie);
                sinkHelper.m_dwCookie = cookie;
                // Only the resize slot is set.
                sinkHelper.m_resizeDelegate = handler;
                m_aEventSinkHelpers.Add(sinkHelper);
            }
        }

        /// <summary>
        /// Removes one resize handler by comparing the resize slot of each helper in list order.
        /// </summary>
        public void remove_resize(_RevdentrEvents_resizeEventHandler handler)
        {
            lock (this)
            {
                if ((m_aEventSinkHelpers != null))
                {
                    int count = m_aEventSinkHelpers.Count;
                    int index = 0;
                    if ((0 < count))
                    {
                        do
                        {
                            _RevdentrEvents_SinkHelper sinkHelper = ((_RevdentrEvents_SinkHelper)(m_aEventSinkHelpers[index]));
                            if (((null != sinkHelper.m_resizeDelegate) 
                                        && (true == sinkHelper.m_resizeDelegate.Equals(handler))))
                            {
                                m_aEventSinkHelpers.RemoveAt(index);
                                m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                                if ((1 < count))
                                {
                                    break;
                                }
                                // Releases the connection point after the final Unadvise, because
                                // count was 1.
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
                                m_ConnectionPoint = null;
                                m_aEventSinkHelpers = null;
                                break;
                            }
                            index = (index + 1);
                        }
                        while ((index < count));
                    }
                }
            }
        }

        /// <summary>
        /// Registers a mouseEnter handler through a separate Advise call.
        /// </summary>
        public void add_mouseEnter(_RevdentrEvents_mouseEnterEventHandler handler)
        {
            lock (this)
            {
                if ((m_ConnectionPoint == null))
                {
                    Init();
                }
                _RevdentrEvents_SinkHelper sinkHelper = new _RevdentrEvents_SinkHelper();
                int cookie = 0;
                m_ConnectionPoint.Advise(sinkHelper, out cookie);
                sinkHelper.m_dwCookie = cookie;
                // Only the mouseEnter slot is set, so this helper matches only remove_mouseEnter.
                sinkHelper.m_mouseEnterDelegate = handler;
                m_aEventSinkHelpers.Add(sinkHelper);
            }
        }

        /// <summary>
        /// Removes one mouseEnter handler. A null list, or a list with no match, leaves everything
        /// as it was.
        /// </summary>
        public void remove_mouseEnter(_RevdentrEvents_mouseEnterEventHandler handler)
        {
            lock (this)
            {
                if ((m_aEventSinkHelpers != null))
                {
                    int count = m_aEventSinkHelpers.Count;
                    int index = 0;
                    if ((0 < count))
                    {
                        do
                        {
                            _RevdentrEvents_SinkHelper sinkHelper = ((_RevdentrEvents_SinkHelper)(m_aEventSinkHelpers[index]));
                            if (((null != sinkHelper.m_mouseEnterDelegate) 
                                        && (true == sinkHelper.m_mouseEnterDelegate.Equals(handler))))
                            {
                                m_aEventSinkHelpers.RemoveAt(index);
                                m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                                if ((1 < count))
                                {
                                    break;
                                }
                                // Reached only when the removed helper was the last one in the
                                // list.
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
                                m_ConnectionPoint = null;
                                m_aEventSinkHelpers = null;
                                break;
                            }
                            index = (index + 1);
                        }
                        while ((index < count));
                    }
                }
            }
        }

        /// <summary>
        /// Adds a mouseLeave handler with its own helper, cookie and list entry.
        /// </summary>
        public void add_mouseLeave(_RevdentrEvents_mouseLeaveEventHandler handler)
        {
            lock (this)
            {
                if ((m_ConnectionPoint == null))
                {
                    Init();
                }
                _RevdentrEvents_SinkHelper sinkHelper = new _RevdentrEvents_SinkHelper();
                int cookie = 0;
                m_ConnectionPoint.Advise(sinkHelper, out cookie);
                sinkHelper.m_dwCookie = cookie;
                // Only the mouseLeave slot is set.
                sinkHelper.m_mouseLeaveDelegate = handler;
                m_aEventSinkHelpers.Add(sinkHelper);
            }
        }

        /// <summary>
        /// Removes one mouseLeave handler, matching with Delegate.Equals on the mouseLeave slot
        /// only.
        /// </summary>
        public void remove_mouseLeave(_RevdentrEvents_mouseLeaveEventHandler handler)
        {
            lock (this)
            {
                if ((m_aEventSinkHelpers != null))
                {
                    int count = m_aEventSinkHelpers.Count;
                    int index = 0;
                    if ((0 < count))
                    {
                        do
                        {
                            _RevdentrEvents_SinkHelper sinkHelper = ((_RevdentrEvents_SinkHelper)(m_aEventSinkHelpers[index]));
                            if (((null != sinkHelper.m_mouseLeaveDelegate) 
                                        && (true == sinkHelper.m_mouseLeaveDelegate.Equals(handler))))
                            {
                                m_aEventSinkHelpers.RemoveAt(index);
                                m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                                if ((1 < count))
                                {
                                    break;
                                }
                                // Releases the connection point once nothing is advised on it. The
                                // next add of any kind runs Init again.
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
                                m_ConnectionPoint = null;
                                m_aEventSinkHelpers = null;
                                break;
                            }
                            index = (index + 1);
                        }
                        while ((index < count));
                    }
                }
            }
        }

        /// <summary>
        /// Registers a mouseWheel handler. Like every add, it opens the connection lazily under the
        /// shared lock.
        /// </summary>
        public void add_mouseWheel(_RevdentrEvents_mouseWheelEventHandler handler)
        {
            lock (this)
            {
                if ((m_ConnectionPoint == null))
                {
                    Init();
                }
                _RevdentrEvents_SinkHelper sinkHelper = new _RevdentrEvents_SinkHelper();
                int cookie = 0;
                m_ConnectionPoint.Advise(sinkHelper, out cookie);
                sinkHelper.m_dwCookie = cookie;
                // Only the mouseWheel slot is set.
                sinkHelper.m_mouseWheelDelegate = handler;
                m_aEventSinkHelpers.Add(sinkHelper);
            }
        }

        /// <summary>
        /// Removes one mouseWheel handler. The search stops at the first match.
        /// </summary>
        public void remove_mouseWheel(_RevdentrEvents_mouseWheelEventHandler handler)
        {
            lock (this)
            {
                if ((m_aEventSinkHelpers != null))
                {
                    int count = m_aEventSinkHelpers.Count;
                    int index = 0;
                    if ((0 < count))
                    {
                        do
                        {
                            _RevdentrEvents_SinkHelper sinkHelper = ((_RevdentrEvents_SinkHelper)(m_aEventSinkHelpers[index]));
                            if (((null != sinkHelper.m_mouseWheelDelegate) 
                                        && (true == sinkHelper.m_mouseWheelDelegate.Equals(handler))))
                            {
                                m_aEventSinkHelpers.RemoveAt(index);
                                m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                                if ((1 < count))
                                {
                                    break;
                                }
                                // Reached only when this helper was the last one registered for
                                // any event.
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
                                m_ConnectionPoint = null;
                                m_aEventSinkHelpers = null;
                                break;
                            }
                            index = (index + 1);
                        }
                        while ((index < count));
                    }
                }
            }
        }

        /// <summary>
        /// Adds a mouseUp handler with its own helper and cookie.
        /// </summary>
        public void add_mouseUp(_RevdentrEvents_mouseUpEventHandler handler)
        {
            lock (this)
            {
                if ((m_ConnectionPoint == null))
                {
                    Init();
                }
                _RevdentrEvents_SinkHelper sinkHelper = new _RevdentrEvents_SinkHelper();
                int cookie = 0;
                m_ConnectionPoint.Advise(sinkHelper, out cookie);
                sinkHelper.m_dwCookie = cookie;
                // Only the mouseUp slot is set, so remove_mouseUp is the only method that can find
                // this helper.
                sinkHelper.m_mouseUpDelegate = handler;
                m_aEventSinkHelpers.Add(sinkHelper);
            }
        }

        /// <summary>
        /// Removes one mouseUp handler. When no other helper of any kind remains, it also releases
        /// the connection point and clears the list.
        /// </summary>
        public void remove_mouseUp(_RevdentrEvents_mouseUpEventHandler handler)
        {
            lock (this)
            {
                if ((m_aEventSinkHelpers != null))
                {
                    int count = m_aEventSinkHelpers.Count;
                    int index = 0;
                    if ((0 < count))
                    {
                        do
                        {
                            _RevdentrEvents_SinkHelper sinkHelper = ((_RevdentrEvents_SinkHelper)(m_aEventSinkHelpers[index]));
                            if (((null != sinkHelper.m_mouseUpDelegate) 
                                        && (true == sinkHelper.m_mouseUpDelegate.Equals(handler))))
                            {
                                m_aEventSinkHelpers.RemoveAt(index);
                                m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                                if ((1 < count))
                                {
                                    break;
                                }
                                // The release happens here only when count was 1, which keeps the
                                // connection open while other handlers still need it.
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
                                m_ConnectionPoint = null;
                                m_aEventSinkHelpers = null;
                                break;
                            }
                            index = (index + 1);
                        }
                        while ((index < count));
                    }
                }
            }
        }

        /// <summary>
        /// Keeps the object as IConnectionPointContainer and does nothing else, so no connection is
        /// made until the first add. A null argument is accepted here and fails only inside Init,
        /// on the first add.
        /// </summary>
        public _RevdentrEvents_EventProvider(object connectionPointContainer)
        {
            // The cast asks the object for IConnectionPointContainer. An object that does not
            // provide it fails here, at construction, not at the first add.
            this.m_ConnectionPointContainer = ((IConnectionPointContainer)(connectionPointContainer));
        }

        public void Dispose()
        {
            // Runs Cleanup directly so its cleanup happens now rather than whenever the garbage
            // collector gets to it.
            Cleanup();
            // Tells the garbage collector not to run the finalizer again, because Dispose has
            // already run it.
            System.GC.SuppressFinalize(this);
        }
    }
}
