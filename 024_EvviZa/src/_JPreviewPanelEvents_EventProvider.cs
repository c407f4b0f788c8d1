/*
 * Turns managed handler additions and removals for sixteen preview panel events into COM
 * connection point subscriptions on a native object passed to the constructor. The constructor
 * only stores the container. The connection point is looked up by Init when the first handler is
 * added, and it is reused until the last handler of any kind is removed. Each add wraps one
 * delegate in its own sink helper, advises that helper, and keeps it with its cookie in a shared
 * list. Each remove searches that list, unadvises the match and, once the list is empty, releases
 * the connection point so a later add starts over with Init. Every add and remove locks on the
 * provider instance, which guards the list and the connection point together.
 */
namespace EvviZa {
    internal sealed partial class _JPreviewPanelEvents_EventProvider : _JPreviewPanelEvents_Event, System.IDisposable {
        /// <summary>
        /// Native object given to the constructor and kept for the provider's lifetime, so Init can
        /// look the connection point up again after the last removal released it.
        /// </summary>
        private System.Runtime.InteropServices.ComTypes.IConnectionPointContainer m_ConnectionPointContainer;
        /// <summary>
        /// One sink helper per added handler, in the order added; each holds its Advise cookie and
        /// exactly one event delegate. It is null whenever m_ConnectionPoint is null, because Init
        /// creates both and the last removal clears both.
        /// </summary>
        private System.Collections.ArrayList m_aEventSinkHelpers;
        /// <summary>
        /// Connection point for the event interface: null before the first add and after the last
        /// remove. Every add method treats null as the signal to call Init.
        /// </summary>
        private System.Runtime.InteropServices.ComTypes.IConnectionPoint m_ConnectionPoint;

        /// <summary>
        /// Resolves the connection point for the event interface named by the GUID below and starts
        /// an empty helper list. It is called only from the add methods, under the lock and only
        /// while m_ConnectionPoint is null, so it never replaces a live connection or drops advised
        /// helpers. If FindConnectionPoint throws, neither field is assigned and the next add tries
        /// again.
        /// </summary>
        private void Init() {
            System.Runtime.InteropServices.ComTypes.IConnectionPoint tempConnectionPoint = null;
            // Interface ID of the event source, built from raw bytes; it must match an interface
            // the native container exposes or the lookup below fails.
            System.Guid IID_Event = new System.Guid(new byte[] {  0xb0,0x24,
            0xed,0x27,0x05,0xf0,0x6a,0x49,
            0x98,0x56,0x4d,0xc5,0x60,0xa1,
            0x75,0x86});

            // Asks the container stored by the constructor for that interface's connection point;
            // the result comes back through the out parameter.
            m_ConnectionPointContainer.FindConnectionPoint(ref IID_Event, out tempConnectionPoint);

            // Stored only after the lookup has returned, so a failed lookup leaves the field null
            // and the lazy check in the add methods still fires.
            m_ConnectionPoint = (System.Runtime.InteropServices.ComTypes.IConnectionPoint)tempConnectionPoint;
            // A fresh empty list; the previous one, if any, was already set to null by the last
            // removal, so no advised helper is lost here.
            m_aEventSinkHelpers = new System.Collections.ArrayList();

        }



        /// <summary>
        /// Subscribes a click handler by giving it a dedicated sink helper and its own Advise
        /// connection, so the native side holds one connection per handler rather than one for the
        /// whole provider. Adding the same delegate twice creates two helpers and two connections,
        /// and each needs its own remove_click.
        /// </summary>
        public void add_click(_JPreviewPanelEvents_clickEventHandler eventSink) {
            // Keeps Init, Advise and the list insert together, so two threads adding the first
            // handlers cannot both run Init and overwrite each other's list.
            lock (this) {
                // The first add after construction, or after the last handler was removed,
                // resolves the connection point before advising.
                if (m_ConnectionPoint == null)
                    Init();

                // Only m_clickDelegate is set on this helper, so remove_click is the only removal
                // method that will find it.
                _JPreviewPanelEvents_SinkHelper helper = new _JPreviewPanelEvents_SinkHelper();
                int cookie = 0;
                // Advise registers the helper with the native source and returns a cookie
                // identifying this one connection; that cookie is the only key Unadvise accepts
                // later.
                m_ConnectionPoint.Advise(helper, out cookie);
                // Stored on the helper so removal can unadvise exactly this connection and leave
                // the others in place.
                helper.m_dwCookie = cookie;
                helper.m_clickDelegate = eventSink;
                // Added to the list only after Advise returned, so if Advise throws the helper is
                // dropped and the list holds only advised connections. If Init had just run, that
                // leaves an empty list with a live connection point, which the removal guard
                // handles.
                m_aEventSinkHelpers.Add(helper);

            }

        }


