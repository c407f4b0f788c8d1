/*
 * Connects a COM component's event source to sixteen kinds of .NET handler, giving each registered
 * handler its own COM subscription. The provider keeps the component's connection-point container
 * from construction. The first add_ call looks up the event connection point and creates the list
 * of sink helpers. Each add_ method advises a new sink helper that carries one delegate and stores
 * it, with its cookie, in that shared list. Each remove_ method unadvises the first helper whose
 * matching delegate equals the argument, and when that helper was the last of any kind it releases
 * the connection point and drops the list. All adds and removes lock on the provider instance, so
 * they never interleave.
 */
namespace EvviZa {
    
    
    /// <summary>
    ///_AdvancedFilterEvents_EventProvider
    ///</summary>
    internal sealed partial class _AdvancedFilterEvents_EventProvider : _AdvancedFilterEvents_Event, System.IDisposable
    {
        
        /// <summary>
        /// Cast from the constructor's argument and kept for the provider's whole life. Init
        /// queries it each time the connection point has to be found again, which includes after
        /// the last handler has been removed and the connection point released.
        /// </summary>
        private System.Runtime.InteropServices.ComTypes.IConnectionPointContainer m_ConnectionPointContainer;
        
        /// <summary>
        /// Shared by all sixteen event kinds. It holds one sink helper per successful add_ call, in
        /// insertion order. It is null before the first add_ and again after the last helper is
        /// removed, and every remove_ method tests for that null before scanning.
        /// </summary>
        private System.Collections.ArrayList m_aEventSinkHelpers;

        /// <summary>
        /// Null until the first add_ and again after the last removal. The add_ methods test this
        /// field, not the list, to decide whether Init must run. A helper's cookie is only
        /// meaningful to the connection point that issued it, so every Unadvise goes through this
        /// same field.
        /// </summary>
        private System.Runtime.InteropServices.ComTypes.IConnectionPoint m_ConnectionPoint;

        /// <summary>
        /// Finds the event connection point and starts an empty helper list. It is called only from
        /// add_ methods, with the lock held and the connection point null, so a list that still
        /// holds advised helpers is never replaced.
        /// </summary>
        private void Init()
        {
            System.Runtime.InteropServices.ComTypes.IConnectionPoint pCP = null;
            // The sixteen bytes form the interface identifier of the outgoing event interface,
            // which FindConnectionPoint uses to choose the connection point.
            System.Guid g = new System.Guid(new byte[] { 227, 171, 0, 205, 3, 41, 172, 65, 152, 108, 38, 61, 11, 243, 17, 118});
            // If the container has no connection point for that identifier, this call throws a COM
            // exception. Both fields keep their null values, and the calling add_ method lets the
            // exception out after its finally block releases the lock.
            m_ConnectionPointContainer.FindConnectionPoint(ref g, out pCP);
            // Assigning a non-null value here is what makes later add_ calls skip Init, until a
            // full teardown clears the field again.
            m_ConnectionPoint = ((System.Runtime.InteropServices.ComTypes.IConnectionPoint)(pCP));
            // A new list is made on every Init, so after a teardown the count that remove_ methods
            // test starts again from zero.
            m_aEventSinkHelpers = new System.Collections.ArrayList();
        }

