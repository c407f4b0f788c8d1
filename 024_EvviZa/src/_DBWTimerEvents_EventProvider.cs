/*
 * Routes event subscriptions for a COM event source to one sink object per subscription. On first
 * use, each add_ method looks up the source's connection point, then creates a new
 * _DBWTimerEvents_SinkHelper, registers it with Advise, stores the returned cookie and the
 * caller's delegate in it, and keeps it in a shared list. Each remove_ method scans that list for
 * the first helper whose matching delegate field equals the given handler, drops it, and calls
 * Unadvise with its cookie. When the last helper of any kind goes, the connection point is
 * released and both fields reset, so the next add starts over through Init.
 */
namespace EvviZa
{
    using System;
    using System.Collections;
    using System.Runtime.InteropServices;
    using System.Threading;

    internal sealed partial class _DBWTimerEvents_EventProvider : _LANDAFENTimerEvents_Event, IDisposable
    {
        /// <summary>
        /// Set only by the constructor. Init asks it for the connection point each time the
        /// provider goes from no subscriptions to one.
        /// </summary>
        private System.Runtime.InteropServices.ComTypes.IConnectionPointContainer m_ConnectionPointContainer = null;
        /// <summary>
        /// Holds one entry per subscription, of any event kind, in the order added; each entry is a
        /// _DBWTimerEvents_SinkHelper holding one delegate and its cookie. It is null before the
        /// first add and again after the last helper is removed, and the remove_ methods test that
        /// null to skip all work.
        /// </summary>
        private ArrayList m_aEventSinkHelpers = null;
        /// <summary>
        /// Null means there is no live connection, and every add_ method tests this to decide
        /// whether Init must run. It is released with Marshal.ReleaseComObject once the helper list
        /// empties; it is set and cleared together with the helper list, so the two stay in step.
        /// </summary>
        private System.Runtime.InteropServices.ComTypes.IConnectionPoint m_ConnectionPoint = null;

        /// <summary>
        /// Called only under the instance lock from an add_ method, and only when m_ConnectionPoint
        /// is null. It looks up the connection point for the event interface identified by riid,
        /// keeps it, and starts a fresh empty helper list.
        /// </summary>
        private void Init()
        {
            System.Runtime.InteropServices.ComTypes.IConnectionPoint ppCP = null;
            // The interface ID of the event interface whose connection point is requested; the
            // container matches its connection points against this value.
            Guid riid = new Guid(new byte[] { 0xc4, 0xfc, 0x3f, 0xa3, 0x7c, 0xf6, 0x86, 0x4e, 0x94, 0x4b, 0x69, 0x98, 0xec, 0x99, 0xb7, 0x59 });
            // ComTypes.IConnectionPointContainer.FindConnectionPoint turns a failing HRESULT into
            // an exception, which propagates before the assignment below and leaves both fields as
            // they were.
            this.m_ConnectionPointContainer.FindConnectionPoint(ref riid, out ppCP);
            this.m_ConnectionPoint = ppCP;
            // The list is created only after the lookup succeeded, so a throwing lookup leaves the
            // provider in its unsubscribed state.
            this.m_aEventSinkHelpers = new ArrayList();
        }