        /// <summary>
        /// Finds the first helper whose click delegate equals the given handler, unadvises its
        /// cookie and drops it. A handler that was never added, or was already removed, leaves
        /// everything unchanged. Matching uses Delegate.Equals, so a new delegate with the same
        /// target and method matches the one that was added.
        /// </summary>
        public void remove_click(_JPreviewPanelEvents_clickEventHandler eventSink) {
            lock (this) {
                // A null list means nothing was added since construction, or the last handler was
                // already removed, so the call does nothing.
                if (m_aEventSinkHelpers != null) {
                    // Count is read before any RemoveAt; the later comparison with 1 depends on it
                    // being the size before removal.
                    int helperNumber = m_aEventSinkHelpers.Count;

                    // Find the helper the user wants to remove.

                    int i = 0;
                    // Guards against an empty list, which arises when Init created the list but
                    // the first Advise threw; without it the loop would read index 0 and throw.
                    if (0 < helperNumber)
                        for (; ; ) {
                            // Helpers for all sixteen events share one list, so the scan also
                            // passes over helpers whose click slot is null.
                            _JPreviewPanelEvents_SinkHelper helper = (_JPreviewPanelEvents_SinkHelper)m_aEventSinkHelpers[i];

                            // The null test skips helpers made by the other add methods before
                            // Equals is called on their click slot.
                            if (helper.m_clickDelegate != null && helper.m_clickDelegate.Equals(eventSink)) {
                                // Remove it from the list of helper objects.

                                m_aEventSinkHelpers.RemoveAt(i);

                                // Unhook from the connection point.

                                m_ConnectionPoint.Unadvise(helper.m_dwCookie);

                                // If no more event handler sink left, release the 
                                // connection point this object is holding to prevent 
                                // connection point from keeping this object alive.

                                if (helperNumber == 1) {
                                    // helperNumber of 1 means the list is now empty, whatever the
                                    // event type. Example: with one click and one paint handler,
                                    // the count is 2 when click is removed, so the connection
                                    // stays; removing paint then sees 1 and releases it.
                                    System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
                                    // With the field null, the next add calls Init again, which
                                    // asks the stored container for a fresh connection point.
                                    m_ConnectionPoint = null;
                                    // Clearing the list together with the connection point keeps
                                    // both null or both set, the state the null checks in every
                                    // add and remove depend on.
                                    m_aEventSinkHelpers = null;
                                }
                                // Stops at the first match, so a handler added twice needs two
                                // removals. Continuing without adjusting i and helperNumber would
                                // misread the list that RemoveAt has just shifted down.
                                break;
                            }

                            i = i + 1;
                            // All helperNumber entries were examined without a match, so the
                            // handler was not subscribed and nothing changes.
                            if (i >= helperNumber)
                                break;
                        }
                }
            }
        }



        /// <summary>
        /// Subscribes a help handler through its own helper and connection. It follows the same
        /// lazy Init, Advise, cookie and list order as every add method here, so the list stays in
        /// subscription order across all event types.
        /// </summary>
        public void add_help(_JPreviewPanelEvents_helpEventHandler eventSink) {
            lock (this) {
                if (m_ConnectionPoint == null)
                    Init();

                // A helper with only m_helpDelegate set; help and click handlers never share a
                // helper even when the same object subscribes to both.
                _JPreviewPanelEvents_SinkHelper helper = new _JPreviewPanelEvents_SinkHelper();
                int cookie = 0;
                m_ConnectionPoint.Advise(helper, out cookie);
                helper.m_dwCookie = cookie;
                helper.m_helpDelegate = eventSink;
                m_aEventSinkHelpers.Add(helper);

            }

        }


        /// <summary>
        /// Removes the earliest help subscription equal to the handler. Other events' helpers are
        /// skipped because their help slot is null, so a click handler equal to a help handler is
        /// never removed by this call.
        /// </summary>
        public void remove_help(_JPreviewPanelEvents_helpEventHandler eventSink) {
            lock (this) {
                if (m_aEventSinkHelpers != null) {
                    int helperNumber = m_aEventSinkHelpers.Count;

                    // Find the helper the user wants to remove.

                    int i = 0;
                    if (0 < helperNumber)
                        for (; ; ) {
                            _JPreviewPanelEvents_SinkHelper helper = (_JPreviewPanelEvents_SinkHelper)m_aEventSinkHelpers[i];

                            // Equality here compares target and method, not reference identity, so
                            // the caller need not keep the original delegate instance.
                            if (helper.m_helpDelegate != null && helper.m_helpDelegate.Equals(eventSink)) {
                                // Remove it from the list of helper objects.

                                m_aEventSinkHelpers.RemoveAt(i);

                                // Unhook from the connection point.

                                m_ConnectionPoint.Unadvise(helper.m_dwCookie);

                                // If no more event handler sink left, release the 
                                // connection point this object is holding to prevent 
                                // connection point from keeping this object alive.

                                if (helperNumber == 1) {
                                    // Released only when this was the last helper of any kind; any
                                    // remaining click or move helpers keep the shared connection
                                    // point alive.
                                    System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
                                    m_ConnectionPoint = null;
                                    m_aEventSinkHelpers = null;
                                }
                                break;
                            }

                            i = i + 1;
                            if (i >= helperNumber)
                                break;
                        }
                }
            }
        }



        /// <summary>
        /// Subscribes a move handler. The first call on a fresh provider costs an extra
        /// FindConnectionPoint through Init; later calls only Advise.
        /// </summary>
        public void add_move(_JPreviewPanelEvents_moveEventHandler eventSink) {
            lock (this) {
                if (m_ConnectionPoint == null)
                    Init();

                _JPreviewPanelEvents_SinkHelper helper = new _JPreviewPanelEvents_SinkHelper();
                int cookie = 0;
                // Each Advise gets its own cookie, so three move handlers produce three separate
                // native connections.
                m_ConnectionPoint.Advise(helper, out cookie);
                helper.m_dwCookie = cookie;
                helper.m_moveDelegate = eventSink;
                m_aEventSinkHelpers.Add(helper);

            }

        }


