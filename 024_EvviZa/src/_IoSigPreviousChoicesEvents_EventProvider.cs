/*
 * Lets .NET code subscribe to and unsubscribe from the events of a COM object that exposes
 * connection points, with one add and one remove method per event. Under a lock on the provider
 * object, the first add looks up the event connection point through the container given to the
 * constructor. Every add then advises a fresh sink helper that carries the handler, and keeps that
 * helper and its cookie in one list shared by all nineteen events. Each remove finds the first
 * helper holding an equal delegate for its event and unadvises it. When the list empties, the
 * remove releases the connection point, so the next add looks it up again.
 */
#pragma warning disable 1591

namespace EvviZa {
    /// <summary>
    ///The _IoSigPreviousChoicesEvents_EventProvider class implements the generic event provider for the _IoSigPreviousChoicesEvents events.
    ///</summary>
    internal sealed partial class _IoSigPreviousChoicesEvents_EventProvider : _IoSigPreviousChoicesEvents_Event, System.IDisposable {

        /// <summary>
        ///Init ensures that the connection point does not get initialized more than once.
        ///</summary>
        private void Init() {
            // Only the add methods call Init, each holding the monitor and only when
            // m_ConnectionPoint is null. Init does not test that itself, so calling it again would
            // replace the helper list with an empty one and lose the cookies of connections
            // already advised.
            System.Runtime.InteropServices.ComTypes.IConnectionPoint cp = null;
            System.Guid g;
            // The sixteen bytes form the identifier of the event interface whose connection point
            // is wanted. The Guid(byte[]) constructor requires exactly 16 bytes and reads them in
            // the Guid's own field order.
            byte[] n = {
            ((byte)(111)),
            ((byte)(78)),
            ((byte)(237)),
            ((byte)(107)),
            ((byte)(176)),
            ((byte)(128)),
            ((byte)(61)),
            ((byte)(72)),
            ((byte)(191)),
            ((byte)(33)),
            ((byte)(235)),
            ((byte)(105)),
            ((byte)(88)),
            ((byte)(26)),
            ((byte)(70)),
            ((byte)(154))};
            g = new System.Guid(n);
            // FindConnectionPoint takes the identifier by reference, as its interop signature
            // requires. A failure HRESULT comes back as an exception, which leaves
            // m_ConnectionPoint null and the list untouched, so the calling add fails without
            // advising and the next add tries the lookup again.
            m_ConnectionPointContainer.FindConnectionPoint(ref g, out cp);
            // The found point goes into the field shared by every add and remove method; a
            // non-null value here is what later adds test to skip Init.
            m_ConnectionPoint = ((System.Runtime.InteropServices.ComTypes.IConnectionPoint)(cp));
            // Each lookup starts a fresh list, so the helper list and the connection point are set
            // together here and are cleared together in a remove when the last helper goes.
            m_aEventSinkHelpers = new System.Collections.ArrayList();
        }
        