        /// <summary>
        /// Each call makes its own sink helper and its own Advise connection, even when the same
        /// delegate is added twice. Two adds of one handler give two helpers with two cookies, and
        /// each remove_click call takes away only one of them.
        /// </summary>
        public void add_click(_LANDAFENTimerEvents_clickEventHandler clickEvent)
        {
            // Locks on the provider itself, so concurrent adds and removes on one provider run one
            // at a time. The finally block releases the lock even when Init or Advise throws.
            Monitor.Enter(this);
            try
            {
                // Lazy setup: the connection point is fetched only when the first handler of any
                // kind arrives, or again after the last one was removed.
                if (this.m_ConnectionPoint == null)
                {
                    this.Init();
                }
                _DBWTimerEvents_SinkHelper helper = new _DBWTimerEvents_SinkHelper();
                int pdwCookie = 0;
                // Advise registers the helper as a sink with the source and returns a cookie that
                // identifies this connection. If Advise throws, the helper is never stored and the
                // list is unchanged.
                this.m_ConnectionPoint.Advise(helper, out pdwCookie);
                // The cookie is kept on the helper because Unadvise in remove_click needs it to
                // end exactly this connection and no other.
                helper.m_dwCookie = pdwCookie;
                helper.m_clickDelegate = clickEvent;
                // Added last, after Advise succeeded, so every helper in the list has a cookie
                // from a completed Advise.
                this.m_aEventSinkHelpers.Add(helper);
            }
            finally
            {
                Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Same sequence as add_click, but the delegate goes into m_doubleClickDelegate. This
        /// method fills no other delegate field on the helper, and remove_doubleClick compares only
        /// that field.
        /// </summary>
        public void add_doubleClick(_LANDAFENTimerEvents_doubleClickEventHandler doubleClickEvent)
        {
            Monitor.Enter(this);
            try
            {
                if (this.m_ConnectionPoint == null)
                {
                    this.Init();
                }
                // A new helper per subscription; no existing helper is reused, even one already
                // connected for another event kind.
                _DBWTimerEvents_SinkHelper helper = new _DBWTimerEvents_SinkHelper();
                int pdwCookie = 0;
                this.m_ConnectionPoint.Advise(helper, out pdwCookie);
                helper.m_dwCookie = pdwCookie;
                helper.m_doubleClickDelegate = doubleClickEvent;
                this.m_aEventSinkHelpers.Add(helper);
            }
            finally
            {
                Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Subscribes a help handler. Trace: with one click handler already added,
        /// m_ConnectionPoint is non-null, Init is skipped, and the list grows from one helper to
        /// two, each with its own cookie.
        /// </summary>
        public void add_help(_LANDAFENTimerEvents_helpEventHandler helpEvent)
        {
            Monitor.Enter(this);
            try
            {
                if (this.m_ConnectionPoint == null)
                {
                    this.Init();
                }
                _DBWTimerEvents_SinkHelper helper = new _DBWTimerEvents_SinkHelper();
                int pdwCookie = 0;
                this.m_ConnectionPoint.Advise(helper, out pdwCookie);
                helper.m_dwCookie = pdwCookie;
                helper.m_helpDelegate = helpEvent;
                this.m_aEventSinkHelpers.Add(helper);
            }
            finally
            {
                Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Subscribes a keyDown handler through a new helper. A null keyDownEvent is not rejected
        /// here: a helper is still advised and stored. Because remove_keyDown skips helpers whose
        /// keyDown field is null, no remove_keyDown call matches that helper.
        /// </summary>
        public void add_keyDown(_LANDAFENTimerEvents_keyDownEventHandler keyDownEvent)
        {
            Monitor.Enter(this);
            try
            {
                if (this.m_ConnectionPoint == null)
                {
                    this.Init();
                }
                _DBWTimerEvents_SinkHelper helper = new _DBWTimerEvents_SinkHelper();
                int pdwCookie = 0;
                this.m_ConnectionPoint.Advise(helper, out pdwCookie);
                helper.m_dwCookie = pdwCookie;
                helper.m_keyDownDelegate = keyDownEvent;
                this.m_aEventSinkHelpers.Add(helper);
            }
            finally
            {
                Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Subscribes a keyPress handler. The order inside the lock matters: Init must run before
        /// Advise, Advise before the cookie is recorded, and the list add comes last, so the list
        /// never holds a helper without a cookie.
        /// </summary>
        public void add_keyPress(_LANDAFENTimerEvents_keyPressEventHandler keyPressEvent)
        {
            Monitor.Enter(this);
            try
            {
                if (this.m_ConnectionPoint == null)
                {
                    this.Init();
                }
                _DBWTimerEvents_SinkHelper helper = new _DBWTimerEvents_SinkHelper();
                int pdwCookie = 0;
                this.m_ConnectionPoint.Advise(helper, out pdwCookie);
                helper.m_dwCookie = pdwCookie;
                helper.m_keyPressDelegate = keyPressEvent;
                this.m_aEventSinkHelpers.Add(helper);
            }
            finally
            {
                Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Subscribes a keyUp handler. If an earlier remove_ call emptied the list and released the
        /// connection point, m_ConnectionPoint is null again. This call then goes back through Init
        /// and gets a fresh connection point and list from the container stored by the constructor.
        /// </summary>
        public void add_keyUp(_LANDAFENTimerEvents_keyUpEventHandler keyUpEvent)
        {
            Monitor.Enter(this);
            try
            {
                if (this.m_ConnectionPoint == null)
                {
                    this.Init();
                }
                _DBWTimerEvents_SinkHelper helper = new _DBWTimerEvents_SinkHelper();
                int pdwCookie = 0;
                this.m_ConnectionPoint.Advise(helper, out pdwCookie);
                helper.m_dwCookie = pdwCookie;
                helper.m_keyUpDelegate = keyUpEvent;
                this.m_aEventSinkHelpers.Add(helper);
            }
            finally
            {
                Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Subscribes a layout handler. The helper is stored only after Advise returns, so a
        /// throwing Advise leaves the list and its count exactly as before.
        /// </summary>
        public void add_layout(_LANDAFENTimerEvents_layoutEventHandler layoutEvent)
        {
            Monitor.Enter(this);
            try
            {
                if (this.m_ConnectionPoint == null)
                {
                    this.Init();
                }
                _DBWTimerEvents_SinkHelper helper = new _DBWTimerEvents_SinkHelper();
                int pdwCookie = 0;
                this.m_ConnectionPoint.Advise(helper, out pdwCookie);
                helper.m_dwCookie = pdwCookie;
                helper.m_layoutDelegate = layoutEvent;
                this.m_aEventSinkHelpers.Add(helper);
            }
            finally
            {
                Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Subscribes a move handler. It returns nothing and hands the caller no cookie, so the
        /// delegate itself is what remove_move must later receive to find this subscription.
        /// </summary>
        public void add_move(_LANDAFENTimerEvents_moveEventHandler moveEvent)
        {
            Monitor.Enter(this);
            try
            {
                if (this.m_ConnectionPoint == null)
                {
                    this.Init();
                }
                _DBWTimerEvents_SinkHelper helper = new _DBWTimerEvents_SinkHelper();
                int pdwCookie = 0;
                this.m_ConnectionPoint.Advise(helper, out pdwCookie);
                helper.m_dwCookie = pdwCookie;
                helper.m_moveDelegate = moveEvent;
                this.m_aEventSinkHelpers.Add(helper);
            }
            finally
            {
                Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Subscribes a mouseDown handler. Every subscription lives in the one shared list, so a
        /// mouseDown subscription also keeps the connection point alive when, for example, the only
        /// click subscription is removed.
        /// </summary>
        public void add_mouseDown(_LANDAFENTimerEvents_mouseDownEventHandler mouseDownEvent)
        {
            Monitor.Enter(this);
            try
            {
                if (this.m_ConnectionPoint == null)
                {
                    this.Init();
                }
                _DBWTimerEvents_SinkHelper helper = new _DBWTimerEvents_SinkHelper();
                int pdwCookie = 0;
                this.m_ConnectionPoint.Advise(helper, out pdwCookie);
                helper.m_dwCookie = pdwCookie;
                // This method fills only m_mouseDownDelegate, the field that remove_mouseDown
                // compares against.
                helper.m_mouseDownDelegate = mouseDownEvent;
                this.m_aEventSinkHelpers.Add(helper);
            }
            finally
            {
                Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Subscribes a mouseEnter handler. With three helpers already listed, say for click, paint
        /// and resize, Init is skipped and this helper becomes index 3, the last place a remove_
        /// scan reaches.
        /// </summary>
        public void add_mouseEnter(_LANDAFENTimerEvents_mouseEnterEventHandler mouseEnterEvent)
        {
            Monitor.Enter(this);
            try
            {
                if (this.m_ConnectionPoint == null)
                {
                    this.Init();
                }
                _DBWTimerEvents_SinkHelper helper = new _DBWTimerEvents_SinkHelper();
                int pdwCookie = 0;
                this.m_ConnectionPoint.Advise(helper, out pdwCookie);
                helper.m_dwCookie = pdwCookie;
                helper.m_mouseEnterDelegate = mouseEnterEvent;
                this.m_aEventSinkHelpers.Add(helper);
            }
            finally
            {
                Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Subscribes a mouseLeave handler. The lock is taken on the provider object itself, so
        /// other code that locks the same provider instance also waits on these calls, and they
        /// wait on it.
        /// </summary>
        public void add_mouseLeave(_LANDAFENTimerEvents_mouseLeaveEventHandler mouseLeaveEvent)
        {
            Monitor.Enter(this);
            try
            {
                if (this.m_ConnectionPoint == null)
                {
                    this.Init();
                }
                _DBWTimerEvents_SinkHelper helper = new _DBWTimerEvents_SinkHelper();
                int pdwCookie = 0;
                this.m_ConnectionPoint.Advise(helper, out pdwCookie);
                helper.m_dwCookie = pdwCookie;
                helper.m_mouseLeaveDelegate = mouseLeaveEvent;
                this.m_aEventSinkHelpers.Add(helper);
            }
            finally
            {
                Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Subscribes a mouseMove handler. Adding it twice and then removing it once leaves one
        /// helper connected. Teardown depends on the list count, not on which events are
        /// subscribed.
        /// </summary>
        public void add_mouseMove(_LANDAFENTimerEvents_mouseMoveEventHandler mouseMoveEvent)
        {
            Monitor.Enter(this);
            try
            {
                if (this.m_ConnectionPoint == null)
                {
                    this.Init();
                }
                _DBWTimerEvents_SinkHelper helper = new _DBWTimerEvents_SinkHelper();
                int pdwCookie = 0;
                this.m_ConnectionPoint.Advise(helper, out pdwCookie);
                helper.m_dwCookie = pdwCookie;
                helper.m_mouseMoveDelegate = mouseMoveEvent;
                this.m_aEventSinkHelpers.Add(helper);
            }
            finally
            {
                Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Subscribes a mouseUp handler. Advise is called with the lock held, so a concurrent
        /// remove on this provider cannot release the connection point between the null check and
        /// Advise.
        /// </summary>
        public void add_mouseUp(_LANDAFENTimerEvents_mouseUpEventHandler mouseUpEvent)
        {
            Monitor.Enter(this);
            try
            {
                if (this.m_ConnectionPoint == null)
                {
                    this.Init();
                }
                _DBWTimerEvents_SinkHelper helper = new _DBWTimerEvents_SinkHelper();
                int pdwCookie = 0;
                this.m_ConnectionPoint.Advise(helper, out pdwCookie);
                helper.m_dwCookie = pdwCookie;
                helper.m_mouseUpDelegate = mouseUpEvent;
                this.m_aEventSinkHelpers.Add(helper);
            }
            finally
            {
                Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Subscribes a mouseWheel handler. The null test on m_ConnectionPoint, not on the list,
        /// decides whether Init runs; Init sets both fields and teardown clears both, so the one
        /// test covers both.
        /// </summary>
        public void add_mouseWheel(_LANDAFENTimerEvents_mouseWheelEventHandler mouseWheelEvent)
        {
            Monitor.Enter(this);
            try
            {
                if (this.m_ConnectionPoint == null)
                {
                    this.Init();
                }
                _DBWTimerEvents_SinkHelper helper = new _DBWTimerEvents_SinkHelper();
                int pdwCookie = 0;
                this.m_ConnectionPoint.Advise(helper, out pdwCookie);
                helper.m_dwCookie = pdwCookie;
                helper.m_mouseWheelDelegate = mouseWheelEvent;
                this.m_aEventSinkHelpers.Add(helper);
            }
            finally
            {
                Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Subscribes a paint handler. The initial 0 in pdwCookie is always overwritten, because
        /// Advise assigns its out parameter before the cookie is recorded on the helper.
        /// </summary>
        public void add_paint(_LANDAFENTimerEvents_paintEventHandler paintEvent)
        {
            Monitor.Enter(this);
            try
            {
                if (this.m_ConnectionPoint == null)
                {
                    this.Init();
                }
                _DBWTimerEvents_SinkHelper helper = new _DBWTimerEvents_SinkHelper();
                int pdwCookie = 0;
                this.m_ConnectionPoint.Advise(helper, out pdwCookie);
                helper.m_dwCookie = pdwCookie;
                helper.m_paintDelegate = paintEvent;
                this.m_aEventSinkHelpers.Add(helper);
            }
            finally
            {
                Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Subscribes a resize handler, following the same lock, lazy Init, Advise, record and
        /// store order as the other add_ methods.
        /// </summary>
        public void add_resize(_LANDAFENTimerEvents_resizeEventHandler resizeEvent)
        {
            Monitor.Enter(this);
            try
            {
                if (this.m_ConnectionPoint == null)
                {
                    this.Init();
                }
                _DBWTimerEvents_SinkHelper helper = new _DBWTimerEvents_SinkHelper();
                int pdwCookie = 0;
                this.m_ConnectionPoint.Advise(helper, out pdwCookie);
                helper.m_dwCookie = pdwCookie;
                helper.m_resizeDelegate = resizeEvent;
                this.m_aEventSinkHelpers.Add(helper);
            }
            finally
            {
                Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Subscribes a TimerOff handler; the helper stores it in m_TimerOffDelegate, the only
        /// field remove_TimerOff matches against.
        /// </summary>
        public void add_TimerOff(_LANDAFENTimerEvents_TimerOffEventHandler TimerOffEvent)
        {
            Monitor.Enter(this);
            try
            {
                if (this.m_ConnectionPoint == null)
                {
                    this.Init();
                }
                _DBWTimerEvents_SinkHelper helper = new _DBWTimerEvents_SinkHelper();
                int pdwCookie = 0;
                this.m_ConnectionPoint.Advise(helper, out pdwCookie);
                helper.m_dwCookie = pdwCookie;
                helper.m_TimerOffDelegate = TimerOffEvent;
                this.m_aEventSinkHelpers.Add(helper);
            }
            finally
            {
                Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Removes at most one subscription: the first helper, in add order, whose click delegate
        /// equals clickEvent. Delegate Equals compares target object and method, so a separately
        /// created delegate for the same method on the same object also matches. If nothing
        /// matches, or no handler was ever added, the call changes nothing.
        /// </summary>
        public void remove_click(_LANDAFENTimerEvents_clickEventHandler clickEvent)
        {
            Monitor.Enter(this);
            try
            {
                // This is null before the first add and after the last remove, so a removal with
                // no subscriptions returns at once.
                if (this.m_aEventSinkHelpers != null)
                {
                    // count is read before any removal and is never updated. The loop uses it as
                    // its bound, and the teardown check below uses it to tell whether this was the
                    // last helper.
                    int count = this.m_aEventSinkHelpers.Count;
                    int num2 = 0;
                    if (0 < count)
                    {
                        // Linear scan from index 0 to count - 1, stopping at the first match or
                        // when the index reaches count.
                        while (true)
                        {
                            _DBWTimerEvents_SinkHelper helper = (_DBWTimerEvents_SinkHelper) this.m_aEventSinkHelpers[num2];
                            // Helpers with a null click field, such as those this provider made
                            // for other events, are skipped without calling Equals.
                            if ((helper.m_clickDelegate != null) && helper.m_clickDelegate.Equals(clickEvent))
                            {
                                // The helper is removed from the list before Unadvise. If Unadvise
                                // then throws, the helper is already gone from the list, and the
                                // finally block still releases the lock.
                                this.m_aEventSinkHelpers.RemoveAt(num2);
                                this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                                // count held the size before RemoveAt, so count <= 1 means the
                                // list is now empty. Example: with one click and one paint helper,
                                // count is 2 and the point is kept; a later remove_paint sees
                                // count 1 and tears down.
                                if (count <= 1)
                                {
                                    // Releases the runtime's reference to the connection point.
                                    // Nulling both fields afterwards makes the next add_ method
                                    // call Init again.
                                    Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                    this.m_ConnectionPoint = null;
                                    this.m_aEventSinkHelpers = null;
                                }
                                break;
                            }
                            num2++;
                            if (num2 >= count)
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
        /// Mirrors remove_click for the doubleClick delegate. The list is shared by all event
        /// kinds, so a doubleClick helper can sit at any index. Trace: with helpers [click,
        /// doubleClick, paint], the scan skips index 0, matches at index 1, removes it, and leaves
        /// two helpers and the connection in place.
        /// </summary>
        public void remove_doubleClick(_LANDAFENTimerEvents_doubleClickEventHandler doubleClickEvent)
        {
            Monitor.Enter(this);
            try
            {
                if (this.m_aEventSinkHelpers != null)
                {
                    int count = this.m_aEventSinkHelpers.Count;
                    int num2 = 0;
                    if (0 < count)
                    {
                        while (true)
                        {
                            _DBWTimerEvents_SinkHelper helper = (_DBWTimerEvents_SinkHelper) this.m_aEventSinkHelpers[num2];
                            if ((helper.m_doubleClickDelegate != null) && helper.m_doubleClickDelegate.Equals(doubleClickEvent))
                            {
                                this.m_aEventSinkHelpers.RemoveAt(num2);
                                // Unadvise with the stored cookie ends only this helper's
                                // connection; the other helpers stay advised.
                                this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                                if (count <= 1)
                                {
                                    Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                    this.m_ConnectionPoint = null;
                                    this.m_aEventSinkHelpers = null;
                                }
                                break;
                            }
                            num2++;
                            if (num2 >= count)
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
        /// If the same help handler was added twice, one call removes only the earlier helper; a
        /// second call is needed for the other.
        /// </summary>
        public void remove_help(_LANDAFENTimerEvents_helpEventHandler helpEvent)
        {
            Monitor.Enter(this);
            try
            {
                if (this.m_aEventSinkHelpers != null)
                {
                    int count = this.m_aEventSinkHelpers.Count;
                    int num2 = 0;
                    if (0 < count)
                    {
                        while (true)
                        {
                            _DBWTimerEvents_SinkHelper helper = (_DBWTimerEvents_SinkHelper) this.m_aEventSinkHelpers[num2];
                            if ((helper.m_helpDelegate != null) && helper.m_helpDelegate.Equals(helpEvent))
                            {
                                this.m_aEventSinkHelpers.RemoveAt(num2);
                                this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                                if (count <= 1)
                                {
                                    Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                    this.m_ConnectionPoint = null;
                                    this.m_aEventSinkHelpers = null;
                                }
                                break;
                            }
                            num2++;
                            if (num2 >= count)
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
        /// Finds the first helper whose keyDown delegate is set and equals keyDownEvent. A null
        /// argument never matches: null fields are skipped, and Equals on a non-null delegate
        /// returns false for null.
        /// </summary>
        public void remove_keyDown(_LANDAFENTimerEvents_keyDownEventHandler keyDownEvent)
        {
            Monitor.Enter(this);
            try
            {
                if (this.m_aEventSinkHelpers != null)
                {
                    int count = this.m_aEventSinkHelpers.Count;
                    int num2 = 0;
                    if (0 < count)
                    {
                        while (true)
                        {
                            _DBWTimerEvents_SinkHelper helper = (_DBWTimerEvents_SinkHelper) this.m_aEventSinkHelpers[num2];
                            if ((helper.m_keyDownDelegate != null) && helper.m_keyDownDelegate.Equals(keyDownEvent))
                            {
                                this.m_aEventSinkHelpers.RemoveAt(num2);
                                this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                                if (count <= 1)
                                {
                                    Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                    this.m_ConnectionPoint = null;
                                    this.m_aEventSinkHelpers = null;
                                }
                                break;
                            }
                            num2++;
                            if (num2 >= count)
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
        /// Removing a keyPress handler that was never added scans all count helpers, finds no
        /// match, and leaves the list and the connection point unchanged.
        /// </summary>
        public void remove_keyPress(_LANDAFENTimerEvents_keyPressEventHandler keyPressEvent)
        {
            Monitor.Enter(this);
            try
            {
                if (this.m_aEventSinkHelpers != null)
                {
                    int count = this.m_aEventSinkHelpers.Count;
                    int num2 = 0;
                    if (0 < count)
                    {
                        while (true)
                        {
                            _DBWTimerEvents_SinkHelper helper = (_DBWTimerEvents_SinkHelper) this.m_aEventSinkHelpers[num2];
                            if ((helper.m_keyPressDelegate != null) && helper.m_keyPressDelegate.Equals(keyPressEvent))
                            {
                                this.m_aEventSinkHelpers.RemoveAt(num2);
                                this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                                // Teardown example: a lone keyPress subscription gives count 1, so
                                // after RemoveAt and Unadvise the connection point is released and
                                // the next add_ call runs Init.
                                if (count <= 1)
                                {
                                    Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                    this.m_ConnectionPoint = null;
                                    this.m_aEventSinkHelpers = null;
                                }
                                break;
                            }
                            num2++;
                            if (num2 >= count)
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
        /// Index-based removal works here because the loop breaks right after RemoveAt, so the
        /// shifted indexes of later helpers are never read.
        /// </summary>
        public void remove_keyUp(_LANDAFENTimerEvents_keyUpEventHandler keyUpEvent)
        {
            Monitor.Enter(this);
            try
            {
                if (this.m_aEventSinkHelpers != null)
                {
                    int count = this.m_aEventSinkHelpers.Count;
                    int num2 = 0;
                    if (0 < count)
                    {
                        while (true)
                        {
                            _DBWTimerEvents_SinkHelper helper = (_DBWTimerEvents_SinkHelper) this.m_aEventSinkHelpers[num2];
                            if ((helper.m_keyUpDelegate != null) && helper.m_keyUpDelegate.Equals(keyUpEvent))
                            {
                                this.m_aEventSinkHelpers.RemoveAt(num2);
                                this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                                if (count <= 1)
                                {
                                    Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                    this.m_ConnectionPoint = null;
                                    this.m_aEventSinkHelpers = null;
                                }
                                break;
                            }
                            num2++;
                            if (num2 >= count)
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
        /// Holds the instance lock for the whole scan, so an add_ on another thread cannot append a
        /// helper beyond the captured count while this loop runs.
        /// </summary>
        public void remove_layout(_LANDAFENTimerEvents_layoutEventHandler layoutEvent)
        {
            Monitor.Enter(this);
            try
            {
                if (this.m_aEventSinkHelpers != null)
                {
                    int count = this.m_aEventSinkHelpers.Count;
                    int num2 = 0;
                    if (0 < count)
                    {
                        while (true)
                        {
                            _DBWTimerEvents_SinkHelper helper = (_DBWTimerEvents_SinkHelper) this.m_aEventSinkHelpers[num2];
                            if ((helper.m_layoutDelegate != null) && helper.m_layoutDelegate.Equals(layoutEvent))
                            {
                                this.m_aEventSinkHelpers.RemoveAt(num2);
                                this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                                if (count <= 1)
                                {
                                    Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                    this.m_ConnectionPoint = null;
                                    this.m_aEventSinkHelpers = null;
                                }
                                break;
                            }
                            num2++;
                            if (num2 >= count)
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
        /// Trace: with helpers [move A, move B] for two different delegates, removing B fails
        /// Equals at index 0 and matches at index 1. count was 2, so the connection point is kept
        /// for A.
        /// </summary>
        public void remove_move(_LANDAFENTimerEvents_moveEventHandler moveEvent)
        {
            Monitor.Enter(this);
            try
            {
                if (this.m_aEventSinkHelpers != null)
                {
                    int count = this.m_aEventSinkHelpers.Count;
                    int num2 = 0;
                    if (0 < count)
                    {
                        while (true)
                        {
                            _DBWTimerEvents_SinkHelper helper = (_DBWTimerEvents_SinkHelper) this.m_aEventSinkHelpers[num2];
                            if ((helper.m_moveDelegate != null) && helper.m_moveDelegate.Equals(moveEvent))
                            {
                                this.m_aEventSinkHelpers.RemoveAt(num2);
                                this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                                if (count <= 1)
                                {
                                    Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                    this.m_ConnectionPoint = null;
                                    this.m_aEventSinkHelpers = null;
                                }
                                break;
                            }
                            num2++;
                            if (num2 >= count)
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
        /// Unadvise runs only for the matched helper; helpers for other events keep their cookies
        /// and stay connected.
        /// </summary>
        public void remove_mouseDown(_LANDAFENTimerEvents_mouseDownEventHandler mouseDownEvent)
        {
            Monitor.Enter(this);
            try
            {
                if (this.m_aEventSinkHelpers != null)
                {
                    int count = this.m_aEventSinkHelpers.Count;
                    int num2 = 0;
                    if (0 < count)
                    {
                        while (true)
                        {
                            _DBWTimerEvents_SinkHelper helper = (_DBWTimerEvents_SinkHelper) this.m_aEventSinkHelpers[num2];
                            if ((helper.m_mouseDownDelegate != null) && helper.m_mouseDownDelegate.Equals(mouseDownEvent))
                            {
                                this.m_aEventSinkHelpers.RemoveAt(num2);
                                this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                                if (count <= 1)
                                {
                                    Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                    this.m_ConnectionPoint = null;
                                    this.m_aEventSinkHelpers = null;
                                }
                                break;
                            }
                            num2++;
                            if (num2 >= count)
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
        /// The list is an untyped ArrayList; in the code shown, only the add_ methods insert into
        /// it, and they insert only sink helpers, which this cast relies on.
        /// </summary>
        public void remove_mouseEnter(_LANDAFENTimerEvents_mouseEnterEventHandler mouseEnterEvent)
        {
            Monitor.Enter(this);
            try
            {
                if (this.m_aEventSinkHelpers != null)
                {
                    int count = this.m_aEventSinkHelpers.Count;
                    int num2 = 0;
                    if (0 < count)
                    {
                        while (true)
                        {
                            _DBWTimerEvents_SinkHelper helper = (_DBWTimerEvents_SinkHelper) this.m_aEventSinkHelpers[num2];
                            if ((helper.m_mouseEnterDelegate != null) && helper.m_mouseEnterDelegate.Equals(mouseEnterEvent))
                            {
                                this.m_aEventSinkHelpers.RemoveAt(num2);
                                this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                                if (count <= 1)
                                {
                                    Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                    this.m_ConnectionPoint = null;
                                    this.m_aEventSinkHelpers = null;
                                }
                                break;
                            }
                            num2++;
                            if (num2 >= count)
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
        /// After teardown m_aEventSinkHelpers is null, so a further remove_mouseLeave returns at
        /// the null check without scanning.
        /// </summary>
        public void remove_mouseLeave(_LANDAFENTimerEvents_mouseLeaveEventHandler mouseLeaveEvent)
        {
            Monitor.Enter(this);
            try
            {
                if (this.m_aEventSinkHelpers != null)
                {
                    int count = this.m_aEventSinkHelpers.Count;
                    int num2 = 0;
                    if (0 < count)
                    {
                        while (true)
                        {
                            _DBWTimerEvents_SinkHelper helper = (_DBWTimerEvents_SinkHelper) this.m_aEventSinkHelpers[num2];
                            if ((helper.m_mouseLeaveDelegate != null) && helper.m_mouseLeaveDelegate.Equals(mouseLeaveEvent))
                            {
                                this.m_aEventSinkHelpers.RemoveAt(num2);
                                this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                                if (count <= 1)
                                {
                                    Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                    this.m_ConnectionPoint = null;
                                    this.m_aEventSinkHelpers = null;
                                }
                                break;
                            }
                            num2++;
                            if (num2 >= count)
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

        public void remove_mouseMove(_LANDAFENTimerEvents_mouseMoveEventHandler mouseMoveEvent)
        {
            Monitor.Enter(this);
            try
            {
                if (this.m_aEventSinkHelpers != null)
                {
                    int count = this.m_aEventSinkHelpers.Count;
                    int num2 = 0;
                    // The guard on count covers a non-null but empty list, which exists when Init
                    // ran but the Advise that followed threw.
                    if (0 < count)
                    {
                        while (true)
                        {
                            _DBWTimerEvents_SinkHelper helper = (_DBWTimerEvents_SinkHelper) this.m_aEventSinkHelpers[num2];
                            if ((helper.m_mouseMoveDelegate != null) && helper.m_mouseMoveDelegate.Equals(mouseMoveEvent))
                            {
                                this.m_aEventSinkHelpers.RemoveAt(num2);
                                this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                                if (count <= 1)
                                {
                                    Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                    this.m_ConnectionPoint = null;
                                    this.m_aEventSinkHelpers = null;
                                }
                                break;
                            }
                            num2++;
                            if (num2 >= count)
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
        /// Unadvise uses the helper's own cookie. The release below comes only after it, so the
        /// connection point is still live when Unadvise runs.
        /// </summary>
        public void remove_mouseUp(_LANDAFENTimerEvents_mouseUpEventHandler mouseUpEvent)
        {
            Monitor.Enter(this);
            try
            {
                if (this.m_aEventSinkHelpers != null)
                {
                    int count = this.m_aEventSinkHelpers.Count;
                    int num2 = 0;
                    if (0 < count)
                    {
                        while (true)
                        {
                            _DBWTimerEvents_SinkHelper helper = (_DBWTimerEvents_SinkHelper) this.m_aEventSinkHelpers[num2];
                            if ((helper.m_mouseUpDelegate != null) && helper.m_mouseUpDelegate.Equals(mouseUpEvent))
                            {
                                this.m_aEventSinkHelpers.RemoveAt(num2);
                                this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                                if (count <= 1)
                                {
                                    Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                    this.m_ConnectionPoint = null;
                                    this.m_aEventSinkHelpers = null;
                                }
                                break;
                            }
                            num2++;
                            if (num2 >= count)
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
        /// The match uses Equals on the stored delegate, so a multicast delegate matches only an
        /// equal multicast delegate, not one of the handlers it combines.
        /// </summary>
        public void remove_mouseWheel(_LANDAFENTimerEvents_mouseWheelEventHandler mouseWheelEvent)
        {
            Monitor.Enter(this);
            try
            {
                if (this.m_aEventSinkHelpers != null)
                {
                    int count = this.m_aEventSinkHelpers.Count;
                    int num2 = 0;
                    if (0 < count)
                    {
                        while (true)
                        {
                            _DBWTimerEvents_SinkHelper helper = (_DBWTimerEvents_SinkHelper) this.m_aEventSinkHelpers[num2];
                            if ((helper.m_mouseWheelDelegate != null) && helper.m_mouseWheelDelegate.Equals(mouseWheelEvent))
                            {
                                this.m_aEventSinkHelpers.RemoveAt(num2);
                                this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                                if (count <= 1)
                                {
                                    Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                    this.m_ConnectionPoint = null;
                                    this.m_aEventSinkHelpers = null;
                                }
                                break;
                            }
                            num2++;
                            if (num2 >= count)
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
        /// Teardown is triggered by the list size, not by event kind: removing the last paint
        /// handler keeps the connection point while any helper for another event remains.
        /// </summary>
        public void remove_paint(_LANDAFENTimerEvents_paintEventHandler paintEvent)
        {
            Monitor.Enter(this);
            try
            {
                if (this.m_aEventSinkHelpers != null)
                {
                    int count = this.m_aEventSinkHelpers.Count;
                    int num2 = 0;
                    if (0 < count)
                    {
                        while (true)
                        {
                            _DBWTimerEvents_SinkHelper helper = (_DBWTimerEvents_SinkHelper) this.m_aEventSinkHelpers[num2];
                            if ((helper.m_paintDelegate != null) && helper.m_paintDelegate.Equals(paintEvent))
                            {
                                this.m_aEventSinkHelpers.RemoveAt(num2);
                                this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                                if (count <= 1)
                                {
                                    Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                    this.m_ConnectionPoint = null;
                                    this.m_aEventSinkHelpers = null;
                                }
                                break;
                            }
                            num2++;
                            if (num2 >= count)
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

        public void remove_resize(_LANDAFENTimerEvents_resizeEventHandler resizeEvent)
        {
            Monitor.Enter(this);
            try
            {
                if (this.m_aEventSinkHelpers != null)
                {
                    int count = this.m_aEventSinkHelpers.Count;
                    int num2 = 0;
                    if (0 < count)
                    {
                        while (true)
                        {
                            _DBWTimerEvents_SinkHelper helper = (_DBWTimerEvents_SinkHelper) this.m_aEventSinkHelpers[num2];
                            if ((helper.m_resizeDelegate != null) && helper.m_resizeDelegate.Equals(resizeEvent))
                            {
                                this.m_aEventSinkHelpers.RemoveAt(num2);
                                this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                                // The loop is entered only for count > 0, so count <= 1 here is
                                // true only when count is exactly 1.
                                if (count <= 1)
                                {
                                    Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                    this.m_ConnectionPoint = null;
                                    this.m_aEventSinkHelpers = null;
                                }
                                break;
                            }
                            num2++;
                            if (num2 >= count)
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
        /// Like the other remove_ methods, it releases the lock in finally, so an exception from
        /// Unadvise or ReleaseComObject does not leave the lock held.
        /// </summary>
        public void remove_TimerOff(_LANDAFENTimerEvents_TimerOffEventHandler TimerOffEvent)
        {
            Monitor.Enter(this);
            try
            {
                if (this.m_aEventSinkHelpers != null)
                {
                    int count = this.m_aEventSinkHelpers.Count;
                    int num2 = 0;
                    if (0 < count)
                    {
                        while (true)
                        {
                            _DBWTimerEvents_SinkHelper helper = (_DBWTimerEvents_SinkHelper) this.m_aEventSinkHelpers[num2];
                            if ((helper.m_TimerOffDelegate != null) && helper.m_TimerOffDelegate.Equals(TimerOffEvent))
                            {
                                this.m_aEventSinkHelpers.RemoveAt(num2);
                                this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                                if (count <= 1)
                                {
                                    Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                    this.m_ConnectionPoint = null;
                                    this.m_aEventSinkHelpers = null;
                                }
                                break;
                            }
                            num2++;
                            if (num2 >= count)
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
        /// Only stores the container; no COM call is made until the first add_ method runs Init.
        /// The cast throws InvalidCastException if the object does not implement
        /// IConnectionPointContainer.
        /// </summary>
        public _DBWTimerEvents_EventProvider(object container)
        {
            this.m_ConnectionPointContainer = (System.Runtime.InteropServices.ComTypes.IConnectionPointContainer) container;
        }

        /// <summary>
        /// Runs this class's Cleanup logic directly, then calls GC.SuppressFinalize so the garbage
        /// collector does not run the finalizer again for this instance.
        /// </summary>
        public void Dispose()
        {
            Cleanup();
            GC.SuppressFinalize(this);
        }
    }
}