        /// <summary>
        /// Removes one move subscription. Example: the list holds click A, move B, move C;
        /// remove_move(C) skips A because its move slot is null, fails to match B, matches C at i =
        /// 2, unadvises C's cookie and, because helperNumber was 3, keeps the connection point.
        /// </summary>
        public void remove_move(_JPreviewPanelEvents_moveEventHandler eventSink) {
            lock (this) {
                if (m_aEventSinkHelpers != null) {
                    int helperNumber = m_aEventSinkHelpers.Count;

                    // Find the helper the user wants to remove.

                    int i = 0;
                    if (0 < helperNumber)
                        for (; ; ) {
                            _JPreviewPanelEvents_SinkHelper helper = (_JPreviewPanelEvents_SinkHelper)m_aEventSinkHelpers[i];

                            // Only the move slot is examined; a helper's other slots are null
                            // because each add fills exactly one.
                            if (helper.m_moveDelegate != null && helper.m_moveDelegate.Equals(eventSink)) {
                                // Remove it from the list of helper objects.

                                m_aEventSinkHelpers.RemoveAt(i);

                                // Unhook from the connection point.

                                m_ConnectionPoint.Unadvise(helper.m_dwCookie);

                                // If no more event handler sink left, release the 
                                // connection point this object is holding to prevent 
                                // connection point from keeping this object alive.

                                if (helperNumber == 1) {
                                    System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
                                    m_ConnectionPoint = null;
                                    m_aEventSinkHelpers = null;
                                }
                                break;
                            }

                            i = i + 1;
                            if (i >= helperNumber)
                                break;
                        }
                }
            }
        }



        /// <summary>
        /// Subscribes a keyUp handler; the lock is on the provider itself, so any outside code that
        /// locks the same instance also blocks this call.
        /// </summary>
        public void add_keyUp(_JPreviewPanelEvents_keyUpEventHandler eventSink) {
            lock (this) {
                if (m_ConnectionPoint == null)
                    Init();

                _JPreviewPanelEvents_SinkHelper helper = new _JPreviewPanelEvents_SinkHelper();
                int cookie = 0;
                // If the native source refuses the connection, Advise throws before the cookie or
                // delegate are stored and the list is left unchanged.
                m_ConnectionPoint.Advise(helper, out cookie);
                helper.m_dwCookie = cookie;
                helper.m_keyUpDelegate = eventSink;
                m_aEventSinkHelpers.Add(helper);

            }

        }


        /// <summary>
        /// Removes the earliest keyUp subscription equal to the handler. If handler H was added
        /// twice, the list holds two keyUp helpers with different cookies; one call unadvises only
        /// the earlier one, and the later connection stays until a second removal.
        /// </summary>
        public void remove_keyUp(_JPreviewPanelEvents_keyUpEventHandler eventSink) {
            lock (this) {
                if (m_aEventSinkHelpers != null) {
                    int helperNumber = m_aEventSinkHelpers.Count;

                    // Find the helper the user wants to remove.

                    int i = 0;
                    if (0 < helperNumber)
                        for (; ; ) {
                            _JPreviewPanelEvents_SinkHelper helper = (_JPreviewPanelEvents_SinkHelper)m_aEventSinkHelpers[i];

                            if (helper.m_keyUpDelegate != null && helper.m_keyUpDelegate.Equals(eventSink)) {
                                // Remove it from the list of helper objects.

                                m_aEventSinkHelpers.RemoveAt(i);

                                // Unhook from the connection point.

                                m_ConnectionPoint.Unadvise(helper.m_dwCookie);

                                // If no more event handler sink left, release the 
                                // connection point this object is holding to prevent 
                                // connection point from keeping this object alive.

                                if (helperNumber == 1) {
                                    // After this release, the next add of any event type goes back
                                    // through Init before advising.
                                    System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
                                    m_ConnectionPoint = null;
                                    m_aEventSinkHelpers = null;
                                }
                                break;
                            }

                            i = i + 1;
                            if (i >= helperNumber)
                                break;
                        }
                }
            }
        }



        /// <summary>
        /// Subscribes a paint handler with its own helper and cookie, in the same order as the
        /// other add methods: lazy Init, Advise, then record.
        /// </summary>
        public void add_paint(_JPreviewPanelEvents_paintEventHandler eventSink) {
            lock (this) {
                if (m_ConnectionPoint == null)
                    Init();

                _JPreviewPanelEvents_SinkHelper helper = new _JPreviewPanelEvents_SinkHelper();
                int cookie = 0;
                m_ConnectionPoint.Advise(helper, out cookie);
                helper.m_dwCookie = cookie;
                // Set after Advise returns; the cookie and the delegate live on the same helper so
                // removal can pair them.
                helper.m_paintDelegate = eventSink;
                m_aEventSinkHelpers.Add(helper);

            }

        }