        /// <summary>
        ///Add/Remove functions for each event.
        ///</summary>
        public void add_click(_IoSigPreviousChoicesEvents_clickEventHandler a_delegate) {
            // Locks the provider object itself, so adds and removes from several threads see the
            // connection point and the list in step. Monitor.Exit in the finally releases the lock
            // even if Init or Advise throws.
            System.Threading.Monitor.Enter(this);
            try {
                // The connection point is fetched lazily: on the first subscription, or on the
                // first one after the last helper was removed and the point released.
                if ((m_ConnectionPoint == null)) {
                    Init();
                }
                // Every call gets its own sink, even for a delegate already added. Adding the same
                // handler twice creates two connections and two list entries, and each remove
                // takes away only one of them.
                _IoSigPreviousChoicesEvents_SinkHelper helper = new _IoSigPreviousChoicesEvents_SinkHelper();
                int cookie = 0;
                // Advise registers the helper as a sink with the control and yields the cookie
                // that identifies this one connection. If Advise throws, the helper is neither
                // given a delegate nor stored.
                m_ConnectionPoint.Advise(helper, out cookie);
                // The cookie is kept on the helper because Unadvise in the remove methods needs
                // exactly this value to cut this connection.
                helper.m_dwCookie = cookie;
                // Only the click slot is set; every other delegate field on this helper stays
                // null, which is how the other remove methods pass over it.
                helper.m_clickDelegate = a_delegate;
                // The list is shared by all nineteen events, so its count is the number of live
                // connections of every kind, not just clicks.
                m_aEventSinkHelpers.Add(helper);
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Removes one subscription made by add_click: the first helper whose click delegate equals
        /// the argument. Delegate equality compares method and target, so a new delegate built from
        /// the same method on the same object matches. A null or unknown delegate matches nothing,
        /// and the call returns quietly.
        /// </summary>
        public void remove_click(_IoSigPreviousChoicesEvents_clickEventHandler a_delegate) {
            System.Threading.Monitor.Enter(this);
            try {
                // A null list means nothing is subscribed, either because nothing was ever added
                // or because the last helper was already removed, so the method does nothing.
                if ((m_aEventSinkHelpers != null)) {
                    // The count is read before any removal, so numHelpers == 1 below means the
                    // matched helper was the only one left.
                    int numHelpers = m_aEventSinkHelpers.Count;
                    int index = 0;
                    for (
                    ; (index < numHelpers); 
                    index = (index + 1)) {
                        _IoSigPreviousChoicesEvents_SinkHelper helper = ((_IoSigPreviousChoicesEvents_SinkHelper)(m_aEventSinkHelpers[index]));
                        // Helpers made for other events have a null click slot and are skipped;
                        // the null test also keeps Equals from being called on a null field.
                        if (((helper.m_clickDelegate != null) 
                                    && helper.m_clickDelegate.Equals(a_delegate))) {
                            // Removing inside the loop works only because the loop breaks right
                            // after. Entries past the removed index shift down by one.
                            m_aEventSinkHelpers.RemoveAt(index);
                            // Unadvise uses the cookie saved by add_click to end just this
                            // connection; the other helpers keep theirs.
                            m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                            // Example: with one click handler and one paint handler, numHelpers is
                            // 2, so the point stays open for paint. With only the click handler,
                            // numHelpers is 1 and everything is torn down.
                            if ((numHelpers == 1)) {
                                // ReleaseComObject drops the runtime wrapper's reference to the
                                // connection point. The container in m_ConnectionPointContainer is
                                // kept, so a later add can look the point up again.
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
                                m_ConnectionPoint = null;
                                // Nulling the list together with the point restores the empty
                                // state that the add methods test before running Init and that the
                                // remove methods test for an early exit.
                                m_aEventSinkHelpers = null;
                            }
                            // Only the first match is removed per call, so a handler added twice
                            // needs two removes.
                            break;
                        }
                    }
                }
            }
            finally {
                // The lock is released in finally, so an exception from Unadvise or
                // ReleaseComObject still frees it; in that case the helper has already left the
                // list.
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Follows the same steps as add_click but stores the delegate in the help slot of a new
        /// helper. A click handler and a help handler subscribed together share one connection
        /// point but hold two cookies.
        /// </summary>
        public void add_help(_IoSigPreviousChoicesEvents_helpEventHandler a_delegate) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((m_ConnectionPoint == null)) {
                    Init();
                }
                _IoSigPreviousChoicesEvents_SinkHelper helper = new _IoSigPreviousChoicesEvents_SinkHelper();
                int cookie = 0;
                m_ConnectionPoint.Advise(helper, out cookie);
                helper.m_dwCookie = cookie;
                helper.m_helpDelegate = a_delegate;
                m_aEventSinkHelpers.Add(helper);
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Matches only helpers whose help slot equals the argument, so it never removes a click
        /// subscription. Example: for the list [click, help], removing the help handler finds index
        /// 1; numHelpers is 2, so the connection point survives for click.
        /// </summary>
        public void remove_help(_IoSigPreviousChoicesEvents_helpEventHandler a_delegate) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((m_aEventSinkHelpers != null)) {
                    int numHelpers = m_aEventSinkHelpers.Count;
                    int index = 0;
                    for (
                    ; (index < numHelpers); 
                    index = (index + 1)) {
                        _IoSigPreviousChoicesEvents_SinkHelper helper = ((_IoSigPreviousChoicesEvents_SinkHelper)(m_aEventSinkHelpers[index]));
                        if (((helper.m_helpDelegate != null) 
                                    && helper.m_helpDelegate.Equals(a_delegate))) {
                            m_aEventSinkHelpers.RemoveAt(index);
                            m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                            if ((numHelpers == 1)) {
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
                                m_ConnectionPoint = null;
                                m_aEventSinkHelpers = null;
                            }
                            break;
                        }
                    }
                }
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Subscribes a move handler. If this is the first subscription of any kind, Init runs
        /// first, and the point it fetches is reused by all later adds until the list empties.
        /// </summary>
        public void add_move(_IoSigPreviousChoicesEvents_moveEventHandler a_delegate) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((m_ConnectionPoint == null)) {
                    Init();
                }
                _IoSigPreviousChoicesEvents_SinkHelper helper = new _IoSigPreviousChoicesEvents_SinkHelper();
                int cookie = 0;
                m_ConnectionPoint.Advise(helper, out cookie);
                helper.m_dwCookie = cookie;
                helper.m_moveDelegate = a_delegate;
                m_aEventSinkHelpers.Add(helper);
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Scans the list in add order and stops at the first equal move delegate. If nothing
        /// matches, the list, the connections and the connection point are left exactly as they
        /// were.
        /// </summary>
        public void remove_move(_IoSigPreviousChoicesEvents_moveEventHandler a_delegate) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((m_aEventSinkHelpers != null)) {
                    int numHelpers = m_aEventSinkHelpers.Count;
                    int index = 0;
                    for (
                    ; (index < numHelpers); 
                    index = (index + 1)) {
                        _IoSigPreviousChoicesEvents_SinkHelper helper = ((_IoSigPreviousChoicesEvents_SinkHelper)(m_aEventSinkHelpers[index]));
                        if (((helper.m_moveDelegate != null) 
                                    && helper.m_moveDelegate.Equals(a_delegate))) {
                            m_aEventSinkHelpers.RemoveAt(index);
                            m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                            if ((numHelpers == 1)) {
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
                                m_ConnectionPoint = null;
                                m_aEventSinkHelpers = null;
                            }
                            break;
                        }
                    }
                }
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// The lock is taken on the provider instance itself, so any other code that locks the same
        /// instance also waits on adds and removes of keyUp and of every other event.
        /// </summary>
        public void add_keyUp(_IoSigPreviousChoicesEvents_keyUpEventHandler a_delegate) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((m_ConnectionPoint == null)) {
                    Init();
                }
                _IoSigPreviousChoicesEvents_SinkHelper helper = new _IoSigPreviousChoicesEvents_SinkHelper();
                int cookie = 0;
                m_ConnectionPoint.Advise(helper, out cookie);
                helper.m_dwCookie = cookie;
                helper.m_keyUpDelegate = a_delegate;
                m_aEventSinkHelpers.Add(helper);
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// The lookup is linear in the number of helpers of all events: with n helpers, the worst
        /// case checks n keyUp slots, and most of them are null because they belong to other
        /// events.
        /// </summary>
        public void remove_keyUp(_IoSigPreviousChoicesEvents_keyUpEventHandler a_delegate) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((m_aEventSinkHelpers != null)) {
                    int numHelpers = m_aEventSinkHelpers.Count;
                    int index = 0;
                    for (
                    ; (index < numHelpers); 
                    index = (index + 1)) {
                        _IoSigPreviousChoicesEvents_SinkHelper helper = ((_IoSigPreviousChoicesEvents_SinkHelper)(m_aEventSinkHelpers[index]));
                        if (((helper.m_keyUpDelegate != null) 
                                    && helper.m_keyUpDelegate.Equals(a_delegate))) {
                            m_aEventSinkHelpers.RemoveAt(index);
                            m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                            if ((numHelpers == 1)) {
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
                                m_ConnectionPoint = null;
                                m_aEventSinkHelpers = null;
                            }
                            break;
                        }
                    }
                }
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Each PageLoaded subscription is its own COM connection. Three handlers mean three Advise
        /// calls, three cookies and three list entries, and the control sees three sinks.
        /// </summary>
        public void add_PageLoaded(_IoSigPreviousChoicesEvents_PageLoadedEventHandler a_delegate) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((m_ConnectionPoint == null)) {
                    Init();
                }
                _IoSigPreviousChoicesEvents_SinkHelper helper = new _IoSigPreviousChoicesEvents_SinkHelper();
                int cookie = 0;
                m_ConnectionPoint.Advise(helper, out cookie);
                helper.m_dwCookie = cookie;
                helper.m_PageLoadedDelegate = a_delegate;
                m_aEventSinkHelpers.Add(helper);
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// After the first match is unadvised and dropped, a second equal PageLoaded handler stays
        /// subscribed until another remove call reaches it.
        /// </summary>
        public void remove_PageLoaded(_IoSigPreviousChoicesEvents_PageLoadedEventHandler a_delegate) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((m_aEventSinkHelpers != null)) {
                    int numHelpers = m_aEventSinkHelpers.Count;
                    int index = 0;
                    for (
                    ; (index < numHelpers); 
                    index = (index + 1)) {
                        _IoSigPreviousChoicesEvents_SinkHelper helper = ((_IoSigPreviousChoicesEvents_SinkHelper)(m_aEventSinkHelpers[index]));
                        if (((helper.m_PageLoadedDelegate != null) 
                                    && helper.m_PageLoadedDelegate.Equals(a_delegate))) {
                            m_aEventSinkHelpers.RemoveAt(index);
                            m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                            if ((numHelpers == 1)) {
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
                                m_ConnectionPoint = null;
                                m_aEventSinkHelpers = null;
                            }
                            break;
                        }
                    }
                }
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// If Advise throws, the helper is dropped, and the exception leaves after the finally
        /// releases the lock. Any connection point that Init fetched during this call stays in
        /// place with an empty, non-null list.
        /// </summary>
        public void add_paint(_IoSigPreviousChoicesEvents_paintEventHandler a_delegate) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((m_ConnectionPoint == null)) {
                    Init();
                }
                _IoSigPreviousChoicesEvents_SinkHelper helper = new _IoSigPreviousChoicesEvents_SinkHelper();
                int cookie = 0;
                m_ConnectionPoint.Advise(helper, out cookie);
                helper.m_dwCookie = cookie;
                helper.m_paintDelegate = a_delegate;
                m_aEventSinkHelpers.Add(helper);
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Tear-down depends on the count of the whole list, not on paint alone. Removing the last
        /// paint handler while a mouse handler remains keeps the point open.
        /// </summary>
        public void remove_paint(_IoSigPreviousChoicesEvents_paintEventHandler a_delegate) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((m_aEventSinkHelpers != null)) {
                    int numHelpers = m_aEventSinkHelpers.Count;
                    int index = 0;
                    for (
                    ; (index < numHelpers); 
                    index = (index + 1)) {
                        _IoSigPreviousChoicesEvents_SinkHelper helper = ((_IoSigPreviousChoicesEvents_SinkHelper)(m_aEventSinkHelpers[index]));
                        if (((helper.m_paintDelegate != null) 
                                    && helper.m_paintDelegate.Equals(a_delegate))) {
                            m_aEventSinkHelpers.RemoveAt(index);
                            m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                            if ((numHelpers == 1)) {
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
                                m_ConnectionPoint = null;
                                m_aEventSinkHelpers = null;
                            }
                            break;
                        }
                    }
                }
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Stores the handler in the CategoryClick slot. Like every add, it holds the lock across
        /// Init, Advise and the list update, so a concurrent remove cannot release the point
        /// between those steps.
        /// </summary>
        public void add_CategoryClick(_IoSigPreviousChoicesEvents_CategoryClickEventHandler a_delegate) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((m_ConnectionPoint == null)) {
                    Init();
                }
                _IoSigPreviousChoicesEvents_SinkHelper helper = new _IoSigPreviousChoicesEvents_SinkHelper();
                int cookie = 0;
                m_ConnectionPoint.Advise(helper, out cookie);
                helper.m_dwCookie = cookie;
                helper.m_CategoryClickDelegate = a_delegate;
                m_aEventSinkHelpers.Add(helper);
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Example: for the list [paint, CategoryClick, keyDown] with the CategoryClick handler
        /// passed in, numHelpers is 3 and the match is at index 1. RemoveAt leaves [paint,
        /// keyDown], Unadvise ends that connection, and the point stays open.
        /// </summary>
        public void remove_CategoryClick(_IoSigPreviousChoicesEvents_CategoryClickEventHandler a_delegate) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((m_aEventSinkHelpers != null)) {
                    int numHelpers = m_aEventSinkHelpers.Count;
                    int index = 0;
                    for (
                    ; (index < numHelpers); 
                    index = (index + 1)) {
                        _IoSigPreviousChoicesEvents_SinkHelper helper = ((_IoSigPreviousChoicesEvents_SinkHelper)(m_aEventSinkHelpers[index]));
                        if (((helper.m_CategoryClickDelegate != null) 
                                    && helper.m_CategoryClickDelegate.Equals(a_delegate))) {
                            m_aEventSinkHelpers.RemoveAt(index);
                            m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                            if ((numHelpers == 1)) {
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
                                m_ConnectionPoint = null;
                                m_aEventSinkHelpers = null;
                            }
                            break;
                        }
                    }
                }
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// A null delegate is accepted and advised like any other. No remove method can find it
        /// later, since every match first requires a non-null slot.
        /// </summary>
        public void add_keyDown(_IoSigPreviousChoicesEvents_keyDownEventHandler a_delegate) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((m_ConnectionPoint == null)) {
                    Init();
                }
                _IoSigPreviousChoicesEvents_SinkHelper helper = new _IoSigPreviousChoicesEvents_SinkHelper();
                int cookie = 0;
                m_ConnectionPoint.Advise(helper, out cookie);
                helper.m_dwCookie = cookie;
                helper.m_keyDownDelegate = a_delegate;
                m_aEventSinkHelpers.Add(helper);
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Blocks while the monitor is held elsewhere. Once inside, a null list returns at once,
        /// which also covers calls made before any add.
        /// </summary>
        public void remove_keyDown(_IoSigPreviousChoicesEvents_keyDownEventHandler a_delegate) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((m_aEventSinkHelpers != null)) {
                    int numHelpers = m_aEventSinkHelpers.Count;
                    int index = 0;
                    for (
                    ; (index < numHelpers); 
                    index = (index + 1)) {
                        _IoSigPreviousChoicesEvents_SinkHelper helper = ((_IoSigPreviousChoicesEvents_SinkHelper)(m_aEventSinkHelpers[index]));
                        if (((helper.m_keyDownDelegate != null) 
                                    && helper.m_keyDownDelegate.Equals(a_delegate))) {
                            m_aEventSinkHelpers.RemoveAt(index);
                            m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                            if ((numHelpers == 1)) {
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
                                m_ConnectionPoint = null;
                                m_aEventSinkHelpers = null;
                            }
                            break;
                        }
                    }
                }
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// doubleClick has a slot separate from click. Subscribing to both creates two helpers and
        /// two connections, each carrying one delegate.
        /// </summary>
        public void add_doubleClick(_IoSigPreviousChoicesEvents_doubleClickEventHandler a_delegate) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((m_ConnectionPoint == null)) {
                    Init();
                }
                _IoSigPreviousChoicesEvents_SinkHelper helper = new _IoSigPreviousChoicesEvents_SinkHelper();
                int cookie = 0;
                m_ConnectionPoint.Advise(helper, out cookie);
                helper.m_dwCookie = cookie;
                helper.m_doubleClickDelegate = a_delegate;
                m_aEventSinkHelpers.Add(helper);
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// The helper leaves the list before Unadvise runs. If Unadvise throws, the helper is
        /// already gone from the list and the numHelpers == 1 tear-down is skipped.
        /// </summary>
        public void remove_doubleClick(_IoSigPreviousChoicesEvents_doubleClickEventHandler a_delegate) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((m_aEventSinkHelpers != null)) {
                    int numHelpers = m_aEventSinkHelpers.Count;
                    int index = 0;
                    for (
                    ; (index < numHelpers); 
                    index = (index + 1)) {
                        _IoSigPreviousChoicesEvents_SinkHelper helper = ((_IoSigPreviousChoicesEvents_SinkHelper)(m_aEventSinkHelpers[index]));
                        if (((helper.m_doubleClickDelegate != null) 
                                    && helper.m_doubleClickDelegate.Equals(a_delegate))) {
                            m_aEventSinkHelpers.RemoveAt(index);
                            m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                            if ((numHelpers == 1)) {
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
                                m_ConnectionPoint = null;
                                m_aEventSinkHelpers = null;
                            }
                            break;
                        }
                    }
                }
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// An add after a full tear-down runs Init again. Init asks the kept container for the
        /// point anew and starts a new empty list before this helper is added.
        /// </summary>
        public void add_RequestResize(_IoSigPreviousChoicesEvents_RequestResizeEventHandler a_delegate) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((m_ConnectionPoint == null)) {
                    Init();
                }
                _IoSigPreviousChoicesEvents_SinkHelper helper = new _IoSigPreviousChoicesEvents_SinkHelper();
                int cookie = 0;
                m_ConnectionPoint.Advise(helper, out cookie);
                helper.m_dwCookie = cookie;
                helper.m_RequestResizeDelegate = a_delegate;
                m_aEventSinkHelpers.Add(helper);
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// When numHelpers is 1 and a helper matches, the helper is unadvised before
        /// ReleaseComObject, so its cookie is still used on the point it came from.
        /// </summary>
        public void remove_RequestResize(_IoSigPreviousChoicesEvents_RequestResizeEventHandler a_delegate) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((m_aEventSinkHelpers != null)) {
                    int numHelpers = m_aEventSinkHelpers.Count;
                    int index = 0;
                    for (
                    ; (index < numHelpers); 
                    index = (index + 1)) {
                        _IoSigPreviousChoicesEvents_SinkHelper helper = ((_IoSigPreviousChoicesEvents_SinkHelper)(m_aEventSinkHelpers[index]));
                        if (((helper.m_RequestResizeDelegate != null) 
                                    && helper.m_RequestResizeDelegate.Equals(a_delegate))) {
                            m_aEventSinkHelpers.RemoveAt(index);
                            m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                            if ((numHelpers == 1)) {
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
                                m_ConnectionPoint = null;
                                m_aEventSinkHelpers = null;
                            }
                            break;
                        }
                    }
                }
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// The helper enters the list only after Advise returns and its cookie is set, so no listed
        /// helper lacks the cookie that the matching remove needs.
        /// </summary>
        public void add_layout(_IoSigPreviousChoicesEvents_layoutEventHandler a_delegate) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((m_ConnectionPoint == null)) {
                    Init();
                }
                _IoSigPreviousChoicesEvents_SinkHelper helper = new _IoSigPreviousChoicesEvents_SinkHelper();
                int cookie = 0;
                m_ConnectionPoint.Advise(helper, out cookie);
                helper.m_dwCookie = cookie;
                helper.m_layoutDelegate = a_delegate;
                m_aEventSinkHelpers.Add(helper);
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// The break after a match also keeps the loop from reading past the shortened list.
        /// numHelpers still holds the old count, so continuing would index one past the end.
        /// </summary>
        public void remove_layout(_IoSigPreviousChoicesEvents_layoutEventHandler a_delegate) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((m_aEventSinkHelpers != null)) {
                    int numHelpers = m_aEventSinkHelpers.Count;
                    int index = 0;
                    for (
                    ; (index < numHelpers); 
                    index = (index + 1)) {
                        _IoSigPreviousChoicesEvents_SinkHelper helper = ((_IoSigPreviousChoicesEvents_SinkHelper)(m_aEventSinkHelpers[index]));
                        if (((helper.m_layoutDelegate != null) 
                                    && helper.m_layoutDelegate.Equals(a_delegate))) {
                            m_aEventSinkHelpers.RemoveAt(index);
                            m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                            if ((numHelpers == 1)) {
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
                                m_ConnectionPoint = null;
                                m_aEventSinkHelpers = null;
                            }
                            break;
                        }
                    }
                }
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Same shape as the other adds, filling the mouseDown slot. The helper is appended at the
        /// end, so removes of equal mouseDown handlers undo them oldest first.
        /// </summary>
        public void add_mouseDown(_IoSigPreviousChoicesEvents_mouseDownEventHandler a_delegate) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((m_ConnectionPoint == null)) {
                    Init();
                }
                _IoSigPreviousChoicesEvents_SinkHelper helper = new _IoSigPreviousChoicesEvents_SinkHelper();
                int cookie = 0;
                m_ConnectionPoint.Advise(helper, out cookie);
                helper.m_dwCookie = cookie;
                helper.m_mouseDownDelegate = a_delegate;
                m_aEventSinkHelpers.Add(helper);
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Example: adding mouseDown handler h twice gives [h1, h2]. One call removes the entry at
        /// index 0 and unadvises its cookie, leaving h2 subscribed; the point stays open because
        /// numHelpers was 2.
        /// </summary>
        public void remove_mouseDown(_IoSigPreviousChoicesEvents_mouseDownEventHandler a_delegate) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((m_aEventSinkHelpers != null)) {
                    int numHelpers = m_aEventSinkHelpers.Count;
                    int index = 0;
                    for (
                    ; (index < numHelpers); 
                    index = (index + 1)) {
                        _IoSigPreviousChoicesEvents_SinkHelper helper = ((_IoSigPreviousChoicesEvents_SinkHelper)(m_aEventSinkHelpers[index]));
                        if (((helper.m_mouseDownDelegate != null) 
                                    && helper.m_mouseDownDelegate.Equals(a_delegate))) {
                            m_aEventSinkHelpers.RemoveAt(index);
                            m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                            if ((numHelpers == 1)) {
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
                                m_ConnectionPoint = null;
                                m_aEventSinkHelpers = null;
                            }
                            break;
                        }
                    }
                }
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Subscribes a mouseMove handler with its own connection. ArrayList is not synchronized,
        /// so the monitor is what keeps concurrent adds and removes from corrupting the shared
        /// list.
        /// </summary>
        public void add_mouseMove(_IoSigPreviousChoicesEvents_mouseMoveEventHandler a_delegate) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((m_ConnectionPoint == null)) {
                    Init();
                }
                _IoSigPreviousChoicesEvents_SinkHelper helper = new _IoSigPreviousChoicesEvents_SinkHelper();
                int cookie = 0;
                m_ConnectionPoint.Advise(helper, out cookie);
                helper.m_dwCookie = cookie;
                helper.m_mouseMoveDelegate = a_delegate;
                m_aEventSinkHelpers.Add(helper);
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Compares the stored delegate with Equals. Passing a delegate to a different method, or
        /// to the same method on another object, leaves everything unchanged.
        /// </summary>
        public void remove_mouseMove(_IoSigPreviousChoicesEvents_mouseMoveEventHandler a_delegate) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((m_aEventSinkHelpers != null)) {
                    int numHelpers = m_aEventSinkHelpers.Count;
                    int index = 0;
                    for (
                    ; (index < numHelpers); 
                    index = (index + 1)) {
                        _IoSigPreviousChoicesEvents_SinkHelper helper = ((_IoSigPreviousChoicesEvents_SinkHelper)(m_aEventSinkHelpers[index]));
                        if (((helper.m_mouseMoveDelegate != null) 
                                    && helper.m_mouseMoveDelegate.Equals(a_delegate))) {
                            m_aEventSinkHelpers.RemoveAt(index);
                            m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                            if ((numHelpers == 1)) {
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
                                m_ConnectionPoint = null;
                                m_aEventSinkHelpers = null;
                            }
                            break;
                        }
                    }
                }
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Sets only the keyPress slot on a new helper after Advise. The result is one more entry
        /// counted by every remove method's tear-down check.
        /// </summary>
        public void add_keyPress(_IoSigPreviousChoicesEvents_keyPressEventHandler a_delegate) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((m_ConnectionPoint == null)) {
                    Init();
                }
                _IoSigPreviousChoicesEvents_SinkHelper helper = new _IoSigPreviousChoicesEvents_SinkHelper();
                int cookie = 0;
                m_ConnectionPoint.Advise(helper, out cookie);
                helper.m_dwCookie = cookie;
                helper.m_keyPressDelegate = a_delegate;
                m_aEventSinkHelpers.Add(helper);
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Walks the list under the lock. On the first keyPress helper equal to the argument, it
        /// drops the helper and unadvises its cookie, and releases the point only if that helper
        /// was the last of any kind.
        /// </summary>
        public void remove_keyPress(_IoSigPreviousChoicesEvents_keyPressEventHandler a_delegate) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((m_aEventSinkHelpers != null)) {
                    int numHelpers = m_aEventSinkHelpers.Count;
                    int index = 0;
                    for (
                    ; (index < numHelpers); 
                    index = (index + 1)) {
                        _IoSigPreviousChoicesEvents_SinkHelper helper = ((_IoSigPreviousChoicesEvents_SinkHelper)(m_aEventSinkHelpers[index]));
                        if (((helper.m_keyPressDelegate != null) 
                                    && helper.m_keyPressDelegate.Equals(a_delegate))) {
                            m_aEventSinkHelpers.RemoveAt(index);
                            m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                            if ((numHelpers == 1)) {
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
                                m_ConnectionPoint = null;
                                m_aEventSinkHelpers = null;
                            }
                            break;
                        }
                    }
                }
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// resize has its own slot, separate from RequestResize, so a handler added here can only
        /// be matched by remove_resize.
        /// </summary>
        public void add_resize(_IoSigPreviousChoicesEvents_resizeEventHandler a_delegate) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((m_ConnectionPoint == null)) {
                    Init();
                }
                _IoSigPreviousChoicesEvents_SinkHelper helper = new _IoSigPreviousChoicesEvents_SinkHelper();
                int cookie = 0;
                m_ConnectionPoint.Advise(helper, out cookie);
                helper.m_dwCookie = cookie;
                helper.m_resizeDelegate = a_delegate;
                m_aEventSinkHelpers.Add(helper);
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// A RequestResize helper never matches here, because its resize slot is null; the same
        /// holds for every other event's helper in the shared list.
        /// </summary>
        public void remove_resize(_IoSigPreviousChoicesEvents_resizeEventHandler a_delegate) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((m_aEventSinkHelpers != null)) {
                    int numHelpers = m_aEventSinkHelpers.Count;
                    int index = 0;
                    for (
                    ; (index < numHelpers); 
                    index = (index + 1)) {
                        _IoSigPreviousChoicesEvents_SinkHelper helper = ((_IoSigPreviousChoicesEvents_SinkHelper)(m_aEventSinkHelpers[index]));
                        if (((helper.m_resizeDelegate != null) 
                                    && helper.m_resizeDelegate.Equals(a_delegate))) {
                            m_aEventSinkHelpers.RemoveAt(index);
                            m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                            if ((numHelpers == 1)) {
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
                                m_ConnectionPoint = null;
                                m_aEventSinkHelpers = null;
                            }
                            break;
                        }
                    }
                }
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// If Init throws, the exception leaves before a helper is made. Because m_ConnectionPoint
        /// is still null, the next add of any event retries the lookup.
        /// </summary>
        public void add_mouseEnter(_IoSigPreviousChoicesEvents_mouseEnterEventHandler a_delegate) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((m_ConnectionPoint == null)) {
                    Init();
                }
                _IoSigPreviousChoicesEvents_SinkHelper helper = new _IoSigPreviousChoicesEvents_SinkHelper();
                int cookie = 0;
                m_ConnectionPoint.Advise(helper, out cookie);
                helper.m_dwCookie = cookie;
                helper.m_mouseEnterDelegate = a_delegate;
                m_aEventSinkHelpers.Add(helper);
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Returns without effect when the list is null or holds no equal mouseEnter delegate; an
        /// unknown handler raises no exception.
        /// </summary>
        public void remove_mouseEnter(_IoSigPreviousChoicesEvents_mouseEnterEventHandler a_delegate) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((m_aEventSinkHelpers != null)) {
                    int numHelpers = m_aEventSinkHelpers.Count;
                    int index = 0;
                    for (
                    ; (index < numHelpers); 
                    index = (index + 1)) {
                        _IoSigPreviousChoicesEvents_SinkHelper helper = ((_IoSigPreviousChoicesEvents_SinkHelper)(m_aEventSinkHelpers[index]));
                        if (((helper.m_mouseEnterDelegate != null) 
                                    && helper.m_mouseEnterDelegate.Equals(a_delegate))) {
                            m_aEventSinkHelpers.RemoveAt(index);
                            m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                            if ((numHelpers == 1)) {
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
                                m_ConnectionPoint = null;
                                m_aEventSinkHelpers = null;
                            }
                            break;
                        }
                    }
                }
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Subscribes a mouseLeave handler through a new sink and cookie; that cookie is the value
        /// remove_mouseLeave later hands to Unadvise.
        /// </summary>
        public void add_mouseLeave(_IoSigPreviousChoicesEvents_mouseLeaveEventHandler a_delegate) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((m_ConnectionPoint == null)) {
                    Init();
                }
                _IoSigPreviousChoicesEvents_SinkHelper helper = new _IoSigPreviousChoicesEvents_SinkHelper();
                int cookie = 0;
                m_ConnectionPoint.Advise(helper, out cookie);
                helper.m_dwCookie = cookie;
                helper.m_mouseLeaveDelegate = a_delegate;
                m_aEventSinkHelpers.Add(helper);
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Example: when the list holds only [mouseLeave], numHelpers is 1 and the match is at
        /// index 0. The list empties, Unadvise runs, the point is released and both fields are set
        /// to null, so the next add of any event runs Init.
        /// </summary>
        public void remove_mouseLeave(_IoSigPreviousChoicesEvents_mouseLeaveEventHandler a_delegate) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((m_aEventSinkHelpers != null)) {
                    int numHelpers = m_aEventSinkHelpers.Count;
                    int index = 0;
                    for (
                    ; (index < numHelpers); 
                    index = (index + 1)) {
                        _IoSigPreviousChoicesEvents_SinkHelper helper = ((_IoSigPreviousChoicesEvents_SinkHelper)(m_aEventSinkHelpers[index]));
                        if (((helper.m_mouseLeaveDelegate != null) 
                                    && helper.m_mouseLeaveDelegate.Equals(a_delegate))) {
                            m_aEventSinkHelpers.RemoveAt(index);
                            m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                            if ((numHelpers == 1)) {
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
                                m_ConnectionPoint = null;
                                m_aEventSinkHelpers = null;
                            }
                            break;
                        }
                    }
                }
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Same locking and lazy Init as the other adds. The wheel handler goes in the mouseWheel
        /// slot, and the helper goes at the end of the shared list.
        /// </summary>
        public void add_mouseWheel(_IoSigPreviousChoicesEvents_mouseWheelEventHandler a_delegate) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((m_ConnectionPoint == null)) {
                    Init();
                }
                _IoSigPreviousChoicesEvents_SinkHelper helper = new _IoSigPreviousChoicesEvents_SinkHelper();
                int cookie = 0;
                m_ConnectionPoint.Advise(helper, out cookie);
                helper.m_dwCookie = cookie;
                helper.m_mouseWheelDelegate = a_delegate;
                m_aEventSinkHelpers.Add(helper);
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// The matched helper's cookie can still be read after RemoveAt, because the local variable
        /// still references the helper; removing it from the list does not change the helper
        /// object.
        /// </summary>
        public void remove_mouseWheel(_IoSigPreviousChoicesEvents_mouseWheelEventHandler a_delegate) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((m_aEventSinkHelpers != null)) {
                    int numHelpers = m_aEventSinkHelpers.Count;
                    int index = 0;
                    for (
                    ; (index < numHelpers); 
                    index = (index + 1)) {
                        _IoSigPreviousChoicesEvents_SinkHelper helper = ((_IoSigPreviousChoicesEvents_SinkHelper)(m_aEventSinkHelpers[index]));
                        if (((helper.m_mouseWheelDelegate != null) 
                                    && helper.m_mouseWheelDelegate.Equals(a_delegate))) {
                            m_aEventSinkHelpers.RemoveAt(index);
                            m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                            if ((numHelpers == 1)) {
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
                                m_ConnectionPoint = null;
                                m_aEventSinkHelpers = null;
                            }
                            break;
                        }
                    }
                }
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Like every add, on success it leaves m_ConnectionPoint and m_aEventSinkHelpers both
        /// non-null and the new helper last in the list.
        /// </summary>
        public void add_mouseUp(_IoSigPreviousChoicesEvents_mouseUpEventHandler a_delegate) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((m_ConnectionPoint == null)) {
                    Init();
                }
                _IoSigPreviousChoicesEvents_SinkHelper helper = new _IoSigPreviousChoicesEvents_SinkHelper();
                int cookie = 0;
                m_ConnectionPoint.Advise(helper, out cookie);
                helper.m_dwCookie = cookie;
                helper.m_mouseUpDelegate = a_delegate;
                m_aEventSinkHelpers.Add(helper);
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Mirrors add_mouseUp. Together with the other removes, it is what brings the list back to
        /// null once every subscription of every event is gone.
        /// </summary>
        public void remove_mouseUp(_IoSigPreviousChoicesEvents_mouseUpEventHandler a_delegate) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((m_aEventSinkHelpers != null)) {
                    int numHelpers = m_aEventSinkHelpers.Count;
                    int index = 0;
                    for (
                    ; (index < numHelpers); 
                    index = (index + 1)) {
                        _IoSigPreviousChoicesEvents_SinkHelper helper = ((_IoSigPreviousChoicesEvents_SinkHelper)(m_aEventSinkHelpers[index]));
                        if (((helper.m_mouseUpDelegate != null) 
                                    && helper.m_mouseUpDelegate.Equals(a_delegate))) {
                            m_aEventSinkHelpers.RemoveAt(index);
                            m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                            if ((numHelpers == 1)) {
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
                                m_ConnectionPoint = null;
                                m_aEventSinkHelpers = null;
                            }
                            break;
                        }
                    }
                }
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Only stores the parent; no connection is made until an add runs. The cast happens here,
        /// so a parent that does not provide IConnectionPointContainer fails at construction with
        /// InvalidCastException rather than at the first add.
        /// </summary>
        public _IoSigPreviousChoicesEvents_EventProvider(object a_oParent) {
            m_ConnectionPointContainer = ((System.Runtime.InteropServices.ComTypes.IConnectionPointContainer)(a_oParent));
        }
        
        /// <summary>
        /// Calls the class's Cleanup method directly, then SuppressFinalize, so the garbage
        /// collector does not run finalization on this object again afterwards.
        /// </summary>
        public void Dispose() {
            Cleanup();
            System.GC.SuppressFinalize(this);
        }
        /// <summary>
        /// Set once by the constructor and never cleared in the methods here. Init uses it for
        /// every lookup, including lookups after a tear-down.
        /// </summary>
        private System.Runtime.InteropServices.ComTypes.IConnectionPointContainer m_ConnectionPointContainer;
        
        /// <summary>
        /// Holds one sink helper per successful add, of every event kind, in add order. It is null
        /// before the first add and after the last remove, and non-null whenever m_ConnectionPoint
        /// is.
        /// </summary>
        private System.Collections.ArrayList m_aEventSinkHelpers;
        
        /// <summary>
        /// The event connection point shared by all helpers. The add methods test it for null to
        /// decide whether Init must run, and the removes release it when the list empties.
        /// </summary>
        private System.Runtime.InteropServices.ComTypes.IConnectionPoint m_ConnectionPoint;
    }
}
#pragma warning restore 1591
