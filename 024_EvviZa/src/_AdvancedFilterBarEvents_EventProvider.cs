/*
 * Connects .NET delegates to the events of a COM object that exposes connection points. The
 * constructor only stores the container. The first add_ call for any event runs Init to look up
 * one connection point. After that, every add_ call creates a separate sink helper, advises it,
 * and records its cookie and delegate in a shared list. The matching remove_ call finds that
 * helper by delegate equality, unadvises it, and releases the connection point once the list has
 * emptied. All add_ and remove_ methods lock on the provider instance, so the list and the
 * connection point only change under that lock.
 */
namespace EvviZa
{
    using System;
    using System.Runtime.InteropServices;
    using System.Runtime.InteropServices.ComTypes;
    using System.Runtime.CompilerServices;
    using System.Collections;
    using System.Threading;

    internal sealed partial class _AdvancedFilterBarEvents_EventProvider :
        _AdvancedFilterBarEvents_Event,
        IDisposable
    {
        /// <summary>
        /// Comes in through the constructor and is read only by Init. The provider keeps it for its
        /// whole lifetime, so the connection point can be looked up again after a release.
        /// </summary>
        private IConnectionPointContainer m_ConnectionPointContainer;
        /// <summary>
        /// Holds one sink helper per successful add_ call, in the order they were added. It is null
        /// before the first add_ and becomes null again when the last helper is removed. Init is
        /// the only place that creates it.
        /// </summary>
        private ArrayList m_aEventSinkHelpers;
        /// <summary>
        /// A null value means "not connected": every add_ method checks it to decide whether to
        /// call Init, and the last removal sets it back to null. While it is non-null,
        /// m_aEventSinkHelpers is non-null as well.
        /// </summary>
        private IConnectionPoint m_ConnectionPoint;

        /// <summary>
        /// Must run under the provider's lock with m_ConnectionPoint null. It finds the connection
        /// point for the event interface and starts a new, empty helper list. Any list left from
        /// earlier is replaced, not merged.
        /// </summary>
        private void Init()
        {
            IConnectionPoint pCP = null;
            // This identifier picks which outgoing interface's connection point the container
            // returns; changing the bytes would connect the sinks to a different interface.
            Guid IID__AdvancedFilterBarEvents = new Guid(new byte[]
            {
                0xc9, 0xd3, 0x1f, 0x5d, 0xda, 0x6b, 0xef, 0x4d, 0xb6, 0xb0, 0xb8, 0x08, 0xed, 0xc1, 0x2b, 0xd2
            });
            // The ComTypes signature has no PreserveSig, so a failure HRESULT from the container
            // comes back as an exception. In that case the list is not created, m_ConnectionPoint
            // stays null, and the calling add_ method propagates the error after its finally block
            // releases the lock.
            m_ConnectionPointContainer.FindConnectionPoint(ref IID__AdvancedFilterBarEvents, out pCP);
            m_ConnectionPoint = (IConnectionPoint)pCP;
            // The list is created only after the lookup succeeds, so a failed lookup never leaves
            // a list without a connection point.
            m_aEventSinkHelpers = new ArrayList();
        }
        /// <summary>
        /// Connects the object on first use, then advises a new sink helper that carries only this
        /// click delegate. The cookie returned by Advise is what remove_click later passes to
        /// Unadvise, and the helper stays in the shared list until then.
        /// </summary>
        public void add_click(_AdvancedFilterBarEvents_clickEventHandler clickDelegate)
        {
            // Every add_ and remove_ method takes this same monitor. Init, Advise and the list
            // update therefore happen as one step with respect to any other handler change on this
            // provider.
            Monitor.Enter(this);
            try
            {
                // True both on the first add_ ever and after a removal released the connection
                // point. In either case Init reconnects before the helper is advised.
                if (m_ConnectionPoint == null)
                {
                    Init();
                }
                _AdvancedFilterBarEvents_SinkHelper clickSinkHelper = new _AdvancedFilterBarEvents_SinkHelper();
                int cookie;
                // Advise hands the helper to the COM object and returns a cookie that identifies
                // this one connection. If Advise throws, the helper is never stored, and the lock
                // is still released by the finally block.
                m_ConnectionPoint.Advise(clickSinkHelper, out cookie);
                clickSinkHelper.m_dwCookie = cookie;
                // Only this event's delegate field is set on the helper; its other delegate fields
                // stay null. That is why remove methods for other events never match this helper.
                clickSinkHelper.m_clickDelegate = clickDelegate;
                // The helper is listed only after Advise has succeeded, so every entry in the list
                // has a valid cookie to unadvise.
                m_aEventSinkHelpers.Add(clickSinkHelper);
            }
            finally
            {
                Monitor.Exit(this);
            }
        }
        /// <summary>
        /// Removes at most one registration: the first helper in list order whose click delegate
        /// equals the argument. Removing a delegate that was never added, or calling this before
        /// any add_, changes nothing.
        /// </summary>
        public void remove_click(_AdvancedFilterBarEvents_clickEventHandler clickDelegate)
        {
            Monitor.Enter(this);
            try
            {
                // The list is null before the first add_ and after the last removal, so in those
                // states the call just returns.
                if (m_aEventSinkHelpers != null)
                {
                    // The count is taken before any removal. It is used both as the loop bound and
                    // for the "was this the last helper" test below.
                    int cnt = m_aEventSinkHelpers.Count;
                    for (int index = 0; index < cnt; index++)
                    {
                        _AdvancedFilterBarEvents_SinkHelper s = (_AdvancedFilterBarEvents_SinkHelper)m_aEventSinkHelpers[index];
                        // Delegate equality compares the target object and the method (and the
                        // whole invocation list for multicast delegates), so an equivalent new
                        // delegate built from the same instance method still matches. A helper
                        // whose click field is null, including one added with a null handler,
                        // never matches here.
                        if (s.m_clickDelegate != null && s.m_clickDelegate.Equals(clickDelegate))
                        {
                            // The helper leaves the list before Unadvise runs. If Unadvise throws,
                            // the entry is already gone and the exception propagates after the
                            // lock is released.
                            m_aEventSinkHelpers.RemoveAt(index);
                            m_ConnectionPoint.Unadvise(s.m_dwCookie);
                            // Uses the count from before RemoveAt. Example: with one click helper
                            // and one paint helper, cnt is 2, so removing the click helper keeps
                            // the connection point for the paint sink. Removing the paint helper
                            // afterwards sees cnt 1 and releases it.
                            if (cnt == 1)
                            {
                                Marshal.ReleaseComObject(m_ConnectionPoint);
                                m_ConnectionPoint = null;
                                m_aEventSinkHelpers = null;
                            }
                            // Required because the loop bound is the stale count. For example,
                            // with cnt 2 and a match at index 0, the list shrinks to one item, and
                            // continuing to index 1 would read past its end. Stopping here also
                            // limits each call to one removal.
                            break;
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
        /// Each call advises its own helper, even for a delegate that is already registered. Adding
        /// the same help delegate twice gives two sinks with two cookies, and it takes two
        /// remove_help calls to disconnect both.
        /// </summary>
        public void add_help(_AdvancedFilterBarEvents_helpEventHandler helpDelegate)
        {
            Monitor.Enter(this);
            try
            {
                if (m_ConnectionPoint == null)
                {
                    Init();
                }
                // A helper is created for every registration; helpers are never shared across add_
                // calls or across events.
                _AdvancedFilterBarEvents_SinkHelper helpSinkHelper = new _AdvancedFilterBarEvents_SinkHelper();
                int cookie;
                m_ConnectionPoint.Advise(helpSinkHelper, out cookie);
                helpSinkHelper.m_dwCookie = cookie;
                helpSinkHelper.m_helpDelegate = helpDelegate;
                m_aEventSinkHelpers.Add(helpSinkHelper);
            }
            finally
            {
                Monitor.Exit(this);
            }
        }
        /// <summary>
        /// When the same help delegate was added twice, one call removes only the earlier helper.
        /// Example: list [help#1, help#2] becomes [help#2], and since cnt was 2 the connection
        /// point is kept.
        /// </summary>
        public void remove_help(_AdvancedFilterBarEvents_helpEventHandler helpDelegate)
        {
            Monitor.Enter(this);
            try
            {
                if (m_aEventSinkHelpers != null)
                {
                    int cnt = m_aEventSinkHelpers.Count;
                    for (int index = 0; index < cnt; index++)
                    {
                        _AdvancedFilterBarEvents_SinkHelper s = (_AdvancedFilterBarEvents_SinkHelper)m_aEventSinkHelpers[index];
                        // Help helpers are matched only through their help field. A helper
                        // registered by add_click has a null help field and is skipped, even when
                        // the two delegates point at the same method.
                        if (s.m_helpDelegate != null && s.m_helpDelegate.Equals(helpDelegate))
                        {
                            m_aEventSinkHelpers.RemoveAt(index);
                            m_ConnectionPoint.Unadvise(s.m_dwCookie);
                            if (cnt == 1)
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
            finally
            {
                Monitor.Exit(this);
            }
        }
        /// <summary>
        /// Works even when an earlier removal has nulled the connection point and list. The null
        /// check makes Init find the connection point again and start a fresh list before this move
        /// sink is advised.
        /// </summary>
        public void add_move(_AdvancedFilterBarEvents_moveEventHandler moveDelegate)
        {
            Monitor.Enter(this);
            try
            {
                if (m_ConnectionPoint == null)
                {
                    Init();
                }
                _AdvancedFilterBarEvents_SinkHelper moveSinkHelper = new _AdvancedFilterBarEvents_SinkHelper();
                int cookie;
                m_ConnectionPoint.Advise(moveSinkHelper, out cookie);
                moveSinkHelper.m_dwCookie = cookie;
                // The delegate is attached after the cookie is stored, and both happen before the
                // helper is made visible to remove_move through the list.
                moveSinkHelper.m_moveDelegate = moveDelegate;
                m_aEventSinkHelpers.Add(moveSinkHelper);
            }
            finally
            {
                Monitor.Exit(this);
            }
        }
        /// <summary>
        /// Scans the whole shared list, which also holds helpers for every other event. Only
        /// entries whose move field equals the argument count as a match.
        /// </summary>
        public void remove_move(_AdvancedFilterBarEvents_moveEventHandler moveDelegate)
        {
            Monitor.Enter(this);
            try
            {
                // Also covers a call made after the last handler of any event was removed: the
                // list is null then and nothing is touched.
                if (m_aEventSinkHelpers != null)
                {
                    int cnt = m_aEventSinkHelpers.Count;
                    for (int index = 0; index < cnt; index++)
                    {
                        _AdvancedFilterBarEvents_SinkHelper s = (_AdvancedFilterBarEvents_SinkHelper)m_aEventSinkHelpers[index];
                        if (s.m_moveDelegate != null && s.m_moveDelegate.Equals(moveDelegate))
                        {
                            m_aEventSinkHelpers.RemoveAt(index);
                            m_ConnectionPoint.Unadvise(s.m_dwCookie);
                            if (cnt == 1)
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
            finally
            {
                Monitor.Exit(this);
            }
        }
        /// <summary>
        /// Like the other add_ methods, this advises the key-up sink on the one connection point
        /// shared by all events; it never looks up a separate connection point per event.
        /// </summary>
        public void add_keyUp(_AdvancedFilterBarEvents_keyUpEventHandler keyUpDelegate)
        {
            Monitor.Enter(this);
            try
            {
                if (m_ConnectionPoint == null)
                {
                    Init();
                }
                _AdvancedFilterBarEvents_SinkHelper keyUpSinkHelper = new _AdvancedFilterBarEvents_SinkHelper();
                int cookie;
                // The cookie is only meaningful to this connection point. It stays valid until
                // Unadvise is called with it or the connection point is released.
                m_ConnectionPoint.Advise(keyUpSinkHelper, out cookie);
                keyUpSinkHelper.m_dwCookie = cookie;
                keyUpSinkHelper.m_keyUpDelegate = keyUpDelegate;
                m_aEventSinkHelpers.Add(keyUpSinkHelper);
            }
            finally
            {
                Monitor.Exit(this);
            }
        }
        /// <summary>
        /// When the delegate is not found, the loop runs to cnt without changing anything. The
        /// connection point and list stay as they were, and no exception is raised.
        /// </summary>
        public void remove_keyUp(_AdvancedFilterBarEvents_keyUpEventHandler keyUpDelegate)
        {
            Monitor.Enter(this);
            try
            {
                if (m_aEventSinkHelpers != null)
                {
                    int cnt = m_aEventSinkHelpers.Count;
                    for (int index = 0; index < cnt; index++)
                    {
                        _AdvancedFilterBarEvents_SinkHelper s = (_AdvancedFilterBarEvents_SinkHelper)m_aEventSinkHelpers[index];
                        if (s.m_keyUpDelegate != null && s.m_keyUpDelegate.Equals(keyUpDelegate))
                        {
                            m_aEventSinkHelpers.RemoveAt(index);
                            // The cookie saved by add_keyUp tells the connection point which of
                            // the possibly many advised sinks to drop.
                            m_ConnectionPoint.Unadvise(s.m_dwCookie);
                            if (cnt == 1)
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
            finally
            {
                Monitor.Exit(this);
            }
        }
        /// <summary>
        /// If Init succeeds here but Advise then throws, the connection point stays held with an
        /// empty list. The next successful add_ reuses it, and the removal of that helper sees cnt
        /// 1 and releases it.
        /// </summary>
        public void add_paint(_AdvancedFilterBarEvents_paintEventHandler paintDelegate)
        {
            Monitor.Enter(this);
            try
            {
                if (m_ConnectionPoint == null)
                {
                    Init();
                }
                _AdvancedFilterBarEvents_SinkHelper paintSinkHelper = new _AdvancedFilterBarEvents_SinkHelper();
                int cookie;
                m_ConnectionPoint.Advise(paintSinkHelper, out cookie);
                paintSinkHelper.m_dwCookie = cookie;
                // Setting only m_paintDelegate keeps this helper invisible to every remove method
                // except remove_paint.
                paintSinkHelper.m_paintDelegate = paintDelegate;
                m_aEventSinkHelpers.Add(paintSinkHelper);
            }
            finally
            {
                Monitor.Exit(this);
            }
        }
        /// <summary>
        /// The matching index depends on add order across all events. Example: list [click, paint,
        /// move]; removing the paint delegate finds it at index 1, leaving [click, move] with the
        /// connection still held because cnt was 3.
        /// </summary>
        public void remove_paint(_AdvancedFilterBarEvents_paintEventHandler paintDelegate)
        {
            Monitor.Enter(this);
            try
            {
                if (m_aEventSinkHelpers != null)
                {
                    int cnt = m_aEventSinkHelpers.Count;
                    for (int index = 0; index < cnt; index++)
                    {
                        _AdvancedFilterBarEvents_SinkHelper s = (_AdvancedFilterBarEvents_SinkHelper)m_aEventSinkHelpers[index];
                        // The null check comes first so that helpers registered for other events,
                        // whose paint field is null, are skipped without calling Equals on a null
                        // reference.
                        if (s.m_paintDelegate != null && s.m_paintDelegate.Equals(paintDelegate))
                        {
                            m_aEventSinkHelpers.RemoveAt(index);
                            m_ConnectionPoint.Unadvise(s.m_dwCookie);
                            if (cnt == 1)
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
            finally
            {
                Monitor.Exit(this);
            }
        }
        /// <summary>
        /// Advises one more key-down sink. Registration order matters only to the remove methods,
        /// which match the earliest equal entry first.
        /// </summary>
        public void add_keyDown(_AdvancedFilterBarEvents_keyDownEventHandler keyDownDelegate)
        {
            Monitor.Enter(this);
            try
            {
                if (m_ConnectionPoint == null)
                {
                    Init();
                }
                _AdvancedFilterBarEvents_SinkHelper keyDownSinkHelper = new _AdvancedFilterBarEvents_SinkHelper();
                int cookie;
                m_ConnectionPoint.Advise(keyDownSinkHelper, out cookie);
                // The cookie is recorded on the helper itself so that the remove method can
                // unadvise it without another lookup.
                keyDownSinkHelper.m_dwCookie = cookie;
                keyDownSinkHelper.m_keyDownDelegate = keyDownDelegate;
                m_aEventSinkHelpers.Add(keyDownSinkHelper);
            }
            finally
            {
                Monitor.Exit(this);
            }
        }
        /// <summary>
        /// Disconnects a single key-down registration. If this is the only helper of any kind, the
        /// connection point is also released and set to null, and so is the list.
        /// </summary>
        public void remove_keyDown(_AdvancedFilterBarEvents_keyDownEventHandler keyDownDelegate)
        {
            Monitor.Enter(this);
            try
            {
                if (m_aEventSinkHelpers != null)
                {
                    int cnt = m_aEventSinkHelpers.Count;
                    for (int index = 0; index < cnt; index++)
                    {
                        _AdvancedFilterBarEvents_SinkHelper s = (_AdvancedFilterBarEvents_SinkHelper)m_aEventSinkHelpers[index];
                        if (s.m_keyDownDelegate != null && s.m_keyDownDelegate.Equals(keyDownDelegate))
                        {
                            m_aEventSinkHelpers.RemoveAt(index);
                            // Unadvise runs while the lock is held, so no add_ method can advise a
                            // new sink on the same connection point during this call.
                            m_ConnectionPoint.Unadvise(s.m_dwCookie);
                            if (cnt == 1)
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
            finally
            {
                Monitor.Exit(this);
            }
        }
        /// <summary>
        /// Serialises with every other add_ and remove_ through the shared monitor. A double-click
        /// registration can't interleave with, for example, a remove_click that is about to release
        /// the connection point.
        /// </summary>
        public void add_doubleClick(_AdvancedFilterBarEvents_doubleClickEventHandler doubleClickDelegate)
        {
            Monitor.Enter(this);
            try
            {
                if (m_ConnectionPoint == null)
                {
                    Init();
                }
                _AdvancedFilterBarEvents_SinkHelper doubleClickSinkHelper = new _AdvancedFilterBarEvents_SinkHelper();
                int cookie;
                m_ConnectionPoint.Advise(doubleClickSinkHelper, out cookie);
                doubleClickSinkHelper.m_dwCookie = cookie;
                // After this assignment the helper answers only to remove_doubleClick. Its fields
                // for the other events stay null.
                doubleClickSinkHelper.m_doubleClickDelegate = doubleClickDelegate;
                m_aEventSinkHelpers.Add(doubleClickSinkHelper);
            }
            finally
            {
                Monitor.Exit(this);
            }
        }
        /// <summary>
        /// Releases the connection point only when the total list had one entry, not when the last
        /// double-click handler goes. Example: with one click and one double-click helper, removing
        /// the double-click one leaves the connection open for the click sink.
        /// </summary>
        public void remove_doubleClick(_AdvancedFilterBarEvents_doubleClickEventHandler doubleClickDelegate)
        {
            Monitor.Enter(this);
            try
            {
                if (m_aEventSinkHelpers != null)
                {
                    int cnt = m_aEventSinkHelpers.Count;
                    for (int index = 0; index < cnt; index++)
                    {
                        _AdvancedFilterBarEvents_SinkHelper s = (_AdvancedFilterBarEvents_SinkHelper)m_aEventSinkHelpers[index];
                        if (s.m_doubleClickDelegate != null && s.m_doubleClickDelegate.Equals(doubleClickDelegate))
                        {
                            m_aEventSinkHelpers.RemoveAt(index);
                            m_ConnectionPoint.Unadvise(s.m_dwCookie);
                            // The count reflects handlers for every event together, because all
                            // helpers share m_aEventSinkHelpers.
                            if (cnt == 1)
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
            finally
            {
                Monitor.Exit(this);
            }
        }
        /// <summary>
        /// Registers a layout delegate through its own sink and cookie; layout handlers get no
        /// separate list or connection point.
        /// </summary>
        public void add_layout(_AdvancedFilterBarEvents_layoutEventHandler layoutDelegate)
        {
            Monitor.Enter(this);
            try
            {
                if (m_ConnectionPoint == null)
                {
                    Init();
                }
                // Created fresh for each call, so each registration has a cookie of its own to
                // unadvise.
                _AdvancedFilterBarEvents_SinkHelper layoutSinkHelper = new _AdvancedFilterBarEvents_SinkHelper();
                int cookie;
                m_ConnectionPoint.Advise(layoutSinkHelper, out cookie);
                layoutSinkHelper.m_dwCookie = cookie;
                layoutSinkHelper.m_layoutDelegate = layoutDelegate;
                m_aEventSinkHelpers.Add(layoutSinkHelper);
            }
            finally
            {
                Monitor.Exit(this);
            }
        }
        /// <summary>
        /// Removes one layout registration by delegate equality. Repeated calls with the same
        /// delegate remove one matching helper each time until none remain.
        /// </summary>
        public void remove_layout(_AdvancedFilterBarEvents_layoutEventHandler layoutDelegate)
        {
            Monitor.Enter(this);
            try
            {
                if (m_aEventSinkHelpers != null)
                {
                    int cnt = m_aEventSinkHelpers.Count;
                    for (int index = 0; index < cnt; index++)
                    {
                        _AdvancedFilterBarEvents_SinkHelper s = (_AdvancedFilterBarEvents_SinkHelper)m_aEventSinkHelpers[index];
                        if (s.m_layoutDelegate != null && s.m_layoutDelegate.Equals(layoutDelegate))
                        {
                            m_aEventSinkHelpers.RemoveAt(index);
                            m_ConnectionPoint.Unadvise(s.m_dwCookie);
                            if (cnt == 1)
                            {
                                // ReleaseComObject drops the runtime wrapper's reference to the
                                // connection point. Setting the field to null then makes the next
                                // add_ call Init again instead of using the released wrapper.
                                Marshal.ReleaseComObject(m_ConnectionPoint);
                                m_ConnectionPoint = null;
                                m_aEventSinkHelpers = null;
                            }
                            break;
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
        /// Adds a mouse-down sink. If the object has never been connected, or was disconnected by
        /// the last removal, Init runs first under the same lock.
        /// </summary>
        public void add_mouseDown(_AdvancedFilterBarEvents_mouseDownEventHandler mouseDownDelegate)
        {
            Monitor.Enter(this);
            try
            {
                if (m_ConnectionPoint == null)
                {
                    Init();
                }
                _AdvancedFilterBarEvents_SinkHelper mouseDownSinkHelper = new _AdvancedFilterBarEvents_SinkHelper();
                int cookie;
                m_ConnectionPoint.Advise(mouseDownSinkHelper, out cookie);
                mouseDownSinkHelper.m_dwCookie = cookie;
                // The helper keeps the delegate reference for as long as it stays in the list.
                mouseDownSinkHelper.m_mouseDownDelegate = mouseDownDelegate;
                m_aEventSinkHelpers.Add(mouseDownSinkHelper);
            }
            finally
            {
                Monitor.Exit(this);
            }
        }
        /// <summary>
        /// Only helpers created by add_mouseDown can match, because only they have a non-null
        /// mouse-down field.
        /// </summary>
        public void remove_mouseDown(_AdvancedFilterBarEvents_mouseDownEventHandler mouseDownDelegate)
        {
            Monitor.Enter(this);
            try
            {
                if (m_aEventSinkHelpers != null)
                {
                    int cnt = m_aEventSinkHelpers.Count;
                    for (int index = 0; index < cnt; index++)
                    {
                        _AdvancedFilterBarEvents_SinkHelper s = (_AdvancedFilterBarEvents_SinkHelper)m_aEventSinkHelpers[index];
                        if (s.m_mouseDownDelegate != null && s.m_mouseDownDelegate.Equals(mouseDownDelegate))
                        {
                            m_aEventSinkHelpers.RemoveAt(index);
                            m_ConnectionPoint.Unadvise(s.m_dwCookie);
                            if (cnt == 1)
                            {
                                Marshal.ReleaseComObject(m_ConnectionPoint);
                                m_ConnectionPoint = null;
                                // A null list is what later remove calls test to return early. The
                                // next add_ call creates a new list through Init.
                                m_aEventSinkHelpers = null;
                            }
                            break;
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
        /// Registers a mouse-move delegate the same way as the other events: a new helper, Advise,
        /// then the cookie, delegate and list entry under the lock.
        /// </summary>
        public void add_mouseMove(_AdvancedFilterBarEvents_mouseMoveEventHandler mouseMoveDelegate)
        {
            Monitor.Enter(this);
            try
            {
                if (m_ConnectionPoint == null)
                {
                    Init();
                }
                _AdvancedFilterBarEvents_SinkHelper mouseMoveSinkHelper = new _AdvancedFilterBarEvents_SinkHelper();
                int cookie;
                // The cookie is written before the delegate so that the helper already carries its
                // cookie by the time the delegate is set.
                m_ConnectionPoint.Advise(mouseMoveSinkHelper, out cookie);
                mouseMoveSinkHelper.m_dwCookie = cookie;
                mouseMoveSinkHelper.m_mouseMoveDelegate = mouseMoveDelegate;
                m_aEventSinkHelpers.Add(mouseMoveSinkHelper);
            }
            finally
            {
                Monitor.Exit(this);
            }
        }
        /// <summary>
        /// Matches the earliest mouse-move helper whose delegate equals the argument; at most one
        /// helper is removed per call.
        /// </summary>
        public void remove_mouseMove(_AdvancedFilterBarEvents_mouseMoveEventHandler mouseMoveDelegate)
        {
            Monitor.Enter(this);
            try
            {
                if (m_aEventSinkHelpers != null)
                {
                    int cnt = m_aEventSinkHelpers.Count;
                    for (int index = 0; index < cnt; index++)
                    {
                        _AdvancedFilterBarEvents_SinkHelper s = (_AdvancedFilterBarEvents_SinkHelper)m_aEventSinkHelpers[index];
                        if (s.m_mouseMoveDelegate != null && s.m_mouseMoveDelegate.Equals(mouseMoveDelegate))
                        {
                            m_aEventSinkHelpers.RemoveAt(index);
                            m_ConnectionPoint.Unadvise(s.m_dwCookie);
                            if (cnt == 1)
                            {
                                Marshal.ReleaseComObject(m_ConnectionPoint);
                                m_ConnectionPoint = null;
                                // The list is cleared only inside the cnt == 1 branch. With two or
                                // more helpers before the removal, the list keeps the rest.
                                m_aEventSinkHelpers = null;
                            }
                            break;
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
        /// Adds a key-press sink. A null delegate is accepted and advised, but remove_keyPress can
        /// never match it because of that method's null check.
        /// </summary>
        public void add_keyPress(_AdvancedFilterBarEvents_keyPressEventHandler keyPressDelegate)
        {
            Monitor.Enter(this);
            try
            {
                if (m_ConnectionPoint == null)
                {
                    Init();
                }
                _AdvancedFilterBarEvents_SinkHelper keyPressSinkHelper = new _AdvancedFilterBarEvents_SinkHelper();
                int cookie;
                m_ConnectionPoint.Advise(keyPressSinkHelper, out cookie);
                keyPressSinkHelper.m_dwCookie = cookie;
                keyPressSinkHelper.m_keyPressDelegate = keyPressDelegate;
                // Once listed, the helper is reachable through the provider; it stays there until
                // its remove method runs.
                m_aEventSinkHelpers.Add(keyPressSinkHelper);
            }
            finally
            {
                Monitor.Exit(this);
            }
        }
        /// <summary>
        /// A call with a delegate that is equal to one that was registered, but not the same
        /// reference, still finds that registration, because the match uses Equals rather than
        /// reference identity.
        /// </summary>
        public void remove_keyPress(_AdvancedFilterBarEvents_keyPressEventHandler keyPressDelegate)
        {
            Monitor.Enter(this);
            try
            {
                if (m_aEventSinkHelpers != null)
                {
                    int cnt = m_aEventSinkHelpers.Count;
                    for (int index = 0; index < cnt; index++)
                    {
                        _AdvancedFilterBarEvents_SinkHelper s = (_AdvancedFilterBarEvents_SinkHelper)m_aEventSinkHelpers[index];
                        if (s.m_keyPressDelegate != null && s.m_keyPressDelegate.Equals(keyPressDelegate))
                        {
                            m_aEventSinkHelpers.RemoveAt(index);
                            m_ConnectionPoint.Unadvise(s.m_dwCookie);
                            if (cnt == 1)
                            {
                                Marshal.ReleaseComObject(m_ConnectionPoint);
                                m_ConnectionPoint = null;
                                // After this line, both the list and the connection point are
                                // null, which is the same state as a newly constructed provider.
                                m_aEventSinkHelpers = null;
                            }
                            break;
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
        /// Adds a resize sink advised on the shared connection point; the cookie it receives
        /// differs from those of all other active registrations on that point.
        /// </summary>
        public void add_resize(_AdvancedFilterBarEvents_resizeEventHandler resizeDelegate)
        {
            Monitor.Enter(this);
            try
            {
                if (m_ConnectionPoint == null)
                {
                    Init();
                }
                _AdvancedFilterBarEvents_SinkHelper resizeSinkHelper = new _AdvancedFilterBarEvents_SinkHelper();
                int cookie;
                m_ConnectionPoint.Advise(resizeSinkHelper, out cookie);
                resizeSinkHelper.m_dwCookie = cookie;
                // Resize is the only delegate field set here. Other remove methods leave this
                // helper in place even when their delegate is equal.
                resizeSinkHelper.m_resizeDelegate = resizeDelegate;
                m_aEventSinkHelpers.Add(resizeSinkHelper);
            }
            finally
            {
                Monitor.Exit(this);
            }
        }
        /// <summary>
        /// When several helpers exist, this removes only the first equal resize entry and leaves
        /// the connection point connected for the rest.
        /// </summary>
        public void remove_resize(_AdvancedFilterBarEvents_resizeEventHandler resizeDelegate)
        {
            Monitor.Enter(this);
            try
            {
                if (m_aEventSinkHelpers != null)
                {
                    int cnt = m_aEventSinkHelpers.Count;
                    for (int index = 0; index < cnt; index++)
                    {
                        _AdvancedFilterBarEvents_SinkHelper s = (_AdvancedFilterBarEvents_SinkHelper)m_aEventSinkHelpers[index];
                        if (s.m_resizeDelegate != null && s.m_resizeDelegate.Equals(resizeDelegate))
                        {
                            m_aEventSinkHelpers.RemoveAt(index);
                            m_ConnectionPoint.Unadvise(s.m_dwCookie);
                            if (cnt == 1)
                            {
                                Marshal.ReleaseComObject(m_ConnectionPoint);
                                m_ConnectionPoint = null;
                                m_aEventSinkHelpers = null;
                            }
                            // Leaving the loop here means cnt is never compared with the shortened
                            // list.
                            break;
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
        /// Advises a mouse-enter sink. Like every add_ method, it runs Init only when the
        /// connection point is null.
        /// </summary>
        public void add_mouseEnter(_AdvancedFilterBarEvents_mouseEnterEventHandler mouseEnterDelegate)
        {
            Monitor.Enter(this);
            try
            {
                if (m_ConnectionPoint == null)
                {
                    Init();
                }
                _AdvancedFilterBarEvents_SinkHelper mouseEnterSinkHelper = new _AdvancedFilterBarEvents_SinkHelper();
                int cookie;
                m_ConnectionPoint.Advise(mouseEnterSinkHelper, out cookie);
                mouseEnterSinkHelper.m_dwCookie = cookie;
                // The helper stores just this one delegate, which ties it to remove_mouseEnter
                // alone.
                mouseEnterSinkHelper.m_mouseEnterDelegate = mouseEnterDelegate;
                m_aEventSinkHelpers.Add(mouseEnterSinkHelper);
            }
            finally
            {
                Monitor.Exit(this);
            }
        }
        /// <summary>
        /// A no-op if no mouse-enter helper equals the argument or if nothing is registered at all.
        /// </summary>
        public void remove_mouseEnter(_AdvancedFilterBarEvents_mouseEnterEventHandler mouseEnterDelegate)
        {
            Monitor.Enter(this);
            try
            {
                if (m_aEventSinkHelpers != null)
                {
                    int cnt = m_aEventSinkHelpers.Count;
                    for (int index = 0; index < cnt; index++)
                    {
                        _AdvancedFilterBarEvents_SinkHelper s = (_AdvancedFilterBarEvents_SinkHelper)m_aEventSinkHelpers[index];
                        if (s.m_mouseEnterDelegate != null && s.m_mouseEnterDelegate.Equals(mouseEnterDelegate))
                        {
                            // The index comes from this loop, which holds the lock, so no other
                            // add_ or remove_ call can shift the list between the match and
                            // RemoveAt.
                            m_aEventSinkHelpers.RemoveAt(index);
                            m_ConnectionPoint.Unadvise(s.m_dwCookie);
                            if (cnt == 1)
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
            finally
            {
                Monitor.Exit(this);
            }
        }
        /// <summary>
        /// Registers a mouse-leave delegate with a helper of its own; the helper and its cookie are
        /// kept in the list until the matching removal.
        /// </summary>
        public void add_mouseLeave(_AdvancedFilterBarEvents_mouseLeaveEventHandler mouseLeaveDelegate)
        {
            Monitor.Enter(this);
            try
            {
                if (m_ConnectionPoint == null)
                {
                    Init();
                }
                _AdvancedFilterBarEvents_SinkHelper mouseLeaveSinkHelper = new _AdvancedFilterBarEvents_SinkHelper();
                int cookie;
                m_ConnectionPoint.Advise(mouseLeaveSinkHelper, out cookie);
                mouseLeaveSinkHelper.m_dwCookie = cookie;
                // If the same delegate is also registered for another event, those stay separate
                // helpers with separate cookies.
                mouseLeaveSinkHelper.m_mouseLeaveDelegate = mouseLeaveDelegate;
                m_aEventSinkHelpers.Add(mouseLeaveSinkHelper);
            }
            finally
            {
                Monitor.Exit(this);
            }
        }
        /// <summary>
        /// Disconnects one mouse-leave helper and, if it was the only helper of any kind, releases
        /// the connection point too.
        /// </summary>
        public void remove_mouseLeave(_AdvancedFilterBarEvents_mouseLeaveEventHandler mouseLeaveDelegate)
        {
            Monitor.Enter(this);
            try
            {
                if (m_aEventSinkHelpers != null)
                {
                    int cnt = m_aEventSinkHelpers.Count;
                    for (int index = 0; index < cnt; index++)
                    {
                        _AdvancedFilterBarEvents_SinkHelper s = (_AdvancedFilterBarEvents_SinkHelper)m_aEventSinkHelpers[index];
                        if (s.m_mouseLeaveDelegate != null && s.m_mouseLeaveDelegate.Equals(mouseLeaveDelegate))
                        {
                            m_aEventSinkHelpers.RemoveAt(index);
                            m_ConnectionPoint.Unadvise(s.m_dwCookie);
                            if (cnt == 1)
                            {
                                // Release happens after Unadvise, so the last sink is disconnected
                                // while the connection point reference is still valid.
                                Marshal.ReleaseComObject(m_ConnectionPoint);
                                m_ConnectionPoint = null;
                                m_aEventSinkHelpers = null;
                            }
                            break;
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
        /// Adds a mouse-wheel sink on the shared connection point. An exception from Init or Advise
        /// leaves the list without a new entry.
        /// </summary>
        public void add_mouseWheel(_AdvancedFilterBarEvents_mouseWheelEventHandler mouseWheelDelegate)
        {
            Monitor.Enter(this);
            try
            {
                if (m_ConnectionPoint == null)
                {
                    Init();
                }
                _AdvancedFilterBarEvents_SinkHelper mouseWheelSinkHelper = new _AdvancedFilterBarEvents_SinkHelper();
                int cookie;
                m_ConnectionPoint.Advise(mouseWheelSinkHelper, out cookie);
                mouseWheelSinkHelper.m_dwCookie = cookie;
                // Only the mouse-wheel field is set, so only remove_mouseWheel can later find this
                // helper.
                mouseWheelSinkHelper.m_mouseWheelDelegate = mouseWheelDelegate;
                m_aEventSinkHelpers.Add(mouseWheelSinkHelper);
            }
            finally
            {
                Monitor.Exit(this);
            }
        }
        /// <summary>
        /// Scans helpers in add order and removes the first equal mouse-wheel entry. Later equal
        /// entries stay advised until further calls.
        /// </summary>
        public void remove_mouseWheel(_AdvancedFilterBarEvents_mouseWheelEventHandler mouseWheelDelegate)
        {
            Monitor.Enter(this);
            try
            {
                if (m_aEventSinkHelpers != null)
                {
                    int cnt = m_aEventSinkHelpers.Count;
                    for (int index = 0; index < cnt; index++)
                    {
                        _AdvancedFilterBarEvents_SinkHelper s = (_AdvancedFilterBarEvents_SinkHelper)m_aEventSinkHelpers[index];
                        if (s.m_mouseWheelDelegate != null && s.m_mouseWheelDelegate.Equals(mouseWheelDelegate))
                        {
                            m_aEventSinkHelpers.RemoveAt(index);
                            m_ConnectionPoint.Unadvise(s.m_dwCookie);
                            if (cnt == 1)
                            {
                                // After the release, the next add_ call for any event finds
                                // m_ConnectionPoint null and goes back through Init.
                                Marshal.ReleaseComObject(m_ConnectionPoint);
                                m_ConnectionPoint = null;
                                m_aEventSinkHelpers = null;
                            }
                            break;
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
        /// Adds a mouse-up sink. Init runs beforehand only when no connection point is held.
        /// </summary>
        public void add_mouseUp(_AdvancedFilterBarEvents_mouseUpEventHandler mouseUpDelegate)
        {
            Monitor.Enter(this);
            try
            {
                if (m_ConnectionPoint == null)
                {
                    Init();
                }
                _AdvancedFilterBarEvents_SinkHelper mouseUpSinkHelper = new _AdvancedFilterBarEvents_SinkHelper();
                int cookie;
                m_ConnectionPoint.Advise(mouseUpSinkHelper, out cookie);
                mouseUpSinkHelper.m_dwCookie = cookie;
                // The delegate is stored in the helper's mouse-up field, the one remove_mouseUp
                // compares against.
                mouseUpSinkHelper.m_mouseUpDelegate = mouseUpDelegate;
                m_aEventSinkHelpers.Add(mouseUpSinkHelper);
            }
            finally
            {
                Monitor.Exit(this);
            }
        }
        /// <summary>
        /// Removes the earliest equal mouse-up registration. If it was the only remaining helper,
        /// the connection point is released and the list reset.
        /// </summary>
        public void remove_mouseUp(_AdvancedFilterBarEvents_mouseUpEventHandler mouseUpDelegate)
        {
            Monitor.Enter(this);
            try
            {
                if (m_aEventSinkHelpers != null)
                {
                    int cnt = m_aEventSinkHelpers.Count;
                    for (int index = 0; index < cnt; index++)
                    {
                        _AdvancedFilterBarEvents_SinkHelper s = (_AdvancedFilterBarEvents_SinkHelper)m_aEventSinkHelpers[index];
                        if (s.m_mouseUpDelegate != null && s.m_mouseUpDelegate.Equals(mouseUpDelegate))
                        {
                            m_aEventSinkHelpers.RemoveAt(index);
                            m_ConnectionPoint.Unadvise(s.m_dwCookie);
                            if (cnt == 1)
                            {
                                // Because cnt was 1 before RemoveAt, the list is now empty, and
                                // dropping the connection point leaves nothing advised through
                                // this provider.
                                Marshal.ReleaseComObject(m_ConnectionPoint);
                                m_ConnectionPoint = null;
                                m_aEventSinkHelpers = null;
                            }
                            break;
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
        /// Only stores the container; no connection point is looked up until the first add_ call.
        /// The cast throws InvalidCastException when the argument does not support
        /// IConnectionPointContainer.
        /// </summary>
        public _AdvancedFilterBarEvents_EventProvider(Object container)
        {
            m_ConnectionPointContainer = (IConnectionPointContainer)container;
        }
        /// <summary>
        /// Calls Cleanup directly, then asks the garbage collector to skip this object's finalizer
        /// so the same work does not run a second time later.
        /// </summary>
        public void Dispose()
        {
            Cleanup();
            GC.SuppressFinalize(this);
        }
    } 
}