        /// <summary>
        /// Removes one paint subscription; removing a paint handler while other event handlers
        /// remain only unadvises that one connection.
        /// </summary>
        public void remove_paint(_JPreviewPanelEvents_paintEventHandler eventSink) {
            lock (this) {
                if (m_aEventSinkHelpers != null) {
                    int helperNumber = m_aEventSinkHelpers.Count;

                    // Find the helper the user wants to remove.

                    int i = 0;
                    if (0 < helperNumber)
                        for (; ; ) {
                            _JPreviewPanelEvents_SinkHelper helper = (_JPreviewPanelEvents_SinkHelper)m_aEventSinkHelpers[i];

                            // A null eventSink never matches, because the non-null slot's Equals
                            // returns false for null, so passing null removes nothing.
                            if (helper.m_paintDelegate != null && helper.m_paintDelegate.Equals(eventSink)) {
                                // Remove it from the list of helper objects.

                                m_aEventSinkHelpers.RemoveAt(i);

                                // Unhook from the connection point.

                                m_ConnectionPoint.Unadvise(helper.m_dwCookie);

                                // If no more event handler sink left, release the 
                                // connection point this object is holding to prevent 
                                // connection point from keeping this object alive.

                                if (helperNumber == 1) {
                                    // Here the count of 1 was taken before RemoveAt, so the list
                                    // is already empty when the connection point is released.
                                    System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
                                    m_ConnectionPoint = null;
                                    m_aEventSinkHelpers = null;
                                }
                                break;
                            }

                            i = i + 1;
                            if (i >= helperNumber)
                                break;
                        }
                }
            }
        }



        /// <summary>
        /// Subscribes a keyDown handler. There is no duplicate check, so repeated adds of one
        /// delegate each open a separate native connection.
        /// </summary>
        public void add_keyDown(_JPreviewPanelEvents_keyDownEventHandler eventSink) {
            lock (this) {
                if (m_ConnectionPoint == null)
                    Init();

                _JPreviewPanelEvents_SinkHelper helper = new _JPreviewPanelEvents_SinkHelper();
                int cookie = 0;
                // The cookie out value overwrites the zero it was initialised with; only the
                // returned value is stored.
                m_ConnectionPoint.Advise(helper, out cookie);
                helper.m_dwCookie = cookie;
                helper.m_keyDownDelegate = eventSink;
                m_aEventSinkHelpers.Add(helper);

            }

        }


        /// <summary>
        /// Removes the earliest keyDown subscription equal to the handler, or does nothing if none
        /// matches or the list is null.
        /// </summary>
        public void remove_keyDown(_JPreviewPanelEvents_keyDownEventHandler eventSink) {
            lock (this) {
                if (m_aEventSinkHelpers != null) {
                    int helperNumber = m_aEventSinkHelpers.Count;

                    // Find the helper the user wants to remove.

                    int i = 0;
                    if (0 < helperNumber)
                        for (; ; ) {
                            _JPreviewPanelEvents_SinkHelper helper = (_JPreviewPanelEvents_SinkHelper)m_aEventSinkHelpers[i];

                            // The first equal helper wins, which is the oldest subscription
                            // because adds append to the end.
                            if (helper.m_keyDownDelegate != null && helper.m_keyDownDelegate.Equals(eventSink)) {
                                // Remove it from the list of helper objects.

                                m_aEventSinkHelpers.RemoveAt(i);

                                // Unhook from the connection point.

                                m_ConnectionPoint.Unadvise(helper.m_dwCookie);

                                // If no more event handler sink left, release the 
                                // connection point this object is holding to prevent 
                                // connection point from keeping this object alive.

                                if (helperNumber == 1) {
                                    // Releasing the wrapper ends this provider's hold on the
                                    // native connection point; the nulling that follows keeps the
                                    // released wrapper from being reused.
                                    System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
                                    m_ConnectionPoint = null;
                                    m_aEventSinkHelpers = null;
                                }
                                break;
                            }

                            i = i + 1;
                            if (i >= helperNumber)
                                break;
                        }
                }
            }
        }



        /// <summary>
        /// Subscribes a doubleClick handler through a dedicated helper; its connection stays
        /// independent of any click handler added through add_click.
        /// </summary>
        public void add_doubleClick(_JPreviewPanelEvents_doubleClickEventHandler eventSink) {
            lock (this) {
                if (m_ConnectionPoint == null)
                    Init();

                _JPreviewPanelEvents_SinkHelper helper = new _JPreviewPanelEvents_SinkHelper();
                int cookie = 0;
                m_ConnectionPoint.Advise(helper, out cookie);
                helper.m_dwCookie = cookie;
                // Only the doubleClick slot is filled, so remove_click never finds this helper
                // even if the same delegate object was used for both events.
                helper.m_doubleClickDelegate = eventSink;
                m_aEventSinkHelpers.Add(helper);

            }

        }


        /// <summary>
        /// Removes one doubleClick subscription, scanning the shared list from index 0 upward until
        /// the first equal doubleClick delegate.
        /// </summary>
        public void remove_doubleClick(_JPreviewPanelEvents_doubleClickEventHandler eventSink) {
            lock (this) {
                if (m_aEventSinkHelpers != null) {
                    int helperNumber = m_aEventSinkHelpers.Count;

                    // Find the helper the user wants to remove.

                    int i = 0;
                    if (0 < helperNumber)
                        for (; ; ) {
                            _JPreviewPanelEvents_SinkHelper helper = (_JPreviewPanelEvents_SinkHelper)m_aEventSinkHelpers[i];

                            // Helpers made by add_click have a null doubleClick slot and fail this
                            // test at once.
                            if (helper.m_doubleClickDelegate != null && helper.m_doubleClickDelegate.Equals(eventSink)) {
                                // Remove it from the list of helper objects.

                                m_aEventSinkHelpers.RemoveAt(i);

                                // Unhook from the connection point.

                                m_ConnectionPoint.Unadvise(helper.m_dwCookie);

                                // If no more event handler sink left, release the 
                                // connection point this object is holding to prevent 
                                // connection point from keeping this object alive.

                                if (helperNumber == 1) {
                                    // Triggers only when the provider held exactly one helper
                                    // before this removal; a count of 2 or more keeps the
                                    // connection.
                                    System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
                                    m_ConnectionPoint = null;
                                    m_aEventSinkHelpers = null;
                                }
                                break;
                            }

                            i = i + 1;
                            if (i >= helperNumber)
                                break;
                        }
                }
            }
        }



