/*
 * Connects .NET delegates to a COM object's outgoing event interface through the standard
 * connection-point protocol. The constructor only stores the object as an
 * IConnectionPointContainer, and the first add_ call runs Init, which looks up the connection
 * point and creates the helper list. Each add_ call creates a fresh sink helper, calls Advise with
 * it, records the returned cookie and the one delegate it carries, and appends it to the shared
 * list. Each remove_ call scans that list for the first helper holding an equal delegate of its
 * own kind and calls Unadvise with that helper's cookie. When the list held only that helper, it
 * also releases the connection point and clears both fields, so the next add_ starts over. Every
 * add and remove method locks on this instance, so calls never interleave on the shared list or
 * the connection point.
 */
namespace EvviZa {
    using System;
    using System.Collections;
    using System.Runtime.InteropServices;
    using System.Runtime.InteropServices.ComTypes;
    using System.Threading;
    internal sealed partial class _FilterConditionEvents_EventProvider : _FilterConditionEvents_Event, IDisposable {
        /// <summary>
        /// Cast of the object passed to the constructor. It is kept for the provider's lifetime,
        /// and Init queries it again whenever the connection point must be found anew after the
        /// last removal.
        /// </summary>
        private IConnectionPointContainer m_ConnectionPointContainer;
        /// <summary>
        /// Holds one sink helper per successful add_ call, in call order. It is null until the
        /// first add_ and again after the last helper is removed, which lets every remove_ exit
        /// early when nothing is subscribed.
        /// </summary>
        private ArrayList m_aEventSinkHelpers;
        /// <summary>
        /// Non-null exactly while the helper list exists. The add_ methods test this field, not the
        /// list, to decide whether Init must run.
        /// </summary>
        private IConnectionPoint m_ConnectionPoint;
        /// <summary>
        /// The cast throws InvalidCastException here if the object does not implement
        /// IConnectionPointContainer. No connection is made yet, so a provider that never gets a
        /// handler makes no COM calls.
        /// </summary>
        public _FilterConditionEvents_EventProvider(object container) {
            this.m_ConnectionPointContainer = (IConnectionPointContainer)container;
        }

        /// <summary>
        /// Runs only under the instance lock and only while m_ConnectionPoint is null. Replacing
        /// the list therefore never drops live helpers, because the last removal has already set
        /// the list to null as well.
        /// </summary>
        private void Init() {
            IConnectionPoint conPoint = null;
            // Identifies the outgoing event interface whose connection point is requested. The
            // bytes go straight to the Guid constructor, and Advise on the returned point takes
            // sinks for that same interface.
            Guid guid = new Guid(new byte[] { 0x56, 0xf4, 0xbc, 0xbc, 0x30, 0x48, 0x3c, 0x45, 0x84, 0xd8, 0x8, 0x44, 0x4c, 0xda, 0xe9, 0xad });
            // If the container has no point for that interface, the call fails and interop raises
            // an exception. m_ConnectionPoint then stays null and no list is created, so the
            // calling add_ aborts and a later add_ retries Init from the start.
            this.m_ConnectionPointContainer.FindConnectionPoint(ref guid, out conPoint);
            this.m_ConnectionPoint = conPoint;
            this.m_aEventSinkHelpers = new ArrayList();
        }