        /// <summary>
        /// Subscribes one click handler through its own COM connection. Adding the same delegate
        /// twice creates two helpers and two cookies, and each needs its own remove_click call.
        /// Example: with one paint handler already advised, add_click skips Init and the list grows
        /// from one helper to two.
        /// </summary>
        public void add_click(_AdvancedFilterEvents_clickEventHandler _AdvancedFilterEvents_clickEvent)
        {
            // Locks on the provider object itself. Every add_ and remove_ method takes this same
            // lock, so Init, Advise and the list update happen as one step compared with other
            // registrations.
            System.Threading.Monitor.Enter(this);
            try
            {
                // True on the first subscription of any kind, and again after the last helper was
                // removed and the connection point released.
                if ((this.m_ConnectionPoint == null))
                {
                    this.Init();
                }
                // Each helper carries exactly one delegate and leaves its other fields null. That
                // is how the remove_ methods tell the event kinds apart within the shared list.
                _AdvancedFilterEvents_SinkHelper _AdvancedFilterEvents_SinkHelper = new _AdvancedFilterEvents_SinkHelper();
                _AdvancedFilterEvents_SinkHelper.m_dwCookie = 0;
                // Advise registers the helper as an event sink and writes the cookie that Unadvise
                // needs later, replacing the zero set above. If Advise throws, the helper never
                // reaches the list. After a first-time Init, the connection point and the empty
                // list then remain in place.
                this.m_ConnectionPoint.Advise(_AdvancedFilterEvents_SinkHelper, out _AdvancedFilterEvents_SinkHelper.m_dwCookie);
                // The delegate goes onto the helper that was just advised. remove_click later
                // compares its argument against exactly this field.
                _AdvancedFilterEvents_SinkHelper.m_clickDelegate = _AdvancedFilterEvents_clickEvent;
                // The helper is stored only after Advise succeeded, so every entry in the list
                // holds a cookie issued by the current connection point.
                this.m_aEventSinkHelpers.Add(_AdvancedFilterEvents_SinkHelper);
            }
            finally
            {
                // Runs even when Init or Advise throws, so a failed subscription never leaves the
                // provider locked.
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Unsubscribes the first helper whose click delegate equals the argument. The test is
        /// delegate equality (same target and method), not reference identity. A null argument, a
        /// delegate that was never added, or a provider with no helpers leaves everything
        /// unchanged. Example: with helpers [paint, click X, click X], removing X unadvises only
        /// the entry at index 1, and the one at index 2 stays advised.
        /// </summary>
        public void remove_click(_AdvancedFilterEvents_clickEventHandler _AdvancedFilterEvents_clickEvent)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                // The list is null before any add_ and after the last helper is gone. In both
                // cases there is nothing to unadvise, so the method only takes and releases the
                // lock.
                if ((this.m_aEventSinkHelpers != null))
                {
                    _AdvancedFilterEvents_SinkHelper _AdvancedFilterEvents_SinkHelper;
                    // The count is read before anything is removed. The loop exits right after its
                    // single removal, so the count never goes stale while it is used as a bound.
                    int iEventCount = this.m_aEventSinkHelpers.Count;
                    int iEventSinkHelper = 0;
                    // Guards the do-while, which would otherwise read index 0 of an empty list. An
                    // empty but non-null list is possible when Init succeeded and the following
                    // Advise threw.
                    if ((0 < iEventCount))
                    {
                        do
                        {
                            // Only add_ methods put items into the list, so every entry converts
                            // to a sink helper.
                            _AdvancedFilterEvents_SinkHelper = ((_AdvancedFilterEvents_SinkHelper)(this.m_aEventSinkHelpers[iEventSinkHelper]));
                            // The null test skips helpers made for other event kinds, whose click
                            // field was never set, before Equals is called on the stored delegate.
                            if (((_AdvancedFilterEvents_SinkHelper.m_clickDelegate != null) 
                                        && _AdvancedFilterEvents_SinkHelper.m_clickDelegate.Equals(_AdvancedFilterEvents_clickEvent)))
                            {
                                // Taken out of the list before Unadvise. If Unadvise throws, the
                                // helper is already gone from the list and the exception leaves
                                // through the finally block.
                                this.m_aEventSinkHelpers.RemoveAt(iEventSinkHelper);
                                // The cookie from this helper's own Advise call tells the
                                // component which connection to end.
                                this.m_ConnectionPoint.Unadvise(_AdvancedFilterEvents_SinkHelper.m_dwCookie);
                                // iEventCount is the size before the removal. Example: with three
                                // helpers of any kinds, 3 > 1, so two remain and the shared
                                // connection point stays. With exactly one helper, it was the last
                                // subscriber and the teardown below runs.
                                if ((iEventCount > 1))
                                {
                                    break;
                                }
                                // Releases the runtime wrapper's reference to the connection point
                                // once no helper of any event kind is left.
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                // Clearing both fields returns the provider to its starting state.
                                // The next add_ call of any kind sees the null connection point
                                // and runs Init again.
                                this.m_ConnectionPoint = null;
                                // Null rather than empty, so later remove_ calls stop at their
                                // null check instead of scanning.
                                this.m_aEventSinkHelpers = null;
                                break;
                            }
                            // Advances only past a helper that does not match. A match always
                            // leaves the loop through one of the two breaks above.
                            iEventSinkHelper = (iEventSinkHelper + 1);
                        }
                        while ((iEventSinkHelper < iEventCount));
                    }
                }
            }
            finally
            {
                // Released on every path, including a throw from Unadvise or ReleaseComObject.
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Follows the same steps as add_click, but stores the delegate in the help field of a new
        /// helper. Help and click handlers share one connection point and one list.
        /// </summary>
        public void add_help(_AdvancedFilterEvents_helpEventHandler _AdvancedFilterEvents_helpEvent)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if ((this.m_ConnectionPoint == null))
                {
                    this.Init();
                }
                _AdvancedFilterEvents_SinkHelper _AdvancedFilterEvents_SinkHelper = new _AdvancedFilterEvents_SinkHelper();
                _AdvancedFilterEvents_SinkHelper.m_dwCookie = 0;
                // Each call advises on its own, so the component holds one connection per help
                // handler rather than one for the whole provider.
                this.m_ConnectionPoint.Advise(_AdvancedFilterEvents_SinkHelper, out _AdvancedFilterEvents_SinkHelper.m_dwCookie);
                _AdvancedFilterEvents_SinkHelper.m_helpDelegate = _AdvancedFilterEvents_helpEvent;
                this.m_aEventSinkHelpers.Add(_AdvancedFilterEvents_SinkHelper);
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Checks only the help field of each helper. A delegate registered both as a click and as
        /// a help handler loses only its help registration here.
        /// </summary>
        public void remove_help(_AdvancedFilterEvents_helpEventHandler _AdvancedFilterEvents_helpEvent)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if ((this.m_aEventSinkHelpers != null))
                {
                    _AdvancedFilterEvents_SinkHelper _AdvancedFilterEvents_SinkHelper;
                    int iEventCount = this.m_aEventSinkHelpers.Count;
                    int iEventSinkHelper = 0;
                    if ((0 < iEventCount))
                    {
                        do
                        {
                            _AdvancedFilterEvents_SinkHelper = ((_AdvancedFilterEvents_SinkHelper)(this.m_aEventSinkHelpers[iEventSinkHelper]));
                            if (((_AdvancedFilterEvents_SinkHelper.m_helpDelegate != null) 
                                        && _AdvancedFilterEvents_SinkHelper.m_helpDelegate.Equals(_AdvancedFilterEvents_helpEvent)))
                            {
                                this.m_aEventSinkHelpers.RemoveAt(iEventSinkHelper);
                                this.m_ConnectionPoint.Unadvise(_AdvancedFilterEvents_SinkHelper.m_dwCookie);
                                // Example: one help handler plus two mouseMove handlers gives a
                                // count of 3. Removing the help handler then leaves the connection
                                // point open for the other two.
                                if ((iEventCount > 1))
                                {
                                    break;
                                }
                                // Reached only when the help helper was the sole entry, so no
                                // handler of another kind is still relying on the released
                                // connection point.
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                                break;
                            }
                            iEventSinkHelper = (iEventSinkHelper + 1);
                        }
                        while ((iEventSinkHelper < iEventCount));
                    }
                }
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Registers a move handler. The lazy Init check runs inside the lock, so two threads
        /// adding first handlers at the same time cannot both create a list.
        /// </summary>
        public void add_move(_AdvancedFilterEvents_moveEventHandler _AdvancedFilterEvents_moveEvent)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if ((this.m_ConnectionPoint == null))
                {
                    this.Init();
                }
                _AdvancedFilterEvents_SinkHelper _AdvancedFilterEvents_SinkHelper = new _AdvancedFilterEvents_SinkHelper();
                _AdvancedFilterEvents_SinkHelper.m_dwCookie = 0;
                // The cookie written here is the only handle remove_move has for ending this
                // particular connection.
                this.m_ConnectionPoint.Advise(_AdvancedFilterEvents_SinkHelper, out _AdvancedFilterEvents_SinkHelper.m_dwCookie);
                _AdvancedFilterEvents_SinkHelper.m_moveDelegate = _AdvancedFilterEvents_moveEvent;
                this.m_aEventSinkHelpers.Add(_AdvancedFilterEvents_SinkHelper);
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Removes one move registration. If a move delegate was added twice, two calls are needed
        /// to end both connections, because each call stops after its first match.
        /// </summary>
        public void remove_move(_AdvancedFilterEvents_moveEventHandler _AdvancedFilterEvents_moveEvent)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if ((this.m_aEventSinkHelpers != null))
                {
                    _AdvancedFilterEvents_SinkHelper _AdvancedFilterEvents_SinkHelper;
                    int iEventCount = this.m_aEventSinkHelpers.Count;
                    int iEventSinkHelper = 0;
                    if ((0 < iEventCount))
                    {
                        do
                        {
                            _AdvancedFilterEvents_SinkHelper = ((_AdvancedFilterEvents_SinkHelper)(this.m_aEventSinkHelpers[iEventSinkHelper]));
                            if (((_AdvancedFilterEvents_SinkHelper.m_moveDelegate != null) 
                                        && _AdvancedFilterEvents_SinkHelper.m_moveDelegate.Equals(_AdvancedFilterEvents_moveEvent)))
                            {
                                this.m_aEventSinkHelpers.RemoveAt(iEventSinkHelper);
                                this.m_ConnectionPoint.Unadvise(_AdvancedFilterEvents_SinkHelper.m_dwCookie);
                                // Example: a single move handler and nothing else gives a count of
                                // 1. Its removal releases the connection point and sets both
                                // fields to null.
                                if ((iEventCount > 1))
                                {
                                    break;
                                }
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                                break;
                            }
                            iEventSinkHelper = (iEventSinkHelper + 1);
                        }
                        while ((iEventSinkHelper < iEventCount));
                    }
                }
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Subscribes a keyUp handler with the same lazy Init, new helper, Advise and store
        /// sequence used by every add_ method.
        /// </summary>
        public void add_keyUp(_AdvancedFilterEvents_keyUpEventHandler _AdvancedFilterEvents_keyUpEvent)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if ((this.m_ConnectionPoint == null))
                {
                    this.Init();
                }
                _AdvancedFilterEvents_SinkHelper _AdvancedFilterEvents_SinkHelper = new _AdvancedFilterEvents_SinkHelper();
                _AdvancedFilterEvents_SinkHelper.m_dwCookie = 0;
                // If the component refuses the advise, the helper is dropped without reaching the
                // list, and the exception leaves after the finally block releases the lock.
                this.m_ConnectionPoint.Advise(_AdvancedFilterEvents_SinkHelper, out _AdvancedFilterEvents_SinkHelper.m_dwCookie);
                _AdvancedFilterEvents_SinkHelper.m_keyUpDelegate = _AdvancedFilterEvents_keyUpEvent;
                this.m_aEventSinkHelpers.Add(_AdvancedFilterEvents_SinkHelper);
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// The scan runs in insertion order, so the earliest keyUp registration of an equal
        /// delegate is the one that gets unadvised.
        /// </summary>
        public void remove_keyUp(_AdvancedFilterEvents_keyUpEventHandler _AdvancedFilterEvents_keyUpEvent)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if ((this.m_aEventSinkHelpers != null))
                {
                    _AdvancedFilterEvents_SinkHelper _AdvancedFilterEvents_SinkHelper;
                    int iEventCount = this.m_aEventSinkHelpers.Count;
                    int iEventSinkHelper = 0;
                    if ((0 < iEventCount))
                    {
                        do
                        {
                            _AdvancedFilterEvents_SinkHelper = ((_AdvancedFilterEvents_SinkHelper)(this.m_aEventSinkHelpers[iEventSinkHelper]));
                            if (((_AdvancedFilterEvents_SinkHelper.m_keyUpDelegate != null) 
                                        && _AdvancedFilterEvents_SinkHelper.m_keyUpDelegate.Equals(_AdvancedFilterEvents_keyUpEvent)))
                            {
                                this.m_aEventSinkHelpers.RemoveAt(iEventSinkHelper);
                                this.m_ConnectionPoint.Unadvise(_AdvancedFilterEvents_SinkHelper.m_dwCookie);
                                // Counting includes helpers of every kind, so removing the last
                                // keyUp handler keeps the connection point if, say, one mouseUp
                                // handler is still registered.
                                if ((iEventCount > 1))
                                {
                                    break;
                                }
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                                break;
                            }
                            iEventSinkHelper = (iEventSinkHelper + 1);
                        }
                        while ((iEventSinkHelper < iEventCount));
                    }
                }
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Subscribes a paint handler. A null delegate is not rejected here: the helper is advised
        /// and stored with a null paint field.
        /// </summary>
        public void add_paint(_AdvancedFilterEvents_paintEventHandler _AdvancedFilterEvents_paintEvent)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if ((this.m_ConnectionPoint == null))
                {
                    this.Init();
                }
                _AdvancedFilterEvents_SinkHelper _AdvancedFilterEvents_SinkHelper = new _AdvancedFilterEvents_SinkHelper();
                _AdvancedFilterEvents_SinkHelper.m_dwCookie = 0;
                // The helper keeps the cookie written here until remove_paint passes it back to
                // Unadvise.
                this.m_ConnectionPoint.Advise(_AdvancedFilterEvents_SinkHelper, out _AdvancedFilterEvents_SinkHelper.m_dwCookie);
                _AdvancedFilterEvents_SinkHelper.m_paintDelegate = _AdvancedFilterEvents_paintEvent;
                this.m_aEventSinkHelpers.Add(_AdvancedFilterEvents_SinkHelper);
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Unadvises the first helper holding an equal paint delegate. A delegate never added as a
        /// paint handler leaves the list and the connection unchanged.
        /// </summary>
        public void remove_paint(_AdvancedFilterEvents_paintEventHandler _AdvancedFilterEvents_paintEvent)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if ((this.m_aEventSinkHelpers != null))
                {
                    _AdvancedFilterEvents_SinkHelper _AdvancedFilterEvents_SinkHelper;
                    int iEventCount = this.m_aEventSinkHelpers.Count;
                    int iEventSinkHelper = 0;
                    if ((0 < iEventCount))
                    {
                        do
                        {
                            _AdvancedFilterEvents_SinkHelper = ((_AdvancedFilterEvents_SinkHelper)(this.m_aEventSinkHelpers[iEventSinkHelper]));
                            // Helpers with a null paint field, including those of other kinds,
                            // fail the first test and are passed over without calling Equals.
                            if (((_AdvancedFilterEvents_SinkHelper.m_paintDelegate != null) 
                                        && _AdvancedFilterEvents_SinkHelper.m_paintDelegate.Equals(_AdvancedFilterEvents_paintEvent)))
                            {
                                this.m_aEventSinkHelpers.RemoveAt(iEventSinkHelper);
                                this.m_ConnectionPoint.Unadvise(_AdvancedFilterEvents_SinkHelper.m_dwCookie);
                                if ((iEventCount > 1))
                                {
                                    break;
                                }
                                // Reached only when this paint helper was the sole entry, so no
                                // other event kind loses its connection.
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                                break;
                            }
                            iEventSinkHelper = (iEventSinkHelper + 1);
                        }
                        while ((iEventSinkHelper < iEventCount));
                    }
                }
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Subscribes a keyDown handler. Init is skipped whenever a connection point is already
        /// held from an earlier add_ of any kind.
        /// </summary>
        public void add_keyDown(_AdvancedFilterEvents_keyDownEventHandler _AdvancedFilterEvents_keyDownEvent)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if ((this.m_ConnectionPoint == null))
                {
                    this.Init();
                }
                _AdvancedFilterEvents_SinkHelper _AdvancedFilterEvents_SinkHelper = new _AdvancedFilterEvents_SinkHelper();
                _AdvancedFilterEvents_SinkHelper.m_dwCookie = 0;
                // Advise is called while the lock is held, so a remove_ running on another thread
                // cannot release the connection point between the null test above and this call.
                this.m_ConnectionPoint.Advise(_AdvancedFilterEvents_SinkHelper, out _AdvancedFilterEvents_SinkHelper.m_dwCookie);
                _AdvancedFilterEvents_SinkHelper.m_keyDownDelegate = _AdvancedFilterEvents_keyDownEvent;
                this.m_aEventSinkHelpers.Add(_AdvancedFilterEvents_SinkHelper);
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Unadvises one keyDown registration whose delegate equals the argument. Its other
        /// handlers, and the handlers of every other kind, keep their connections.
        /// </summary>
        public void remove_keyDown(_AdvancedFilterEvents_keyDownEventHandler _AdvancedFilterEvents_keyDownEvent)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if ((this.m_aEventSinkHelpers != null))
                {
                    _AdvancedFilterEvents_SinkHelper _AdvancedFilterEvents_SinkHelper;
                    int iEventCount = this.m_aEventSinkHelpers.Count;
                    int iEventSinkHelper = 0;
                    if ((0 < iEventCount))
                    {
                        do
                        {
                            _AdvancedFilterEvents_SinkHelper = ((_AdvancedFilterEvents_SinkHelper)(this.m_aEventSinkHelpers[iEventSinkHelper]));
                            if (((_AdvancedFilterEvents_SinkHelper.m_keyDownDelegate != null) 
                                        && _AdvancedFilterEvents_SinkHelper.m_keyDownDelegate.Equals(_AdvancedFilterEvents_keyDownEvent)))
                            {
                                this.m_aEventSinkHelpers.RemoveAt(iEventSinkHelper);
                                this.m_ConnectionPoint.Unadvise(_AdvancedFilterEvents_SinkHelper.m_dwCookie);
                                // Example: helpers [keyDown, keyPress] give a count of 2, so
                                // removing keyDown breaks here and keyPress stays connected.
                                if ((iEventCount > 1))
                                {
                                    break;
                                }
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                                break;
                            }
                            iEventSinkHelper = (iEventSinkHelper + 1);
                        }
                        while ((iEventSinkHelper < iEventCount));
                    }
                }
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Subscribes a doubleClick handler. It is a separate kind from click, so a click helper
        /// never matches in remove_doubleClick, and a doubleClick helper never matches in
        /// remove_click.
        /// </summary>
        public void add_doubleClick(_AdvancedFilterEvents_doubleClickEventHandler _AdvancedFilterEvents_doubleClickEvent)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if ((this.m_ConnectionPoint == null))
                {
                    this.Init();
                }
                _AdvancedFilterEvents_SinkHelper _AdvancedFilterEvents_SinkHelper = new _AdvancedFilterEvents_SinkHelper();
                _AdvancedFilterEvents_SinkHelper.m_dwCookie = 0;
                // A doubleClick handler gets its own cookie even when the same delegate object is
                // also registered for click.
                this.m_ConnectionPoint.Advise(_AdvancedFilterEvents_SinkHelper, out _AdvancedFilterEvents_SinkHelper.m_dwCookie);
                _AdvancedFilterEvents_SinkHelper.m_doubleClickDelegate = _AdvancedFilterEvents_doubleClickEvent;
                this.m_aEventSinkHelpers.Add(_AdvancedFilterEvents_SinkHelper);
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Removes the earliest doubleClick helper with an equal delegate. When none matches, the
        /// loop runs through all iEventCount entries and then exits.
        /// </summary>
        public void remove_doubleClick(_AdvancedFilterEvents_doubleClickEventHandler _AdvancedFilterEvents_doubleClickEvent)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if ((this.m_aEventSinkHelpers != null))
                {
                    _AdvancedFilterEvents_SinkHelper _AdvancedFilterEvents_SinkHelper;
                    int iEventCount = this.m_aEventSinkHelpers.Count;
                    int iEventSinkHelper = 0;
                    if ((0 < iEventCount))
                    {
                        do
                        {
                            _AdvancedFilterEvents_SinkHelper = ((_AdvancedFilterEvents_SinkHelper)(this.m_aEventSinkHelpers[iEventSinkHelper]));
                            if (((_AdvancedFilterEvents_SinkHelper.m_doubleClickDelegate != null) 
                                        && _AdvancedFilterEvents_SinkHelper.m_doubleClickDelegate.Equals(_AdvancedFilterEvents_doubleClickEvent)))
                            {
                                this.m_aEventSinkHelpers.RemoveAt(iEventSinkHelper);
                                // The cookie belongs to the connection point still held in the
                                // field, because teardown happens only after this Unadvise.
                                this.m_ConnectionPoint.Unadvise(_AdvancedFilterEvents_SinkHelper.m_dwCookie);
                                if ((iEventCount > 1))
                                {
                                    break;
                                }
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                                break;
                            }
                            iEventSinkHelper = (iEventSinkHelper + 1);
                        }
                        while ((iEventSinkHelper < iEventCount));
                    }
                }
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Subscribes a layout handler. The helper joins the same shared list whose total size
        /// decides when the connection point is released.
        /// </summary>
        public void add_layout(_AdvancedFilterEvents_layoutEventHandler _AdvancedFilterEvents_layoutEvent)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if ((this.m_ConnectionPoint == null))
                {
                    this.Init();
                }
                _AdvancedFilterEvents_SinkHelper _AdvancedFilterEvents_SinkHelper = new _AdvancedFilterEvents_SinkHelper();
                _AdvancedFilterEvents_SinkHelper.m_dwCookie = 0;
                // Each layout registration is one more subscriber on the component's connection
                // point, since each one is advised separately.
                this.m_ConnectionPoint.Advise(_AdvancedFilterEvents_SinkHelper, out _AdvancedFilterEvents_SinkHelper.m_dwCookie);
                _AdvancedFilterEvents_SinkHelper.m_layoutDelegate = _AdvancedFilterEvents_layoutEvent;
                this.m_aEventSinkHelpers.Add(_AdvancedFilterEvents_SinkHelper);
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Unsubscribes the first matching layout helper. The index only moves forward, and the
        /// method never removes more than one entry per call.
        /// </summary>
        public void remove_layout(_AdvancedFilterEvents_layoutEventHandler _AdvancedFilterEvents_layoutEvent)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if ((this.m_aEventSinkHelpers != null))
                {
                    _AdvancedFilterEvents_SinkHelper _AdvancedFilterEvents_SinkHelper;
                    int iEventCount = this.m_aEventSinkHelpers.Count;
                    int iEventSinkHelper = 0;
                    if ((0 < iEventCount))
                    {
                        do
                        {
                            _AdvancedFilterEvents_SinkHelper = ((_AdvancedFilterEvents_SinkHelper)(this.m_aEventSinkHelpers[iEventSinkHelper]));
                            if (((_AdvancedFilterEvents_SinkHelper.m_layoutDelegate != null) 
                                        && _AdvancedFilterEvents_SinkHelper.m_layoutDelegate.Equals(_AdvancedFilterEvents_layoutEvent)))
                            {
                                this.m_aEventSinkHelpers.RemoveAt(iEventSinkHelper);
                                this.m_ConnectionPoint.Unadvise(_AdvancedFilterEvents_SinkHelper.m_dwCookie);
                                // The teardown condition looks at the count across all kinds, not
                                // just layout helpers, so layout handlers alone never decide it.
                                if ((iEventCount > 1))
                                {
                                    break;
                                }
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                                break;
                            }
                            iEventSinkHelper = (iEventSinkHelper + 1);
                        }
                        while ((iEventSinkHelper < iEventCount));
                    }
                }
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Subscribes a mouseDown handler under the provider lock, creating the connection and list
        /// first if none exists.
        /// </summary>
        public void add_mouseDown(_AdvancedFilterEvents_mouseDownEventHandler _AdvancedFilterEvents_mouseDownEvent)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if ((this.m_ConnectionPoint == null))
                {
                    this.Init();
                }
                _AdvancedFilterEvents_SinkHelper _AdvancedFilterEvents_SinkHelper = new _AdvancedFilterEvents_SinkHelper();
                _AdvancedFilterEvents_SinkHelper.m_dwCookie = 0;
                // Advise comes before the list update, so the list never holds a helper that the
                // component has not accepted.
                this.m_ConnectionPoint.Advise(_AdvancedFilterEvents_SinkHelper, out _AdvancedFilterEvents_SinkHelper.m_dwCookie);
                _AdvancedFilterEvents_SinkHelper.m_mouseDownDelegate = _AdvancedFilterEvents_mouseDownEvent;
                this.m_aEventSinkHelpers.Add(_AdvancedFilterEvents_SinkHelper);
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Unsubscribes one mouseDown handler. Calling it again after the connection point was
        /// released finds a null list and does nothing.
        /// </summary>
        public void remove_mouseDown(_AdvancedFilterEvents_mouseDownEventHandler _AdvancedFilterEvents_mouseDownEvent)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if ((this.m_aEventSinkHelpers != null))
                {
                    _AdvancedFilterEvents_SinkHelper _AdvancedFilterEvents_SinkHelper;
                    int iEventCount = this.m_aEventSinkHelpers.Count;
                    int iEventSinkHelper = 0;
                    if ((0 < iEventCount))
                    {
                        do
                        {
                            _AdvancedFilterEvents_SinkHelper = ((_AdvancedFilterEvents_SinkHelper)(this.m_aEventSinkHelpers[iEventSinkHelper]));
                            // Only helpers created by add_mouseDown have a non-null mouseDown
                            // field, so only they can match here.
                            if (((_AdvancedFilterEvents_SinkHelper.m_mouseDownDelegate != null) 
                                        && _AdvancedFilterEvents_SinkHelper.m_mouseDownDelegate.Equals(_AdvancedFilterEvents_mouseDownEvent)))
                            {
                                this.m_aEventSinkHelpers.RemoveAt(iEventSinkHelper);
                                this.m_ConnectionPoint.Unadvise(_AdvancedFilterEvents_SinkHelper.m_dwCookie);
                                if ((iEventCount > 1))
                                {
                                    break;
                                }
                                // The release happens inside the lock, so a concurrent add_ waits
                                // and then sees a null connection point, which sends it through
                                // Init.
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                                break;
                            }
                            iEventSinkHelper = (iEventSinkHelper + 1);
                        }
                        while ((iEventSinkHelper < iEventCount));
                    }
                }
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Subscribes a mouseMove handler. Each registration adds one entry to the shared list and
        /// one connection on the component.
        /// </summary>
        public void add_mouseMove(_AdvancedFilterEvents_mouseMoveEventHandler _AdvancedFilterEvents_mouseMoveEvent)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if ((this.m_ConnectionPoint == null))
                {
                    this.Init();
                }
                _AdvancedFilterEvents_SinkHelper _AdvancedFilterEvents_SinkHelper = new _AdvancedFilterEvents_SinkHelper();
                _AdvancedFilterEvents_SinkHelper.m_dwCookie = 0;
                // Example: three mouseMove handlers mean three Advise calls and three distinct
                // cookies, each returned by a separate Unadvise when its handler is removed.
                this.m_ConnectionPoint.Advise(_AdvancedFilterEvents_SinkHelper, out _AdvancedFilterEvents_SinkHelper.m_dwCookie);
                _AdvancedFilterEvents_SinkHelper.m_mouseMoveDelegate = _AdvancedFilterEvents_mouseMoveEvent;
                this.m_aEventSinkHelpers.Add(_AdvancedFilterEvents_SinkHelper);
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Unsubscribes the earliest mouseMove helper with an equal delegate and leaves any later
        /// duplicates in place.
        /// </summary>
        public void remove_mouseMove(_AdvancedFilterEvents_mouseMoveEventHandler _AdvancedFilterEvents_mouseMoveEvent)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if ((this.m_aEventSinkHelpers != null))
                {
                    _AdvancedFilterEvents_SinkHelper _AdvancedFilterEvents_SinkHelper;
                    int iEventCount = this.m_aEventSinkHelpers.Count;
                    int iEventSinkHelper = 0;
                    if ((0 < iEventCount))
                    {
                        do
                        {
                            _AdvancedFilterEvents_SinkHelper = ((_AdvancedFilterEvents_SinkHelper)(this.m_aEventSinkHelpers[iEventSinkHelper]));
                            if (((_AdvancedFilterEvents_SinkHelper.m_mouseMoveDelegate != null) 
                                        && _AdvancedFilterEvents_SinkHelper.m_mouseMoveDelegate.Equals(_AdvancedFilterEvents_mouseMoveEvent)))
                            {
                                this.m_aEventSinkHelpers.RemoveAt(iEventSinkHelper);
                                this.m_ConnectionPoint.Unadvise(_AdvancedFilterEvents_SinkHelper.m_dwCookie);
                                // Example: with two mouseMove helpers, the count is 2, so removing
                                // one keeps the connection point for the other.
                                if ((iEventCount > 1))
                                {
                                    break;
                                }
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                                break;
                            }
                            iEventSinkHelper = (iEventSinkHelper + 1);
                        }
                        while ((iEventSinkHelper < iEventCount));
                    }
                }
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Subscribes a keyPress handler. Init runs only when the connection point field is null,
        /// never merely because the list is empty.
        /// </summary>
        public void add_keyPress(_AdvancedFilterEvents_keyPressEventHandler _AdvancedFilterEvents_keyPressEvent)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if ((this.m_ConnectionPoint == null))
                {
                    this.Init();
                }
                _AdvancedFilterEvents_SinkHelper _AdvancedFilterEvents_SinkHelper = new _AdvancedFilterEvents_SinkHelper();
                _AdvancedFilterEvents_SinkHelper.m_dwCookie = 0;
                // If Init has just run and this Advise throws, the connection point stays held
                // with an empty list until a later add_ succeeds and its helper is removed.
                this.m_ConnectionPoint.Advise(_AdvancedFilterEvents_SinkHelper, out _AdvancedFilterEvents_SinkHelper.m_dwCookie);
                _AdvancedFilterEvents_SinkHelper.m_keyPressDelegate = _AdvancedFilterEvents_keyPressEvent;
                this.m_aEventSinkHelpers.Add(_AdvancedFilterEvents_SinkHelper);
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Removes one keyPress registration. Matching uses Equals on the stored delegate, so an
        /// equal delegate built separately still matches.
        /// </summary>
        public void remove_keyPress(_AdvancedFilterEvents_keyPressEventHandler _AdvancedFilterEvents_keyPressEvent)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if ((this.m_aEventSinkHelpers != null))
                {
                    _AdvancedFilterEvents_SinkHelper _AdvancedFilterEvents_SinkHelper;
                    int iEventCount = this.m_aEventSinkHelpers.Count;
                    int iEventSinkHelper = 0;
                    if ((0 < iEventCount))
                    {
                        do
                        {
                            _AdvancedFilterEvents_SinkHelper = ((_AdvancedFilterEvents_SinkHelper)(this.m_aEventSinkHelpers[iEventSinkHelper]));
                            if (((_AdvancedFilterEvents_SinkHelper.m_keyPressDelegate != null) 
                                        && _AdvancedFilterEvents_SinkHelper.m_keyPressDelegate.Equals(_AdvancedFilterEvents_keyPressEvent)))
                            {
                                this.m_aEventSinkHelpers.RemoveAt(iEventSinkHelper);
                                this.m_ConnectionPoint.Unadvise(_AdvancedFilterEvents_SinkHelper.m_dwCookie);
                                // The break keeps the loop from reading at the old count after
                                // RemoveAt has shifted later entries down by one.
                                if ((iEventCount > 1))
                                {
                                    break;
                                }
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                                break;
                            }
                            iEventSinkHelper = (iEventSinkHelper + 1);
                        }
                        while ((iEventSinkHelper < iEventCount));
                    }
                }
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Subscribes a resize handler with its own helper and COM connection, stored in the list
        /// shared with the other fifteen kinds.
        /// </summary>
        public void add_resize(_AdvancedFilterEvents_resizeEventHandler _AdvancedFilterEvents_resizeEvent)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if ((this.m_ConnectionPoint == null))
                {
                    this.Init();
                }
                _AdvancedFilterEvents_SinkHelper _AdvancedFilterEvents_SinkHelper = new _AdvancedFilterEvents_SinkHelper();
                _AdvancedFilterEvents_SinkHelper.m_dwCookie = 0;
                // The cookie written here is kept on the helper and is not used again until
                // remove_resize unadvises it.
                this.m_ConnectionPoint.Advise(_AdvancedFilterEvents_SinkHelper, out _AdvancedFilterEvents_SinkHelper.m_dwCookie);
                _AdvancedFilterEvents_SinkHelper.m_resizeDelegate = _AdvancedFilterEvents_resizeEvent;
                this.m_aEventSinkHelpers.Add(_AdvancedFilterEvents_SinkHelper);
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Unsubscribes one resize handler. With no helpers registered at all, the null list ends
        /// the call at once.
        /// </summary>
        public void remove_resize(_AdvancedFilterEvents_resizeEventHandler _AdvancedFilterEvents_resizeEvent)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if ((this.m_aEventSinkHelpers != null))
                {
                    _AdvancedFilterEvents_SinkHelper _AdvancedFilterEvents_SinkHelper;
                    int iEventCount = this.m_aEventSinkHelpers.Count;
                    int iEventSinkHelper = 0;
                    if ((0 < iEventCount))
                    {
                        do
                        {
                            _AdvancedFilterEvents_SinkHelper = ((_AdvancedFilterEvents_SinkHelper)(this.m_aEventSinkHelpers[iEventSinkHelper]));
                            if (((_AdvancedFilterEvents_SinkHelper.m_resizeDelegate != null) 
                                        && _AdvancedFilterEvents_SinkHelper.m_resizeDelegate.Equals(_AdvancedFilterEvents_resizeEvent)))
                            {
                                this.m_aEventSinkHelpers.RemoveAt(iEventSinkHelper);
                                this.m_ConnectionPoint.Unadvise(_AdvancedFilterEvents_SinkHelper.m_dwCookie);
                                // Example: a lone resize handler gives a count of 1, so its
                                // removal falls through to the release below and leaves the
                                // provider as if newly built.
                                if ((iEventCount > 1))
                                {
                                    break;
                                }
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                                break;
                            }
                            iEventSinkHelper = (iEventSinkHelper + 1);
                        }
                        while ((iEventSinkHelper < iEventCount));
                    }
                }
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Subscribes a mouseEnter handler. Registering it and a mouseLeave handler advises two
        /// helpers on the same connection point.
        /// </summary>
        public void add_mouseEnter(_AdvancedFilterEvents_mouseEnterEventHandler _AdvancedFilterEvents_mouseEnterEvent)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if ((this.m_ConnectionPoint == null))
                {
                    this.Init();
                }
                _AdvancedFilterEvents_SinkHelper _AdvancedFilterEvents_SinkHelper = new _AdvancedFilterEvents_SinkHelper();
                _AdvancedFilterEvents_SinkHelper.m_dwCookie = 0;
                // Advising while the lock is held keeps the list and the component's set of
                // connections in step with each other.
                this.m_ConnectionPoint.Advise(_AdvancedFilterEvents_SinkHelper, out _AdvancedFilterEvents_SinkHelper.m_dwCookie);
                _AdvancedFilterEvents_SinkHelper.m_mouseEnterDelegate = _AdvancedFilterEvents_mouseEnterEvent;
                this.m_aEventSinkHelpers.Add(_AdvancedFilterEvents_SinkHelper);
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Unsubscribes the first mouseEnter helper with an equal delegate. mouseLeave helpers are
        /// passed over because their mouseEnter field is null.
        /// </summary>
        public void remove_mouseEnter(_AdvancedFilterEvents_mouseEnterEventHandler _AdvancedFilterEvents_mouseEnterEvent)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if ((this.m_aEventSinkHelpers != null))
                {
                    _AdvancedFilterEvents_SinkHelper _AdvancedFilterEvents_SinkHelper;
                    int iEventCount = this.m_aEventSinkHelpers.Count;
                    int iEventSinkHelper = 0;
                    if ((0 < iEventCount))
                    {
                        do
                        {
                            _AdvancedFilterEvents_SinkHelper = ((_AdvancedFilterEvents_SinkHelper)(this.m_aEventSinkHelpers[iEventSinkHelper]));
                            if (((_AdvancedFilterEvents_SinkHelper.m_mouseEnterDelegate != null) 
                                        && _AdvancedFilterEvents_SinkHelper.m_mouseEnterDelegate.Equals(_AdvancedFilterEvents_mouseEnterEvent)))
                            {
                                this.m_aEventSinkHelpers.RemoveAt(iEventSinkHelper);
                                this.m_ConnectionPoint.Unadvise(_AdvancedFilterEvents_SinkHelper.m_dwCookie);
                                if ((iEventCount > 1))
                                {
                                    break;
                                }
                                // Only the last remaining helper triggers this release. Any
                                // earlier removal stopped at the break above.
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                                break;
                            }
                            iEventSinkHelper = (iEventSinkHelper + 1);
                        }
                        while ((iEventSinkHelper < iEventCount));
                    }
                }
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Subscribes a mouseLeave handler with the same add pattern. An equal delegate added again
        /// gives a second, independent connection.
        /// </summary>
        public void add_mouseLeave(_AdvancedFilterEvents_mouseLeaveEventHandler _AdvancedFilterEvents_mouseLeaveEvent)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if ((this.m_ConnectionPoint == null))
                {
                    this.Init();
                }
                _AdvancedFilterEvents_SinkHelper _AdvancedFilterEvents_SinkHelper = new _AdvancedFilterEvents_SinkHelper();
                _AdvancedFilterEvents_SinkHelper.m_dwCookie = 0;
                // The component sees each mouseLeave registration as a separate sink, identified
                // by the cookie written here.
                this.m_ConnectionPoint.Advise(_AdvancedFilterEvents_SinkHelper, out _AdvancedFilterEvents_SinkHelper.m_dwCookie);
                _AdvancedFilterEvents_SinkHelper.m_mouseLeaveDelegate = _AdvancedFilterEvents_mouseLeaveEvent;
                this.m_aEventSinkHelpers.Add(_AdvancedFilterEvents_SinkHelper);
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Removes one mouseLeave registration, searching the shared list from index 0.
        /// </summary>
        public void remove_mouseLeave(_AdvancedFilterEvents_mouseLeaveEventHandler _AdvancedFilterEvents_mouseLeaveEvent)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if ((this.m_aEventSinkHelpers != null))
                {
                    _AdvancedFilterEvents_SinkHelper _AdvancedFilterEvents_SinkHelper;
                    int iEventCount = this.m_aEventSinkHelpers.Count;
                    int iEventSinkHelper = 0;
                    if ((0 < iEventCount))
                    {
                        do
                        {
                            _AdvancedFilterEvents_SinkHelper = ((_AdvancedFilterEvents_SinkHelper)(this.m_aEventSinkHelpers[iEventSinkHelper]));
                            if (((_AdvancedFilterEvents_SinkHelper.m_mouseLeaveDelegate != null) 
                                        && _AdvancedFilterEvents_SinkHelper.m_mouseLeaveDelegate.Equals(_AdvancedFilterEvents_mouseLeaveEvent)))
                            {
                                this.m_aEventSinkHelpers.RemoveAt(iEventSinkHelper);
                                this.m_ConnectionPoint.Unadvise(_AdvancedFilterEvents_SinkHelper.m_dwCookie);
                                // Example: with helpers [mouseEnter, mouseLeave], the count is 2,
                                // so removing mouseLeave keeps the connection point for
                                // mouseEnter.
                                if ((iEventCount > 1))
                                {
                                    break;
                                }
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                                break;
                            }
                            iEventSinkHelper = (iEventSinkHelper + 1);
                        }
                        while ((iEventSinkHelper < iEventCount));
                    }
                }
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Subscribes a mouseWheel handler. The first registration of any kind on a new or
        /// torn-down provider pays the cost of finding the connection point.
        /// </summary>
        public void add_mouseWheel(_AdvancedFilterEvents_mouseWheelEventHandler _AdvancedFilterEvents_mouseWheelEvent)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if ((this.m_ConnectionPoint == null))
                {
                    this.Init();
                }
                _AdvancedFilterEvents_SinkHelper _AdvancedFilterEvents_SinkHelper = new _AdvancedFilterEvents_SinkHelper();
                _AdvancedFilterEvents_SinkHelper.m_dwCookie = 0;
                // Advise must succeed before the helper is stored, so a helper listed under
                // mouseWheel always has a usable cookie.
                this.m_ConnectionPoint.Advise(_AdvancedFilterEvents_SinkHelper, out _AdvancedFilterEvents_SinkHelper.m_dwCookie);
                _AdvancedFilterEvents_SinkHelper.m_mouseWheelDelegate = _AdvancedFilterEvents_mouseWheelEvent;
                this.m_aEventSinkHelpers.Add(_AdvancedFilterEvents_SinkHelper);
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Unsubscribes the earliest matching mouseWheel helper. Later registrations of an equal
        /// delegate need their own calls.
        /// </summary>
        public void remove_mouseWheel(_AdvancedFilterEvents_mouseWheelEventHandler _AdvancedFilterEvents_mouseWheelEvent)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if ((this.m_aEventSinkHelpers != null))
                {
                    _AdvancedFilterEvents_SinkHelper _AdvancedFilterEvents_SinkHelper;
                    int iEventCount = this.m_aEventSinkHelpers.Count;
                    int iEventSinkHelper = 0;
                    if ((0 < iEventCount))
                    {
                        do
                        {
                            _AdvancedFilterEvents_SinkHelper = ((_AdvancedFilterEvents_SinkHelper)(this.m_aEventSinkHelpers[iEventSinkHelper]));
                            if (((_AdvancedFilterEvents_SinkHelper.m_mouseWheelDelegate != null) 
                                        && _AdvancedFilterEvents_SinkHelper.m_mouseWheelDelegate.Equals(_AdvancedFilterEvents_mouseWheelEvent)))
                            {
                                this.m_aEventSinkHelpers.RemoveAt(iEventSinkHelper);
                                this.m_ConnectionPoint.Unadvise(_AdvancedFilterEvents_SinkHelper.m_dwCookie);
                                if ((iEventCount > 1))
                                {
                                    break;
                                }
                                // Releasing the connection point here means the next add_ call
                                // looks it up again through the container kept from the
                                // constructor.
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                                break;
                            }
                            iEventSinkHelper = (iEventSinkHelper + 1);
                        }
                        while ((iEventSinkHelper < iEventCount));
                    }
                }
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Subscribes a mouseUp handler, the last of the sixteen kinds, with the same lazy Init,
        /// advise and store steps.
        /// </summary>
        public void add_mouseUp(_AdvancedFilterEvents_mouseUpEventHandler _AdvancedFilterEvents_mouseUpEvent)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if ((this.m_ConnectionPoint == null))
                {
                    this.Init();
                }
                _AdvancedFilterEvents_SinkHelper _AdvancedFilterEvents_SinkHelper = new _AdvancedFilterEvents_SinkHelper();
                _AdvancedFilterEvents_SinkHelper.m_dwCookie = 0;
                // The cookie written here ties this helper to the connection it has just opened on
                // the component.
                this.m_ConnectionPoint.Advise(_AdvancedFilterEvents_SinkHelper, out _AdvancedFilterEvents_SinkHelper.m_dwCookie);
                _AdvancedFilterEvents_SinkHelper.m_mouseUpDelegate = _AdvancedFilterEvents_mouseUpEvent;
                this.m_aEventSinkHelpers.Add(_AdvancedFilterEvents_SinkHelper);
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Unsubscribes the first mouseUp helper whose delegate equals the argument, following the
        /// same scan and teardown rules as every other remove_ method.
        /// </summary>
        public void remove_mouseUp(_AdvancedFilterEvents_mouseUpEventHandler _AdvancedFilterEvents_mouseUpEvent)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if ((this.m_aEventSinkHelpers != null))
                {
                    _AdvancedFilterEvents_SinkHelper _AdvancedFilterEvents_SinkHelper;
                    int iEventCount = this.m_aEventSinkHelpers.Count;
                    int iEventSinkHelper = 0;
                    if ((0 < iEventCount))
                    {
                        do
                        {
                            _AdvancedFilterEvents_SinkHelper = ((_AdvancedFilterEvents_SinkHelper)(this.m_aEventSinkHelpers[iEventSinkHelper]));
                            if (((_AdvancedFilterEvents_SinkHelper.m_mouseUpDelegate != null) 
                                        && _AdvancedFilterEvents_SinkHelper.m_mouseUpDelegate.Equals(_AdvancedFilterEvents_mouseUpEvent)))
                            {
                                this.m_aEventSinkHelpers.RemoveAt(iEventSinkHelper);
                                this.m_ConnectionPoint.Unadvise(_AdvancedFilterEvents_SinkHelper.m_dwCookie);
                                // Example: with helpers [click, mouseUp], the count is 2, so
                                // removing mouseUp breaks here and the click connection stays
                                // open.
                                if ((iEventCount > 1))
                                {
                                    break;
                                }
                                // Reached only when mouseUp was the sole remaining helper, so
                                // releasing the connection point ends every subscription the
                                // provider held.
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                                break;
                            }
                            iEventSinkHelper = (iEventSinkHelper + 1);
                        }
                        while ((iEventSinkHelper < iEventCount));
                    }
                }
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Stores the component as a connection-point container without calling it. The connection
        /// point is looked up only when the first handler is added. An object that does not
        /// implement IConnectionPointContainer makes this cast throw InvalidCastException.
        /// </summary>
        public _AdvancedFilterEvents_EventProvider(object container)
        {
            this.m_ConnectionPointContainer = ((System.Runtime.InteropServices.ComTypes.IConnectionPointContainer)(container));
        }
        /// <summary>
        /// Runs the provider's finalizer logic directly, then stops the garbage collector from
        /// running it again for this object.
        /// </summary>
        public void Dispose()
        {
            Cleanup();
            // Reached only after Cleanup returns, so if that cleanup throws, the object is still
            // finalized later by the garbage collector.
            System.GC.SuppressFinalize(this);
        }
    }
}