        /// <summary>
        /// Subscribes a layout handler; the lazy Init here is what lets a provider built around an
        /// idle container avoid any connection point lookup until a handler actually arrives.
        /// </summary>
        public void add_layout(_JPreviewPanelEvents_layoutEventHandler eventSink) {
            lock (this) {
                if (m_ConnectionPoint == null)
                    Init();

                _JPreviewPanelEvents_SinkHelper helper = new _JPreviewPanelEvents_SinkHelper();
                int cookie = 0;
                m_ConnectionPoint.Advise(helper, out cookie);
                helper.m_dwCookie = cookie;
                helper.m_layoutDelegate = eventSink;
                // Appended at the end, so list order reflects subscription order across every
                // event type.
                m_aEventSinkHelpers.Add(helper);

            }

        }


        /// <summary>
        /// Removes the earliest layout subscription equal to the handler and unadvises only that
        /// helper's cookie.
        /// </summary>
        public void remove_layout(_JPreviewPanelEvents_layoutEventHandler eventSink) {
            lock (this) {
                if (m_aEventSinkHelpers != null) {
                    int helperNumber = m_aEventSinkHelpers.Count;

                    // Find the helper the user wants to remove.

                    int i = 0;
                    if (0 < helperNumber)
                        for (; ; ) {
                            _JPreviewPanelEvents_SinkHelper helper = (_JPreviewPanelEvents_SinkHelper)m_aEventSinkHelpers[i];

                            if (helper.m_layoutDelegate != null && helper.m_layoutDelegate.Equals(eventSink)) {
                                // Remove it from the list of helper objects.

                                m_aEventSinkHelpers.RemoveAt(i);

                                // Unhook from the connection point.

                                m_ConnectionPoint.Unadvise(helper.m_dwCookie);

                                // If no more event handler sink left, release the 
                                // connection point this object is holding to prevent 
                                // connection point from keeping this object alive.

                                if (helperNumber == 1) {
                                    System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
                                    m_ConnectionPoint = null;
                                    // Cleared so the null check at the top of every removal turns
                                    // later calls into no-ops until a new add runs Init.
                                    m_aEventSinkHelpers = null;
                                }
                                break;
                            }

                            i = i + 1;
                            if (i >= helperNumber)
                                break;
                        }
                }
            }
        }



        /// <summary>
        /// Subscribes a mouseDown handler with its own connection; the helper holds only this
        /// delegate and the cookie.
        /// </summary>
        public void add_mouseDown(_JPreviewPanelEvents_mouseDownEventHandler eventSink) {
            lock (this) {
                if (m_ConnectionPoint == null)
                    Init();

                _JPreviewPanelEvents_SinkHelper helper = new _JPreviewPanelEvents_SinkHelper();
                int cookie = 0;
                m_ConnectionPoint.Advise(helper, out cookie);
                helper.m_dwCookie = cookie;
                helper.m_mouseDownDelegate = eventSink;
                // Recorded after a successful Advise, so every listed helper has a cookie the
                // connection point issued.
                m_aEventSinkHelpers.Add(helper);

            }

        }


        /// <summary>
        /// Removes one mouseDown subscription; a mouseDown handler never added returns after the
        /// scan without touching the connection.
        /// </summary>
        public void remove_mouseDown(_JPreviewPanelEvents_mouseDownEventHandler eventSink) {
            lock (this) {
                if (m_aEventSinkHelpers != null) {
                    int helperNumber = m_aEventSinkHelpers.Count;

                    // Find the helper the user wants to remove.

                    int i = 0;
                    if (0 < helperNumber)
                        for (; ; ) {
                            _JPreviewPanelEvents_SinkHelper helper = (_JPreviewPanelEvents_SinkHelper)m_aEventSinkHelpers[i];

                            // Both conditions are needed: the null test filters other events'
                            // helpers, and Equals picks the matching handler among mouseDown
                            // helpers.
                            if (helper.m_mouseDownDelegate != null && helper.m_mouseDownDelegate.Equals(eventSink)) {
                                // Remove it from the list of helper objects.

                                m_aEventSinkHelpers.RemoveAt(i);

                                // Unhook from the connection point.

                                m_ConnectionPoint.Unadvise(helper.m_dwCookie);

                                // If no more event handler sink left, release the 
                                // connection point this object is holding to prevent 
                                // connection point from keeping this object alive.

                                if (helperNumber == 1) {
                                    System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
                                    m_ConnectionPoint = null;
                                    m_aEventSinkHelpers = null;
                                }
                                break;
                            }

                            i = i + 1;
                            if (i >= helperNumber)
                                break;
                        }
                }
            }
        }



        /// <summary>
        /// Subscribes a mouseMove handler; like every add here it can throw from Init or Advise, in
        /// which case nothing is recorded for this handler.
        /// </summary>
        public void add_mouseMove(_JPreviewPanelEvents_mouseMoveEventHandler eventSink) {
            lock (this) {
                if (m_ConnectionPoint == null)
                    Init();

                _JPreviewPanelEvents_SinkHelper helper = new _JPreviewPanelEvents_SinkHelper();
                int cookie = 0;
                m_ConnectionPoint.Advise(helper, out cookie);
                helper.m_dwCookie = cookie;
                // Only this slot is filled; the helper's remaining delegate slots stay null for
                // its whole life in the list.
                helper.m_mouseMoveDelegate = eventSink;
                m_aEventSinkHelpers.Add(helper);

            }

        }