        /// <summary>
        /// Each call advises a brand-new helper, even for a handler that was already added. Adding
        /// the same click handler twice therefore yields two cookies and two callbacks, and it
        /// takes two remove_click calls to undo.
        /// </summary>
        public void add_click(_FilterConditionEvents_clickEventHandler handler) {
            // Locks the instance itself, as every add_ and remove_ here does. Other threads
            // therefore see Init, Advise and the list change as one step.
            Monitor.Enter(this);
            try {
                // The first subscription of any kind, or the first after the list was emptied,
                // finds this null and sets up the connection point and list.
                if (this.m_ConnectionPoint == null)
                {
                    this.Init();
                }
                _FilterConditionEvents_SinkHelper helper = new _FilterConditionEvents_SinkHelper();
                int pdwCookie = 0;
                // Advise hands the helper to the COM object. If it throws, the helper is never
                // added to the list, nothing needs undoing, and finally still releases the lock.
                this.m_ConnectionPoint.Advise(helper, out pdwCookie);
                // The cookie is the only key Unadvise accepts later, so it is kept on the same
                // helper that remove_click will find.
                helper.m_dwCookie = pdwCookie;
                helper.m_clickDelegate = handler;
                this.m_aEventSinkHelpers.Add(helper);
            }
            finally {
                Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Undoes one earlier add_click. Only the click slot of each helper is compared, so a
        /// helper added for another event kind is never chosen, even if it holds the same delegate
        /// object.
        /// </summary>
        public void remove_click(_FilterConditionEvents_clickEventHandler handler) {
            Monitor.Enter(this);
            try {
                // A null list means nothing is subscribed, either before the first add_ or after
                // the last removal, and the call then does nothing.
                if (this.m_aEventSinkHelpers != null)
                {
                    // Count is read once before the loop. That stays correct because the loop
                    // exits right after the single RemoveAt that changes the list.
                    int count = this.m_aEventSinkHelpers.Count;
                    for (int i = 0; i < count; i++)
                    {
                        _FilterConditionEvents_SinkHelper helper = (_FilterConditionEvents_SinkHelper)this.m_aEventSinkHelpers[i];
                        // Delegate == compares target and method, so a new delegate built from the
                        // same method and object matches. A null handler never matches because the
                        // slot is checked for null first. Example: in the list [help B, click A,
                        // click A], remove_click(A) stops at index 1 and leaves the second click A
                        // subscribed.
                        if ((helper.m_clickDelegate != null) && ((helper.m_clickDelegate == handler)))
                        {
                            // The helper leaves the list first, and its cookie is then read from
                            // the local variable for Unadvise.
                            this.m_aEventSinkHelpers.RemoveAt(i);
                            this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                            // count is the size before removal, so count <= 1 means the list is
                            // now empty. Example: with [click A, help B], remove_click(A) sees
                            // count 2 and the connection stays open for help B. A later
                            // remove_help(B) sees count 1 and closes it.
                            if (count <= 1)
                            {
                                // Releases the runtime callable wrapper's reference to the
                                // connection point. Nulling both fields afterwards makes the next
                                // add_ run Init again instead of using the released object.
                                Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                            }
                            // Stops after the first match. Continuing with the stale count would
                            // index past the shortened list.
                            break;
                        }
                    }
                }
            }
            finally {
                Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Follows the same sequence as add_click, except that the helper's help slot holds the
        /// handler. Each helper carries exactly one delegate, so help and click subscriptions on
        /// one provider each get their own cookie.
        /// </summary>
        public void add_help(_FilterConditionEvents_helpEventHandler handler) {
            Monitor.Enter(this);
            try {
                if (this.m_ConnectionPoint == null)
                {
                    this.Init();
                }
                _FilterConditionEvents_SinkHelper helper = new _FilterConditionEvents_SinkHelper();
                int pdwCookie = 0;
                // The cookie and handler are stored on the helper only after the COM object has
                // accepted it through Advise.
                this.m_ConnectionPoint.Advise(helper, out pdwCookie);
                helper.m_dwCookie = pdwCookie;
                helper.m_helpDelegate = handler;
                this.m_aEventSinkHelpers.Add(helper);
            }
            finally {
                Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Looks only at help slots. Example: after add_click(A) and add_help(A) with one delegate
        /// object A, remove_help(A) skips the click helper at index 0 and unadvises the help helper
        /// at index 1.
        /// </summary>
        public void remove_help(_FilterConditionEvents_helpEventHandler handler) {
            Monitor.Enter(this);
            try {
                if (this.m_aEventSinkHelpers != null)
                {
                    int count = this.m_aEventSinkHelpers.Count;
                    for (int i = 0; i < count; i++)
                    {
                        _FilterConditionEvents_SinkHelper helper = (_FilterConditionEvents_SinkHelper)this.m_aEventSinkHelpers[i];
                        if ((helper.m_helpDelegate != null) && ((helper.m_helpDelegate == handler)))
                        {
                            this.m_aEventSinkHelpers.RemoveAt(i);
                            this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                            // Only removing the very last helper, whatever its event kind, closes
                            // the connection. Remaining helpers of other kinds keep it open.
                            if (count <= 1)
                            {
                                Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                            }
                            break;
                        }
                    }
                }
            }
            finally {
                Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Registers a move handler. A null handler is still advised and listed, but remove_move
        /// skips null slots, so remove_move never takes that entry out.
        /// </summary>
        public void add_move(_FilterConditionEvents_moveEventHandler handler) {
            Monitor.Enter(this);
            try {
                if (this.m_ConnectionPoint == null)
                {
                    this.Init();
                }
                _FilterConditionEvents_SinkHelper helper = new _FilterConditionEvents_SinkHelper();
                int pdwCookie = 0;
                this.m_ConnectionPoint.Advise(helper, out pdwCookie);
                helper.m_dwCookie = pdwCookie;
                helper.m_moveDelegate = handler;
                this.m_aEventSinkHelpers.Add(helper);
            }
            finally {
                Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Removes at most one helper per call. A handler that was never added, or was already
        /// removed, leaves the list and the connection untouched.
        /// </summary>
        public void remove_move(_FilterConditionEvents_moveEventHandler handler) {
            Monitor.Enter(this);
            try {
                if (this.m_aEventSinkHelpers != null)
                {
                    int count = this.m_aEventSinkHelpers.Count;
                    for (int i = 0; i < count; i++)
                    {
                        _FilterConditionEvents_SinkHelper helper = (_FilterConditionEvents_SinkHelper)this.m_aEventSinkHelpers[i];
                        if ((helper.m_moveDelegate != null) && ((helper.m_moveDelegate == handler)))
                        {
                            this.m_aEventSinkHelpers.RemoveAt(i);
                            this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                            // Example: with a single move subscription, count is 1, so after
                            // Unadvise the connection point is released and both fields are null
                            // again.
                            if (count <= 1)
                            {
                                Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                            }
                            break;
                        }
                    }
                }
            }
            finally {
                Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Initializes lazily like every add_. If Init throws because the connection point cannot
        /// be found, finally still releases the lock and the provider keeps its empty state.
        /// </summary>
        public void add_keyUp(_FilterConditionEvents_keyUpEventHandler handler) {
            Monitor.Enter(this);
            try {
                if (this.m_ConnectionPoint == null)
                {
                    this.Init();
                }
                _FilterConditionEvents_SinkHelper helper = new _FilterConditionEvents_SinkHelper();
                int pdwCookie = 0;
                this.m_ConnectionPoint.Advise(helper, out pdwCookie);
                helper.m_dwCookie = pdwCookie;
                helper.m_keyUpDelegate = handler;
                this.m_aEventSinkHelpers.Add(helper);
            }
            finally {
                Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Scans from index 0. When one keyUp handler was added twice, the helper added earlier,
        /// with the smaller index, is unadvised first.
        /// </summary>
        public void remove_keyUp(_FilterConditionEvents_keyUpEventHandler handler) {
            Monitor.Enter(this);
            try {
                if (this.m_aEventSinkHelpers != null)
                {
                    int count = this.m_aEventSinkHelpers.Count;
                    for (int i = 0; i < count; i++)
                    {
                        _FilterConditionEvents_SinkHelper helper = (_FilterConditionEvents_SinkHelper)this.m_aEventSinkHelpers[i];
                        if ((helper.m_keyUpDelegate != null) && ((helper.m_keyUpDelegate == handler)))
                        {
                            this.m_aEventSinkHelpers.RemoveAt(i);
                            this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                            // With count above 1, only this helper's cookie is unadvised, and the
                            // connection point and list stay as they are for the other
                            // subscribers.
                            if (count <= 1)
                            {
                                Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                            }
                            break;
                        }
                    }
                }
            }
            finally {
                Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Helpers are appended, so list order is subscription order. The remove_ methods rely on
        /// that order only in taking the earliest matching entry.
        /// </summary>
        public void add_paint(_FilterConditionEvents_paintEventHandler handler) {
            Monitor.Enter(this);
            try {
                if (this.m_ConnectionPoint == null)
                {
                    this.Init();
                }
                _FilterConditionEvents_SinkHelper helper = new _FilterConditionEvents_SinkHelper();
                int pdwCookie = 0;
                this.m_ConnectionPoint.Advise(helper, out pdwCookie);
                helper.m_dwCookie = pdwCookie;
                helper.m_paintDelegate = handler;
                this.m_aEventSinkHelpers.Add(helper);
            }
            finally {
                Monitor.Exit(this);
            }
        }

        /// <summary>
        /// After this call closes the connection, m_ConnectionPoint and the list are both null, the
        /// same state as a freshly constructed provider.
        /// </summary>
        public void remove_paint(_FilterConditionEvents_paintEventHandler handler) {
            Monitor.Enter(this);
            try {
                if (this.m_aEventSinkHelpers != null)
                {
                    int count = this.m_aEventSinkHelpers.Count;
                    for (int i = 0; i < count; i++)
                    {
                        _FilterConditionEvents_SinkHelper helper = (_FilterConditionEvents_SinkHelper)this.m_aEventSinkHelpers[i];
                        if ((helper.m_paintDelegate != null) && ((helper.m_paintDelegate == handler)))
                        {
                            this.m_aEventSinkHelpers.RemoveAt(i);
                            this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                            if (count <= 1)
                            {
                                Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                            }
                            break;
                        }
                    }
                }
            }
            finally {
                Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Registers a keyDown handler on its own helper and cookie, independent of any other
        /// subscription on this provider.
        /// </summary>
        public void add_keyDown(_FilterConditionEvents_keyDownEventHandler handler) {
            Monitor.Enter(this);
            try {
                if (this.m_ConnectionPoint == null)
                {
                    this.Init();
                }
                _FilterConditionEvents_SinkHelper helper = new _FilterConditionEvents_SinkHelper();
                // The initial 0 is overwritten by Advise's out parameter, so the helper keeps
                // whatever value the connection point returned.
                int pdwCookie = 0;
                this.m_ConnectionPoint.Advise(helper, out pdwCookie);
                helper.m_dwCookie = pdwCookie;
                helper.m_keyDownDelegate = handler;
                this.m_aEventSinkHelpers.Add(helper);
            }
            finally {
                Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Example with [keyDown K, paint P, keyDown K]: remove_keyDown(K) sees count 3, removes
        /// index 0 and unadvises its cookie while keeping the connection, leaving [paint P, keyDown
        /// K].
        /// </summary>
        public void remove_keyDown(_FilterConditionEvents_keyDownEventHandler handler) {
            Monitor.Enter(this);
            try {
                if (this.m_aEventSinkHelpers != null)
                {
                    int count = this.m_aEventSinkHelpers.Count;
                    for (int i = 0; i < count; i++)
                    {
                        _FilterConditionEvents_SinkHelper helper = (_FilterConditionEvents_SinkHelper)this.m_aEventSinkHelpers[i];
                        if ((helper.m_keyDownDelegate != null) && ((helper.m_keyDownDelegate == handler)))
                        {
                            this.m_aEventSinkHelpers.RemoveAt(i);
                            this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                            if (count <= 1)
                            {
                                Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                            }
                            break;
                        }
                    }
                }
            }
            finally {
                Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Runs entirely under the instance lock, including the Advise call into the COM object. A
        /// slow Advise therefore holds up every other add_ and remove_ on this provider until it
        /// returns.
        /// </summary>
        public void add_doubleClick(_FilterConditionEvents_doubleClickEventHandler handler) {
            Monitor.Enter(this);
            try {
                if (this.m_ConnectionPoint == null)
                {
                    this.Init();
                }
                _FilterConditionEvents_SinkHelper helper = new _FilterConditionEvents_SinkHelper();
                int pdwCookie = 0;
                this.m_ConnectionPoint.Advise(helper, out pdwCookie);
                helper.m_dwCookie = pdwCookie;
                helper.m_doubleClickDelegate = handler;
                this.m_aEventSinkHelpers.Add(helper);
            }
            finally {
                Monitor.Exit(this);
            }
        }

        /// <summary>
        /// The cast of each list entry to _FilterConditionEvents_SinkHelper holds because only the
        /// add_ methods here fill the list, and they add nothing else.
        /// </summary>
        public void remove_doubleClick(_FilterConditionEvents_doubleClickEventHandler handler) {
            Monitor.Enter(this);
            try {
                if (this.m_aEventSinkHelpers != null)
                {
                    int count = this.m_aEventSinkHelpers.Count;
                    for (int i = 0; i < count; i++)
                    {
                        _FilterConditionEvents_SinkHelper helper = (_FilterConditionEvents_SinkHelper)this.m_aEventSinkHelpers[i];
                        if ((helper.m_doubleClickDelegate != null) && ((helper.m_doubleClickDelegate == handler)))
                        {
                            this.m_aEventSinkHelpers.RemoveAt(i);
                            this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                            if (count <= 1)
                            {
                                Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                            }
                            break;
                        }
                    }
                }
            }
            finally {
                Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Registers a layout handler. The list grows by one helper per call, and the connection
        /// point stays shared by all of them.
        /// </summary>
        public void add_layout(_FilterConditionEvents_layoutEventHandler handler) {
            Monitor.Enter(this);
            try {
                if (this.m_ConnectionPoint == null)
                {
                    this.Init();
                }
                _FilterConditionEvents_SinkHelper helper = new _FilterConditionEvents_SinkHelper();
                int pdwCookie = 0;
                this.m_ConnectionPoint.Advise(helper, out pdwCookie);
                helper.m_dwCookie = pdwCookie;
                helper.m_layoutDelegate = handler;
                this.m_aEventSinkHelpers.Add(helper);
            }
            finally {
                Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Compares only layout slots. Helpers whose layout slot is null, which covers every helper
        /// added for another event, are passed over.
        /// </summary>
        public void remove_layout(_FilterConditionEvents_layoutEventHandler handler) {
            Monitor.Enter(this);
            try {
                if (this.m_aEventSinkHelpers != null)
                {
                    int count = this.m_aEventSinkHelpers.Count;
                    for (int i = 0; i < count; i++)
                    {
                        _FilterConditionEvents_SinkHelper helper = (_FilterConditionEvents_SinkHelper)this.m_aEventSinkHelpers[i];
                        if ((helper.m_layoutDelegate != null) && ((helper.m_layoutDelegate == handler)))
                        {
                            this.m_aEventSinkHelpers.RemoveAt(i);
                            this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                            if (count <= 1)
                            {
                                Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                            }
                            break;
                        }
                    }
                }
            }
            finally {
                Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Registers a mouseDown handler with its own Advise cookie. Removing a different event's
        /// handler later does not disturb this one.
        /// </summary>
        public void add_mouseDown(_FilterConditionEvents_mouseDownEventHandler handler) {
            Monitor.Enter(this);
            try {
                if (this.m_ConnectionPoint == null)
                {
                    this.Init();
                }
                _FilterConditionEvents_SinkHelper helper = new _FilterConditionEvents_SinkHelper();
                int pdwCookie = 0;
                this.m_ConnectionPoint.Advise(helper, out pdwCookie);
                helper.m_dwCookie = pdwCookie;
                helper.m_mouseDownDelegate = handler;
                this.m_aEventSinkHelpers.Add(helper);
            }
            finally {
                Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Example: with [mouseDown D] only, remove_mouseDown(D) sees count 1, unadvises, releases
        /// the connection point and sets the list to null. A second remove_mouseDown(D) then
        /// returns at the null check.
        /// </summary>
        public void remove_mouseDown(_FilterConditionEvents_mouseDownEventHandler handler) {
            Monitor.Enter(this);
            try {
                if (this.m_aEventSinkHelpers != null)
                {
                    int count = this.m_aEventSinkHelpers.Count;
                    for (int i = 0; i < count; i++)
                    {
                        _FilterConditionEvents_SinkHelper helper = (_FilterConditionEvents_SinkHelper)this.m_aEventSinkHelpers[i];
                        if ((helper.m_mouseDownDelegate != null) && ((helper.m_mouseDownDelegate == handler)))
                        {
                            this.m_aEventSinkHelpers.RemoveAt(i);
                            this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                            if (count <= 1)
                            {
                                Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                            }
                            break;
                        }
                    }
                }
            }
            finally {
                Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Registers a mouseMove handler. If m_ConnectionPoint was released by an earlier last
        /// removal, Init finds a fresh one here through the stored container.
        /// </summary>
        public void add_mouseMove(_FilterConditionEvents_mouseMoveEventHandler handler) {
            Monitor.Enter(this);
            try {
                if (this.m_ConnectionPoint == null)
                {
                    this.Init();
                }
                _FilterConditionEvents_SinkHelper helper = new _FilterConditionEvents_SinkHelper();
                int pdwCookie = 0;
                this.m_ConnectionPoint.Advise(helper, out pdwCookie);
                helper.m_dwCookie = pdwCookie;
                helper.m_mouseMoveDelegate = handler;
                this.m_aEventSinkHelpers.Add(helper);
            }
            finally {
                Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Undoes one add_mouseMove for an equal delegate. Other helpers keep their list order,
        /// because RemoveAt only shifts the entries after the removed one.
        /// </summary>
        public void remove_mouseMove(_FilterConditionEvents_mouseMoveEventHandler handler) {
            Monitor.Enter(this);
            try {
                if (this.m_aEventSinkHelpers != null)
                {
                    int count = this.m_aEventSinkHelpers.Count;
                    for (int i = 0; i < count; i++)
                    {
                        _FilterConditionEvents_SinkHelper helper = (_FilterConditionEvents_SinkHelper)this.m_aEventSinkHelpers[i];
                        if ((helper.m_mouseMoveDelegate != null) && ((helper.m_mouseMoveDelegate == handler)))
                        {
                            this.m_aEventSinkHelpers.RemoveAt(i);
                            this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                            if (count <= 1)
                            {
                                Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                            }
                            break;
                        }
                    }
                }
            }
            finally {
                Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Registers a keyPress handler. The helper holds the delegate, so the list, and through it
        /// this provider, keeps the handler's target object referenced until removal.
        /// </summary>
        public void add_keyPress(_FilterConditionEvents_keyPressEventHandler handler) {
            Monitor.Enter(this);
            try {
                if (this.m_ConnectionPoint == null)
                {
                    this.Init();
                }
                _FilterConditionEvents_SinkHelper helper = new _FilterConditionEvents_SinkHelper();
                int pdwCookie = 0;
                this.m_ConnectionPoint.Advise(helper, out pdwCookie);
                helper.m_dwCookie = pdwCookie;
                helper.m_keyPressDelegate = handler;
                this.m_aEventSinkHelpers.Add(helper);
            }
            finally {
                Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Removes the first keyPress helper equal to the handler. If the same handler was added
        /// three times, three calls are needed before no keyPress callback remains for it.
        /// </summary>
        public void remove_keyPress(_FilterConditionEvents_keyPressEventHandler handler) {
            Monitor.Enter(this);
            try {
                if (this.m_aEventSinkHelpers != null)
                {
                    int count = this.m_aEventSinkHelpers.Count;
                    for (int i = 0; i < count; i++)
                    {
                        _FilterConditionEvents_SinkHelper helper = (_FilterConditionEvents_SinkHelper)this.m_aEventSinkHelpers[i];
                        if ((helper.m_keyPressDelegate != null) && ((helper.m_keyPressDelegate == handler)))
                        {
                            this.m_aEventSinkHelpers.RemoveAt(i);
                            this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                            if (count <= 1)
                            {
                                Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                            }
                            break;
                        }
                    }
                }
            }
            finally {
                Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Registers a handler for the control's remove event through the same Advise sequence as
        /// the other add_ methods.
        /// </summary>
        public void add_remove(_FilterConditionEvents_removeEventHandler handler) {
            Monitor.Enter(this);
            try {
                if (this.m_ConnectionPoint == null)
                {
                    this.Init();
                }
                _FilterConditionEvents_SinkHelper helper = new _FilterConditionEvents_SinkHelper();
                int pdwCookie = 0;
                this.m_ConnectionPoint.Advise(helper, out pdwCookie);
                helper.m_dwCookie = pdwCookie;
                helper.m_removeDelegate = handler;
                this.m_aEventSinkHelpers.Add(helper);
            }
            finally {
                Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Matches against the helper's remove slot. The connection closes here only if this was
        /// the last helper of any kind.
        /// </summary>
        public void remove_remove(_FilterConditionEvents_removeEventHandler handler) {
            Monitor.Enter(this);
            try {
                if (this.m_aEventSinkHelpers != null)
                {
                    int count = this.m_aEventSinkHelpers.Count;
                    for (int i = 0; i < count; i++)
                    {
                        _FilterConditionEvents_SinkHelper helper = (_FilterConditionEvents_SinkHelper)this.m_aEventSinkHelpers[i];
                        if ((helper.m_removeDelegate != null) && ((helper.m_removeDelegate == handler)))
                        {
                            this.m_aEventSinkHelpers.RemoveAt(i);
                            this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                            if (count <= 1)
                            {
                                Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                            }
                            break;
                        }
                    }
                }
            }
            finally {
                Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Registers a resize handler. Adding never checks for duplicates, so each call is a
        /// separate subscription.
        /// </summary>
        public void add_resize(_FilterConditionEvents_resizeEventHandler handler) {
            Monitor.Enter(this);
            try {
                if (this.m_ConnectionPoint == null)
                {
                    this.Init();
                }
                _FilterConditionEvents_SinkHelper helper = new _FilterConditionEvents_SinkHelper();
                int pdwCookie = 0;
                this.m_ConnectionPoint.Advise(helper, out pdwCookie);
                helper.m_dwCookie = pdwCookie;
                helper.m_resizeDelegate = handler;
                this.m_aEventSinkHelpers.Add(helper);
            }
            finally {
                Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Example: with [resize R1, resize R2], remove_resize(R2) skips index 0 because R1 is not
        /// equal to R2, then removes index 1 with count still 2, so the connection stays open for
        /// R1.
        /// </summary>
        public void remove_resize(_FilterConditionEvents_resizeEventHandler handler) {
            Monitor.Enter(this);
            try {
                if (this.m_aEventSinkHelpers != null)
                {
                    int count = this.m_aEventSinkHelpers.Count;
                    for (int i = 0; i < count; i++)
                    {
                        _FilterConditionEvents_SinkHelper helper = (_FilterConditionEvents_SinkHelper)this.m_aEventSinkHelpers[i];
                        if ((helper.m_resizeDelegate != null) && ((helper.m_resizeDelegate == handler)))
                        {
                            this.m_aEventSinkHelpers.RemoveAt(i);
                            this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                            if (count <= 1)
                            {
                                Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                            }
                            break;
                        }
                    }
                }
            }
            finally {
                Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Registers a mouseEnter handler. Init runs at most once per connection lifetime, on
        /// whichever add_ finds m_ConnectionPoint null.
        /// </summary>
        public void add_mouseEnter(_FilterConditionEvents_mouseEnterEventHandler handler) {
            Monitor.Enter(this);
            try {
                if (this.m_ConnectionPoint == null)
                {
                    this.Init();
                }
                _FilterConditionEvents_SinkHelper helper = new _FilterConditionEvents_SinkHelper();
                int pdwCookie = 0;
                this.m_ConnectionPoint.Advise(helper, out pdwCookie);
                helper.m_dwCookie = pdwCookie;
                helper.m_mouseEnterDelegate = handler;
                this.m_aEventSinkHelpers.Add(helper);
            }
            finally {
                Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Removes one mouseEnter subscription. Cookies of the other helpers stay valid because
        /// only the matched cookie is passed to Unadvise.
        /// </summary>
        public void remove_mouseEnter(_FilterConditionEvents_mouseEnterEventHandler handler) {
            Monitor.Enter(this);
            try {
                if (this.m_aEventSinkHelpers != null)
                {
                    int count = this.m_aEventSinkHelpers.Count;
                    for (int i = 0; i < count; i++)
                    {
                        _FilterConditionEvents_SinkHelper helper = (_FilterConditionEvents_SinkHelper)this.m_aEventSinkHelpers[i];
                        if ((helper.m_mouseEnterDelegate != null) && ((helper.m_mouseEnterDelegate == handler)))
                        {
                            this.m_aEventSinkHelpers.RemoveAt(i);
                            this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                            if (count <= 1)
                            {
                                Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                            }
                            break;
                        }
                    }
                }
            }
            finally {
                Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Registers a mouseLeave handler under the shared lock, so a concurrent remove_ closing
        /// the connection cannot run between the null check and Advise.
        /// </summary>
        public void add_mouseLeave(_FilterConditionEvents_mouseLeaveEventHandler handler) {
            Monitor.Enter(this);
            try {
                if (this.m_ConnectionPoint == null)
                {
                    this.Init();
                }
                _FilterConditionEvents_SinkHelper helper = new _FilterConditionEvents_SinkHelper();
                int pdwCookie = 0;
                this.m_ConnectionPoint.Advise(helper, out pdwCookie);
                helper.m_dwCookie = pdwCookie;
                helper.m_mouseLeaveDelegate = handler;
                this.m_aEventSinkHelpers.Add(helper);
            }
            finally {
                Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Removes one mouseLeave subscription equal to the handler, using that helper's own
        /// cookie.
        /// </summary>
        public void remove_mouseLeave(_FilterConditionEvents_mouseLeaveEventHandler handler) {
            Monitor.Enter(this);
            try {
                if (this.m_aEventSinkHelpers != null)
                {
                    int count = this.m_aEventSinkHelpers.Count;
                    for (int i = 0; i < count; i++)
                    {
                        _FilterConditionEvents_SinkHelper helper = (_FilterConditionEvents_SinkHelper)this.m_aEventSinkHelpers[i];
                        if ((helper.m_mouseLeaveDelegate != null) && ((helper.m_mouseLeaveDelegate == handler)))
                        {
                            this.m_aEventSinkHelpers.RemoveAt(i);
                            this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                            if (count <= 1)
                            {
                                Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                            }
                            break;
                        }
                    }
                }
            }
            finally {
                Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Registers a mouseWheel handler. The new helper's cookie is stored before the helper
        /// becomes visible in the list.
        /// </summary>
        public void add_mouseWheel(_FilterConditionEvents_mouseWheelEventHandler handler) {
            Monitor.Enter(this);
            try {
                if (this.m_ConnectionPoint == null)
                {
                    this.Init();
                }
                _FilterConditionEvents_SinkHelper helper = new _FilterConditionEvents_SinkHelper();
                int pdwCookie = 0;
                this.m_ConnectionPoint.Advise(helper, out pdwCookie);
                helper.m_dwCookie = pdwCookie;
                helper.m_mouseWheelDelegate = handler;
                this.m_aEventSinkHelpers.Add(helper);
            }
            finally {
                Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Removes one mouseWheel subscription. Calling it with a handler that was added only for
        /// another event kind changes nothing.
        /// </summary>
        public void remove_mouseWheel(_FilterConditionEvents_mouseWheelEventHandler handler) {
            Monitor.Enter(this);
            try {
                if (this.m_aEventSinkHelpers != null)
                {
                    int count = this.m_aEventSinkHelpers.Count;
                    for (int i = 0; i < count; i++)
                    {
                        _FilterConditionEvents_SinkHelper helper = (_FilterConditionEvents_SinkHelper)this.m_aEventSinkHelpers[i];
                        if ((helper.m_mouseWheelDelegate != null) && ((helper.m_mouseWheelDelegate == handler)))
                        {
                            this.m_aEventSinkHelpers.RemoveAt(i);
                            this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                            if (count <= 1)
                            {
                                Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                            }
                            break;
                        }
                    }
                }
            }
            finally {
                Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Registers a mouseUp handler, with the same lazy setup and per-call helper as every other
        /// add_.
        /// </summary>
        public void add_mouseUp(_FilterConditionEvents_mouseUpEventHandler handler) {
            Monitor.Enter(this);
            try {
                if (this.m_ConnectionPoint == null)
                {
                    this.Init();
                }
                _FilterConditionEvents_SinkHelper helper = new _FilterConditionEvents_SinkHelper();
                int pdwCookie = 0;
                this.m_ConnectionPoint.Advise(helper, out pdwCookie);
                helper.m_dwCookie = pdwCookie;
                helper.m_mouseUpDelegate = handler;
                this.m_aEventSinkHelpers.Add(helper);
            }
            finally {
                Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Removes one mouseUp subscription and, if it was the last helper, releases the connection
        /// point.
        /// </summary>
        public void remove_mouseUp(_FilterConditionEvents_mouseUpEventHandler handler) {
            Monitor.Enter(this);
            try {
                if (this.m_aEventSinkHelpers != null)
                {
                    int count = this.m_aEventSinkHelpers.Count;
                    for (int i = 0; i < count; i++)
                    {
                        _FilterConditionEvents_SinkHelper helper = (_FilterConditionEvents_SinkHelper)this.m_aEventSinkHelpers[i];
                        if ((helper.m_mouseUpDelegate != null) && ((helper.m_mouseUpDelegate == handler)))
                        {
                            this.m_aEventSinkHelpers.RemoveAt(i);
                            this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                            if (count <= 1)
                            {
                                Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                            }
                            break;
                        }
                    }
                }
            }
            finally {
                Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Calls Cleanup on this instance directly, then GC.SuppressFinalize, so the garbage
        /// collector does not call the finalizer again for this object.
        /// </summary>
        public void Dispose() {
            Cleanup();
            GC.SuppressFinalize(this);
        }
    }
}