        /// <summary>
        /// Removes the earliest mouseMove subscription equal to the handler, leaving later
        /// duplicates and all other events' helpers advised.
        /// </summary>
        public void remove_mouseMove(_JPreviewPanelEvents_mouseMoveEventHandler eventSink) {
            lock (this) {
                if (m_aEventSinkHelpers != null) {
                    int helperNumber = m_aEventSinkHelpers.Count;

                    // Find the helper the user wants to remove.

                    int i = 0;
                    if (0 < helperNumber)
                        for (; ; ) {
                            _JPreviewPanelEvents_SinkHelper helper = (_JPreviewPanelEvents_SinkHelper)m_aEventSinkHelpers[i];

                            if (helper.m_mouseMoveDelegate != null && helper.m_mouseMoveDelegate.Equals(eventSink)) {
                                // Remove it from the list of helper objects.

                                m_aEventSinkHelpers.RemoveAt(i);

                                // Unhook from the connection point.

                                m_ConnectionPoint.Unadvise(helper.m_dwCookie);

                                // If no more event handler sink left, release the 
                                // connection point this object is holding to prevent 
                                // connection point from keeping this object alive.

                                if (helperNumber == 1) {
                                    System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
                                    m_ConnectionPoint = null;
                                    m_aEventSinkHelpers = null;
                                }
                                break;
                            }

                            // The index moves on only when the current helper did not match; a
                            // match always leaves through break above.
                            i = i + 1;
                            if (i >= helperNumber)
                                break;
                        }
                }
            }
        }



        /// <summary>
        /// Subscribes a keyPress handler by advising a new helper; the list and the connection
        /// point are touched only while the lock is held.
        /// </summary>
        public void add_keyPress(_JPreviewPanelEvents_keyPressEventHandler eventSink) {
            lock (this) {
                if (m_ConnectionPoint == null)
                    Init();

                _JPreviewPanelEvents_SinkHelper helper = new _JPreviewPanelEvents_SinkHelper();
                int cookie = 0;
                m_ConnectionPoint.Advise(helper, out cookie);
                helper.m_dwCookie = cookie;
                helper.m_keyPressDelegate = eventSink;
                // The helper is kept in the list so its cookie is still available when
                // remove_keyPress needs to unadvise it.
                m_aEventSinkHelpers.Add(helper);

            }

        }


        /// <summary>
        /// Removes one keyPress subscription. With helpers keyPress H, keyPress H, the first call
        /// removes index 0 and keeps the connection because helperNumber was 2; the second call
        /// removes the other and releases it.
        /// </summary>
        public void remove_keyPress(_JPreviewPanelEvents_keyPressEventHandler eventSink) {
            lock (this) {
                if (m_aEventSinkHelpers != null) {
                    int helperNumber = m_aEventSinkHelpers.Count;

                    // Find the helper the user wants to remove.

                    int i = 0;
                    if (0 < helperNumber)
                        for (; ; ) {
                            _JPreviewPanelEvents_SinkHelper helper = (_JPreviewPanelEvents_SinkHelper)m_aEventSinkHelpers[i];

                            // Equality rather than reference comparison lets a delegate recreated
                            // from the same method and target match.
                            if (helper.m_keyPressDelegate != null && helper.m_keyPressDelegate.Equals(eventSink)) {
                                // Remove it from the list of helper objects.

                                m_aEventSinkHelpers.RemoveAt(i);

                                // Unhook from the connection point.

                                m_ConnectionPoint.Unadvise(helper.m_dwCookie);

                                // If no more event handler sink left, release the 
                                // connection point this object is holding to prevent 
                                // connection point from keeping this object alive.

                                if (helperNumber == 1) {
                                    System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
                                    m_ConnectionPoint = null;
                                    m_aEventSinkHelpers = null;
                                }
                                break;
                            }

                            i = i + 1;
                            if (i >= helperNumber)
                                break;
                        }
                }
            }
        }



        /// <summary>
        /// Subscribes a resize handler; each subscription is independent, so removing one resize
        /// handler leaves any others advised.
        /// </summary>
        public void add_resize(_JPreviewPanelEvents_resizeEventHandler eventSink) {
            lock (this) {
                if (m_ConnectionPoint == null)
                    Init();

                _JPreviewPanelEvents_SinkHelper helper = new _JPreviewPanelEvents_SinkHelper();
                int cookie = 0;
                m_ConnectionPoint.Advise(helper, out cookie);
                helper.m_dwCookie = cookie;
                // The handler goes on its own helper, never on one already in the list.
                helper.m_resizeDelegate = eventSink;
                m_aEventSinkHelpers.Add(helper);

            }

        }


        /// <summary>
        /// Removes the earliest resize subscription equal to the handler; the lock keeps a
        /// concurrent add from changing the list during the scan.
        /// </summary>
        public void remove_resize(_JPreviewPanelEvents_resizeEventHandler eventSink) {
            lock (this) {
                if (m_aEventSinkHelpers != null) {
                    int helperNumber = m_aEventSinkHelpers.Count;

                    // Find the helper the user wants to remove.

                    int i = 0;
                    if (0 < helperNumber)
                        for (; ; ) {
                            _JPreviewPanelEvents_SinkHelper helper = (_JPreviewPanelEvents_SinkHelper)m_aEventSinkHelpers[i];

                            if (helper.m_resizeDelegate != null && helper.m_resizeDelegate.Equals(eventSink)) {
                                // Remove it from the list of helper objects.

                                m_aEventSinkHelpers.RemoveAt(i);

                                // Unhook from the connection point.

                                m_ConnectionPoint.Unadvise(helper.m_dwCookie);

                                // If no more event handler sink left, release the 
                                // connection point this object is holding to prevent 
                                // connection point from keeping this object alive.

                                if (helperNumber == 1) {
                                    // At this point the list is empty, so no advised helper is
                                    // left holding a cookie for the connection point being
                                    // released.
                                    System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
                                    m_ConnectionPoint = null;
                                    m_aEventSinkHelpers = null;
                                }
                                break;
                            }

                            i = i + 1;
                            if (i >= helperNumber)
                                break;
                        }
                }
            }
        }



        /// <summary>
        /// Subscribes a mouseEnter handler; if the connection point was released earlier, Init
        /// first asks the stored container for a new one.
        /// </summary>
        public void add_mouseEnter(_JPreviewPanelEvents_mouseEnterEventHandler eventSink) {
            lock (this) {
                if (m_ConnectionPoint == null)
                    Init();

                _JPreviewPanelEvents_SinkHelper helper = new _JPreviewPanelEvents_SinkHelper();
                int cookie = 0;
                m_ConnectionPoint.Advise(helper, out cookie);
                helper.m_dwCookie = cookie;
                // Only mouseEnter is set, so only remove_mouseEnter will find this helper.
                helper.m_mouseEnterDelegate = eventSink;
                m_aEventSinkHelpers.Add(helper);

            }

        }


        /// <summary>
        /// Removes one mouseEnter subscription; a null list or a scan without a match leaves all
        /// state as it was.
        /// </summary>
        public void remove_mouseEnter(_JPreviewPanelEvents_mouseEnterEventHandler eventSink) {
            lock (this) {
                if (m_aEventSinkHelpers != null) {
                    int helperNumber = m_aEventSinkHelpers.Count;

                    // Find the helper the user wants to remove.

                    int i = 0;
                    if (0 < helperNumber)
                        for (; ; ) {
                            _JPreviewPanelEvents_SinkHelper helper = (_JPreviewPanelEvents_SinkHelper)m_aEventSinkHelpers[i];

                            if (helper.m_mouseEnterDelegate != null && helper.m_mouseEnterDelegate.Equals(eventSink)) {
                                // Remove it from the list of helper objects.

                                m_aEventSinkHelpers.RemoveAt(i);

                                // Unhook from the connection point.

                                m_ConnectionPoint.Unadvise(helper.m_dwCookie);

                                // If no more event handler sink left, release the 
                                // connection point this object is holding to prevent 
                                // connection point from keeping this object alive.

                                if (helperNumber == 1) {
                                    System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
                                    m_ConnectionPoint = null;
                                    m_aEventSinkHelpers = null;
                                }
                                break;
                            }

                            // The counter stops at helperNumber, the size read before the scan,
                            // and no entry is read past it.
                            i = i + 1;
                            if (i >= helperNumber)
                                break;
                        }
                }
            }
        }



        /// <summary>
        /// Subscribes a mouseLeave handler with its own helper; each one costs one Advise call and
        /// one list entry.
        /// </summary>
        public void add_mouseLeave(_JPreviewPanelEvents_mouseLeaveEventHandler eventSink) {
            lock (this) {
                if (m_ConnectionPoint == null)
                    Init();

                _JPreviewPanelEvents_SinkHelper helper = new _JPreviewPanelEvents_SinkHelper();
                int cookie = 0;
                m_ConnectionPoint.Advise(helper, out cookie);
                helper.m_dwCookie = cookie;
                // Stored beside the cookie from the Advise just made, pairing this delegate with
                // that connection.
                helper.m_mouseLeaveDelegate = eventSink;
                m_aEventSinkHelpers.Add(helper);

            }

        }


        /// <summary>
        /// Removes the earliest mouseLeave subscription equal to the handler; helpers for
        /// mouseEnter are skipped because their mouseLeave slot is null.
        /// </summary>
        public void remove_mouseLeave(_JPreviewPanelEvents_mouseLeaveEventHandler eventSink) {
            lock (this) {
                if (m_aEventSinkHelpers != null) {
                    int helperNumber = m_aEventSinkHelpers.Count;

                    // Find the helper the user wants to remove.

                    int i = 0;
                    if (0 < helperNumber)
                        for (; ; ) {
                            _JPreviewPanelEvents_SinkHelper helper = (_JPreviewPanelEvents_SinkHelper)m_aEventSinkHelpers[i];

                            if (helper.m_mouseLeaveDelegate != null && helper.m_mouseLeaveDelegate.Equals(eventSink)) {
                                // Remove it from the list of helper objects.

                                m_aEventSinkHelpers.RemoveAt(i);

                                // Unhook from the connection point.

                                m_ConnectionPoint.Unadvise(helper.m_dwCookie);

                                // If no more event handler sink left, release the 
                                // connection point this object is holding to prevent 
                                // connection point from keeping this object alive.

                                if (helperNumber == 1) {
                                    // Released only when the removed helper was the sole entry;
                                    // otherwise the remaining helpers still depend on this
                                    // connection point.
                                    System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
                                    m_ConnectionPoint = null;
                                    m_aEventSinkHelpers = null;
                                }
                                break;
                            }

                            i = i + 1;
                            if (i >= helperNumber)
                                break;
                        }
                }
            }
        }



        /// <summary>
        /// Subscribes a mouseWheel handler; the new helper goes to the end of the shared list after
        /// any existing subscriptions.
        /// </summary>
        public void add_mouseWheel(_JPreviewPanelEvents_mouseWheelEventHandler eventSink) {
            lock (this) {
                if (m_ConnectionPoint == null)
                    Init();

                _JPreviewPanelEvents_SinkHelper helper = new _JPreviewPanelEvents_SinkHelper();
                int cookie = 0;
                m_ConnectionPoint.Advise(helper, out cookie);
                helper.m_dwCookie = cookie;
                // The only delegate this helper carries; removal compares this slot alone.
                helper.m_mouseWheelDelegate = eventSink;
                m_aEventSinkHelpers.Add(helper);

            }

        }


        /// <summary>
        /// Removes one mouseWheel subscription. Example: with a single mouseWheel helper,
        /// helperNumber is 1, the match is found at i = 0, and the connection point and list are
        /// both released.
        /// </summary>
        public void remove_mouseWheel(_JPreviewPanelEvents_mouseWheelEventHandler eventSink) {
            lock (this) {
                if (m_aEventSinkHelpers != null) {
                    int helperNumber = m_aEventSinkHelpers.Count;

                    // Find the helper the user wants to remove.

                    int i = 0;
                    if (0 < helperNumber)
                        for (; ; ) {
                            _JPreviewPanelEvents_SinkHelper helper = (_JPreviewPanelEvents_SinkHelper)m_aEventSinkHelpers[i];

                            if (helper.m_mouseWheelDelegate != null && helper.m_mouseWheelDelegate.Equals(eventSink)) {
                                // Remove it from the list of helper objects.

                                m_aEventSinkHelpers.RemoveAt(i);

                                // Unhook from the connection point.

                                m_ConnectionPoint.Unadvise(helper.m_dwCookie);

                                // If no more event handler sink left, release the 
                                // connection point this object is holding to prevent 
                                // connection point from keeping this object alive.

                                if (helperNumber == 1) {
                                    System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
                                    m_ConnectionPoint = null;
                                    m_aEventSinkHelpers = null;
                                }
                                break;
                            }

                            i = i + 1;
                            if (i >= helperNumber)
                                break;
                        }
                }
            }
        }



        /// <summary>
        /// Subscribes a mouseUp handler; like the other adds it leaves the provider connected until
        /// the last handler of any event is removed.
        /// </summary>
        public void add_mouseUp(_JPreviewPanelEvents_mouseUpEventHandler eventSink) {
            lock (this) {
                if (m_ConnectionPoint == null)
                    Init();

                _JPreviewPanelEvents_SinkHelper helper = new _JPreviewPanelEvents_SinkHelper();
                int cookie = 0;
                m_ConnectionPoint.Advise(helper, out cookie);
                helper.m_dwCookie = cookie;
                // Assigned after Advise has returned its cookie, completing the helper before it
                // goes into the list.
                helper.m_mouseUpDelegate = eventSink;
                m_aEventSinkHelpers.Add(helper);

            }

        }


        /// <summary>
        /// Removes the earliest mouseUp subscription equal to the handler, unadvising its cookie
        /// and releasing the connection point if it was the last helper.
        /// </summary>
        public void remove_mouseUp(_JPreviewPanelEvents_mouseUpEventHandler eventSink) {
            lock (this) {
                if (m_aEventSinkHelpers != null) {
                    int helperNumber = m_aEventSinkHelpers.Count;

                    // Find the helper the user wants to remove.

                    int i = 0;
                    if (0 < helperNumber)
                        for (; ; ) {
                            _JPreviewPanelEvents_SinkHelper helper = (_JPreviewPanelEvents_SinkHelper)m_aEventSinkHelpers[i];

                            if (helper.m_mouseUpDelegate != null && helper.m_mouseUpDelegate.Equals(eventSink)) {
                                // Remove it from the list of helper objects.

                                m_aEventSinkHelpers.RemoveAt(i);

                                // Unhook from the connection point.

                                m_ConnectionPoint.Unadvise(helper.m_dwCookie);

                                // If no more event handler sink left, release the 
                                // connection point this object is holding to prevent 
                                // connection point from keeping this object alive.

                                if (helperNumber == 1) {
                                    System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
                                    m_ConnectionPoint = null;
                                    m_aEventSinkHelpers = null;
                                }
                                // One removal per call; further equal mouseUp helpers stay
                                // advised.
                                break;
                            }

                            i = i + 1;
                            if (i >= helperNumber)
                                break;
                        }
                }
            }
        }

        // Constructor
        public _JPreviewPanelEvents_EventProvider(object connectionPointContainer) {
            // Casting a COM object to the container interface queries it for that interface, and
            // the cast throws InvalidCastException if the object lacks it. No connection point is
            // looked up here; that waits for the first add.
            m_ConnectionPointContainer = (System.Runtime.InteropServices.ComTypes.IConnectionPointContainer)connectionPointContainer;
        }

        /// <summary>
        /// Runs the finalizer's cleanup immediately, then calls SuppressFinalize so the garbage
        /// collector does not run it a second time; the calls must stay in this order so cleanup
        /// happens before finalization is turned off.
        /// </summary>
        public void Dispose() {
            Cleanup();
            System.GC.SuppressFinalize(this);
        } // Dispose

    } // _JPreviewPanelEvents_EventProvider

} // EvviZa
