/*
 * Routes subscriptions for the button bar's COM events through a single connection point. The
 * constructor keeps the event source as an IConnectionPointContainer, and the first add_ call runs
 * Init to look up the connection point and create the list of sink helpers. Each add_ method makes
 * a new sink helper, registers it with Advise, and records the returned cookie with the handler in
 * the delegate field for that one event. Each remove_ method finds the first helper whose field
 * for its event equals the handler and calls Unadvise with that helper's cookie. If that was the
 * last helper, it releases the connection point and drops the list, so the next add_ starts over
 * through Init. Every add_ and remove_ method locks on the provider instance while it reads or
 * changes this shared state.
 */
namespace EvviZa
{
    using System;
    using System.Runtime.InteropServices;
    using System.Runtime.InteropServices.ComTypes;
    using System.Collections;

    internal sealed partial class _IoSigButtonsBarEvents_EventProvider : _IoSigButtonsBarEvents_Event, System.IDisposable
    {
        /// <summary>
        /// Set only by the constructor. Init queries it each time the connection point has to be
        /// looked up, including after a release.
        /// </summary>
        private IConnectionPointContainer m_ConnectionPointContainer;
        /// <summary>
        /// Holds one sink helper per subscribed handler, in subscription order. Init creates it
        /// together with the connection point, and it is set back to null with it when the last
        /// helper is removed. The remove_ methods treat null as having no subscribers.
        /// </summary>
        private ArrayList m_aEventSinkHelpers;
        /// <summary>
        /// Null until the first add_ call and again after the last handler is removed. The add_
        /// methods test this field, not the list, to decide whether Init must run.
        /// </summary>
        private IConnectionPoint m_ConnectionPoint;

        /// <summary>
        /// Looks up the connection point for the identifier built from the byte array and starts an
        /// empty helper list. It is called only under the lock, from an add_ method, when no
        /// connection point is held.
        /// </summary>
        private void Init()
        {
            Guid g1;
            // The sixteen bytes are passed in order to the Guid byte-array constructor below.
            // FindConnectionPoint receives exactly that Guid, so changing any byte changes which
            // connection point is requested.
            byte[] aGuid1 = new byte[16];
            IConnectionPoint tmpConnectionPoint = null;
            aGuid1[0] = 109;
            aGuid1[1] = 57;
            aGuid1[2] = 244;
            aGuid1[3] = 99;
            aGuid1[4] = 211;
            aGuid1[5] = 31;
            aGuid1[6] = 246;
            aGuid1[7] = 77;
            aGuid1[8] = 144;
            aGuid1[9] = 29;
            aGuid1[10] = 174;
            aGuid1[11] = 189;
            aGuid1[12] = 241;
            aGuid1[13] = 221;
            aGuid1[14] = 45;
            aGuid1[15] = 207;
            g1 = new Guid(aGuid1);
            // FindConnectionPoint in System.Runtime.InteropServices.ComTypes returns void, so a
            // failing HRESULT is thrown as an exception here. The calling add_ method then ends
            // before making its helper, and both fields stay null.
            m_ConnectionPointContainer.FindConnectionPoint(ref g1, out tmpConnectionPoint);
            m_ConnectionPoint = tmpConnectionPoint;
            // Init creates the list only after the connection point is stored. When Init
            // completes, both fields are set and add_ can append at once.
            m_aEventSinkHelpers = new ArrayList();
        }

        /// <summary>
        /// Subscribes a click handler. Every call makes its own COM subscription, so adding the
        /// same handler twice gives two helpers with two cookies, and each needs its own
        /// remove_click call.
        /// </summary>
        public void add_click(_IoSigButtonsBarEvents_clickEventHandler handler)
        {
            lock (this)
            {
                // Connects lazily on the first subscription, and again after the last removal has
                // released the connection point.
                if (m_ConnectionPoint == null)
                    Init();
                // A fresh helper is made for every handler, and this method assigns only its click
                // field. The remove_ methods for other events pass over it unless their own field
                // on it holds their handler.
                _IoSigButtonsBarEvents_SinkHelper helper1 = new _IoSigButtonsBarEvents_SinkHelper();
                int i;
                // Advise hands the helper to the COM source as the sink and returns the cookie
                // that later identifies this subscription to Unadvise. If Advise throws, the
                // helper is never stored in the list.
                m_ConnectionPoint.Advise(helper1, out i);
                helper1.m_dwCookie = i;
                helper1.m_clickDelegate = handler;
                // Stored so that remove_click can find it by handler and still reach its cookie.
                m_aEventSinkHelpers.Add(helper1);
            }
        }

        /// <summary>
        /// Removes one subscription for this click handler: the first helper in the list whose
        /// click delegate equals it. Delegate.Equals matches the same method on the same target
        /// even when the delegate instance differs.
        /// </summary>
        public void remove_click(_IoSigButtonsBarEvents_clickEventHandler handler)
        {
            lock (this)
            {
                // Null means no connection is held, either because nothing was added yet or
                // because the last handler was already removed, so there is nothing to undo.
                if (m_aEventSinkHelpers == null)
                    return;
                // The count is read before any removal. The loop breaks right after RemoveAt, so
                // the list is never indexed once its items have shifted.
                int i1 = m_aEventSinkHelpers.Count;
                int i2;
                for (i2 = 0; i2 < i1; i2++)
                {
                    _IoSigButtonsBarEvents_SinkHelper helper1 = (_IoSigButtonsBarEvents_SinkHelper)m_aEventSinkHelpers[i2];
                    // Skips helpers with a null click field and click helpers holding a different
                    // handler. A null handler never matches, because Equals on a non-null delegate
                    // given null returns false.
                    if (helper1.m_clickDelegate == null || !helper1.m_clickDelegate.Equals(handler))
                    {
                        continue;
                    }
                    m_aEventSinkHelpers.RemoveAt(i2);
                    // Cancels this helper's COM subscription with the cookie that Advise returned
                    // for it.
                    m_ConnectionPoint.Unadvise(helper1.m_dwCookie);
                    // i1 is the count before RemoveAt, so a value of 1 means the list is now
                    // empty. With two subscribers, for example, i1 is 2 and the connection stays
                    // open for the one that remains.
                    if (i1 <= 1)
                    {
                        // With no subscriber left, the connection point's runtime callable wrapper
                        // is released and both fields are cleared, so a later add_ runs Init to
                        // look the connection point up again.
                        Marshal.ReleaseComObject(m_ConnectionPoint);
                        m_ConnectionPoint = null;
                        m_aEventSinkHelpers = null;
                    }
                    // Only the first match is removed. Duplicate subscriptions of the same handler
                    // stay until further calls remove them.
                    break;
                }
            }
        }
        /// <summary>
        /// Subscribes an Ok handler with the same steps as add_click, assigning the handler to the
        /// new helper's Ok field after Advise has returned its cookie.
        /// </summary>
        public void add_Ok(_IoSigButtonsBarEvents_OkEventHandler handler)
        {
            lock (this)
            {
                // Reached with a null connection point on the very first subscription, or after
                // every handler of any event has been removed.
                if (m_ConnectionPoint == null)
                    Init();
                _IoSigButtonsBarEvents_SinkHelper helper1 = new _IoSigButtonsBarEvents_SinkHelper();
                int i;
                m_ConnectionPoint.Advise(helper1, out i);
                helper1.m_dwCookie = i;
                helper1.m_OkDelegate = handler;
                m_aEventSinkHelpers.Add(helper1);
            }
        }

        /// <summary>
        /// Unsubscribes the first helper whose Ok delegate equals the handler. If no helper
        /// matches, the list and the connection stay as they were.
        /// </summary>
        public void remove_Ok(_IoSigButtonsBarEvents_OkEventHandler handler)
        {
            lock (this)
            {
                if (m_aEventSinkHelpers == null)
                    return;
                int i1 = m_aEventSinkHelpers.Count;
                int i2;
                for (i2 = 0; i2 < i1; i2++)
                {
                    _IoSigButtonsBarEvents_SinkHelper helper1 = (_IoSigButtonsBarEvents_SinkHelper)m_aEventSinkHelpers[i2];
                    // Example: the list holds a click helper and then an Ok helper, and this
                    // handler is removed. i1 is 2, index 0 is passed over because its Ok field is
                    // null, and index 1 matches.
                    if (helper1.m_OkDelegate == null || !helper1.m_OkDelegate.Equals(handler))
                    {
                        continue;
                    }
                    m_aEventSinkHelpers.RemoveAt(i2);
                    m_ConnectionPoint.Unadvise(helper1.m_dwCookie);
                    // In that example i1 is 2, so the connection point stays held for the click
                    // helper.
                    if (i1 <= 1)
                    {
                        Marshal.ReleaseComObject(m_ConnectionPoint);
                        m_ConnectionPoint = null;
                        m_aEventSinkHelpers = null;
                    }
                    break;
                }
            }
        }
        /// <summary>
        /// Subscribes a Back handler. Its cookie is stored on the helper before the helper joins
        /// the list, so remove_Back always finds a usable cookie.
        /// </summary>
        public void add_Back(_IoSigButtonsBarEvents_BackEventHandler handler)
        {
            lock (this)
            {
                if (m_ConnectionPoint == null)
                    Init();
                _IoSigButtonsBarEvents_SinkHelper helper1 = new _IoSigButtonsBarEvents_SinkHelper();
                int i;
                m_ConnectionPoint.Advise(helper1, out i);
                helper1.m_dwCookie = i;
                helper1.m_BackDelegate = handler;
                m_aEventSinkHelpers.Add(helper1);
            }
        }

        /// <summary>
        /// Unsubscribes one Back handler by delegate equality, searching from the start of the
        /// list, so of two identical subscriptions the older one goes first.
        /// </summary>
        public void remove_Back(_IoSigButtonsBarEvents_BackEventHandler handler)
        {
            lock (this)
            {
                if (m_aEventSinkHelpers == null)
                    return;
                int i1 = m_aEventSinkHelpers.Count;
                int i2;
                for (i2 = 0; i2 < i1; i2++)
                {
                    _IoSigButtonsBarEvents_SinkHelper helper1 = (_IoSigButtonsBarEvents_SinkHelper)m_aEventSinkHelpers[i2];
                    // Helpers whose Back field is null or holds another handler are passed over.
                    if (helper1.m_BackDelegate == null || !helper1.m_BackDelegate.Equals(handler))
                    {
                        continue;
                    }
                    m_aEventSinkHelpers.RemoveAt(i2);
                    m_ConnectionPoint.Unadvise(helper1.m_dwCookie);
                    // Releasing depends only on the helper count, not on event kind, so removing
                    // the sole Back helper closes the connection only if no helper for any other
                    // event is left.
                    if (i1 <= 1)
                    {
                        Marshal.ReleaseComObject(m_ConnectionPoint);
                        m_ConnectionPoint = null;
                        m_aEventSinkHelpers = null;
                    }
                    break;
                }
            }
        }
        /// <summary>
        /// Subscribes a help handler through a new helper and its own Advise cookie.
        /// </summary>
        public void add_help(_IoSigButtonsBarEvents_helpEventHandler handler)
        {
            lock (this)
            {
                if (m_ConnectionPoint == null)
                    Init();
                _IoSigButtonsBarEvents_SinkHelper helper1 = new _IoSigButtonsBarEvents_SinkHelper();
                int i;
                m_ConnectionPoint.Advise(helper1, out i);
                helper1.m_dwCookie = i;
                helper1.m_helpDelegate = handler;
                m_aEventSinkHelpers.Add(helper1);
            }
        }

        /// <summary>
        /// Unsubscribes one help handler. Calling it when nothing is subscribed returns at the null
        /// check without touching the connection point.
        /// </summary>
        public void remove_help(_IoSigButtonsBarEvents_helpEventHandler handler)
        {
            lock (this)
            {
                if (m_aEventSinkHelpers == null)
                    return;
                int i1 = m_aEventSinkHelpers.Count;
                int i2;
                for (i2 = 0; i2 < i1; i2++)
                {
                    _IoSigButtonsBarEvents_SinkHelper helper1 = (_IoSigButtonsBarEvents_SinkHelper)m_aEventSinkHelpers[i2];
                    // Only helpers whose help field equals the handler are candidates for removal.
                    if (helper1.m_helpDelegate == null || !helper1.m_helpDelegate.Equals(handler))
                    {
                        continue;
                    }
                    m_aEventSinkHelpers.RemoveAt(i2);
                    m_ConnectionPoint.Unadvise(helper1.m_dwCookie);
                    // Example: one help handler is the only subscriber, so i1 is 1 and the
                    // connection point is released after Unadvise.
                    if (i1 <= 1)
                    {
                        Marshal.ReleaseComObject(m_ConnectionPoint);
                        m_ConnectionPoint = null;
                        m_aEventSinkHelpers = null;
                    }
                    break;
                }
            }
        }
        /// <summary>
        /// Subscribes a move handler. Like every add_ method, it shares the single connection point
        /// and helper list with all other events.
        /// </summary>
        public void add_move(_IoSigButtonsBarEvents_moveEventHandler handler)
        {
            lock (this)
            {
                if (m_ConnectionPoint == null)
                    Init();
                _IoSigButtonsBarEvents_SinkHelper helper1 = new _IoSigButtonsBarEvents_SinkHelper();
                int i;
                m_ConnectionPoint.Advise(helper1, out i);
                helper1.m_dwCookie = i;
                helper1.m_moveDelegate = handler;
                m_aEventSinkHelpers.Add(helper1);
            }
        }

        /// <summary>
        /// Unsubscribes one move handler, removing from the list first and then calling Unadvise
        /// with the cookie of the same helper.
        /// </summary>
        public void remove_move(_IoSigButtonsBarEvents_moveEventHandler handler)
        {
            lock (this)
            {
                if (m_aEventSinkHelpers == null)
                    return;
                int i1 = m_aEventSinkHelpers.Count;
                int i2;
                for (i2 = 0; i2 < i1; i2++)
                {
                    _IoSigButtonsBarEvents_SinkHelper helper1 = (_IoSigButtonsBarEvents_SinkHelper)m_aEventSinkHelpers[i2];
                    // Helpers whose move field is null or holds a different handler are passed
                    // over.
                    if (helper1.m_moveDelegate == null || !helper1.m_moveDelegate.Equals(handler))
                    {
                        continue;
                    }
                    m_aEventSinkHelpers.RemoveAt(i2);
                    m_ConnectionPoint.Unadvise(helper1.m_dwCookie);
                    if (i1 <= 1)
                    {
                        Marshal.ReleaseComObject(m_ConnectionPoint);
                        m_ConnectionPoint = null;
                        m_aEventSinkHelpers = null;
                    }
                    break;
                }
            }
        }
        /// <summary>
        /// Subscribes a keyUp handler with its own helper and cookie. Duplicate handlers are not
        /// merged.
        /// </summary>
        public void add_keyUp(_IoSigButtonsBarEvents_keyUpEventHandler handler)
        {
            lock (this)
            {
                if (m_ConnectionPoint == null)
                    Init();
                _IoSigButtonsBarEvents_SinkHelper helper1 = new _IoSigButtonsBarEvents_SinkHelper();
                int i;
                m_ConnectionPoint.Advise(helper1, out i);
                helper1.m_dwCookie = i;
                helper1.m_keyUpDelegate = handler;
                m_aEventSinkHelpers.Add(helper1);
            }
        }

        /// <summary>
        /// Unsubscribes the first keyUp helper holding this handler. A handler that was never added
        /// leaves everything unchanged.
        /// </summary>
        public void remove_keyUp(_IoSigButtonsBarEvents_keyUpEventHandler handler)
        {
            lock (this)
            {
                if (m_aEventSinkHelpers == null)
                    return;
                int i1 = m_aEventSinkHelpers.Count;
                int i2;
                for (i2 = 0; i2 < i1; i2++)
                {
                    _IoSigButtonsBarEvents_SinkHelper helper1 = (_IoSigButtonsBarEvents_SinkHelper)m_aEventSinkHelpers[i2];
                    // The match uses delegate equality, so a new delegate built from the same
                    // method and target still removes the subscription.
                    if (helper1.m_keyUpDelegate == null || !helper1.m_keyUpDelegate.Equals(handler))
                    {
                        continue;
                    }
                    m_aEventSinkHelpers.RemoveAt(i2);
                    m_ConnectionPoint.Unadvise(helper1.m_dwCookie);
                    if (i1 <= 1)
                    {
                        Marshal.ReleaseComObject(m_ConnectionPoint);
                        m_ConnectionPoint = null;
                        m_aEventSinkHelpers = null;
                    }
                    break;
                }
            }
        }
        /// <summary>
        /// Subscribes a paint handler through a new helper whose cookie comes from Advise.
        /// </summary>
        public void add_paint(_IoSigButtonsBarEvents_paintEventHandler handler)
        {
            lock (this)
            {
                if (m_ConnectionPoint == null)
                    Init();
                _IoSigButtonsBarEvents_SinkHelper helper1 = new _IoSigButtonsBarEvents_SinkHelper();
                int i;
                m_ConnectionPoint.Advise(helper1, out i);
                helper1.m_dwCookie = i;
                helper1.m_paintDelegate = handler;
                m_aEventSinkHelpers.Add(helper1);
            }
        }

        /// <summary>
        /// Unsubscribes one paint handler. A single call removes at most one helper.
        /// </summary>
        public void remove_paint(_IoSigButtonsBarEvents_paintEventHandler handler)
        {
            lock (this)
            {
                if (m_aEventSinkHelpers == null)
                    return;
                int i1 = m_aEventSinkHelpers.Count;
                int i2;
                for (i2 = 0; i2 < i1; i2++)
                {
                    _IoSigButtonsBarEvents_SinkHelper helper1 = (_IoSigButtonsBarEvents_SinkHelper)m_aEventSinkHelpers[i2];
                    // Helpers whose paint field is null or holds another handler are passed over.
                    if (helper1.m_paintDelegate == null || !helper1.m_paintDelegate.Equals(handler))
                    {
                        continue;
                    }
                    m_aEventSinkHelpers.RemoveAt(i2);
                    m_ConnectionPoint.Unadvise(helper1.m_dwCookie);
                    // Example: three helpers, with the paint helper at index 2. i1 is 3, so only
                    // that helper's subscription ends and the other two stay connected.
                    if (i1 <= 1)
                    {
                        Marshal.ReleaseComObject(m_ConnectionPoint);
                        m_ConnectionPoint = null;
                        m_aEventSinkHelpers = null;
                    }
                    break;
                }
            }
        }
        /// <summary>
        /// Subscribes a keyDown handler. If Init throws, the exception leaves this method before
        /// any helper is made.
        /// </summary>
        public void add_keyDown(_IoSigButtonsBarEvents_keyDownEventHandler handler)
        {
            lock (this)
            {
                if (m_ConnectionPoint == null)
                    Init();
                _IoSigButtonsBarEvents_SinkHelper helper1 = new _IoSigButtonsBarEvents_SinkHelper();
                int i;
                m_ConnectionPoint.Advise(helper1, out i);
                helper1.m_dwCookie = i;
                helper1.m_keyDownDelegate = handler;
                m_aEventSinkHelpers.Add(helper1);
            }
        }

        /// <summary>
        /// Unsubscribes the first keyDown helper whose delegate equals the handler.
        /// </summary>
        public void remove_keyDown(_IoSigButtonsBarEvents_keyDownEventHandler handler)
        {
            lock (this)
            {
                if (m_aEventSinkHelpers == null)
                    return;
                int i1 = m_aEventSinkHelpers.Count;
                int i2;
                for (i2 = 0; i2 < i1; i2++)
                {
                    _IoSigButtonsBarEvents_SinkHelper helper1 = (_IoSigButtonsBarEvents_SinkHelper)m_aEventSinkHelpers[i2];
                    // Helpers whose keyDown field is null or holds a different handler are passed
                    // over.
                    if (helper1.m_keyDownDelegate == null || !helper1.m_keyDownDelegate.Equals(handler))
                    {
                        continue;
                    }
                    m_aEventSinkHelpers.RemoveAt(i2);
                    m_ConnectionPoint.Unadvise(helper1.m_dwCookie);
                    if (i1 <= 1)
                    {
                        Marshal.ReleaseComObject(m_ConnectionPoint);
                        m_ConnectionPoint = null;
                        m_aEventSinkHelpers = null;
                    }
                    break;
                }
            }
        }
        /// <summary>
        /// Subscribes a Cancel handler through a new helper advised on the shared connection point.
        /// </summary>
        public void add_Cancel(_IoSigButtonsBarEvents_CancelEventHandler handler)
        {
            lock (this)
            {
                if (m_ConnectionPoint == null)
                    Init();
                _IoSigButtonsBarEvents_SinkHelper helper1 = new _IoSigButtonsBarEvents_SinkHelper();
                int i;
                m_ConnectionPoint.Advise(helper1, out i);
                helper1.m_dwCookie = i;
                helper1.m_CancelDelegate = handler;
                m_aEventSinkHelpers.Add(helper1);
            }
        }

        /// <summary>
        /// Unsubscribes one Cancel handler. The lock keeps an add_ from another thread from
        /// changing the list while it is searched.
        /// </summary>
        public void remove_Cancel(_IoSigButtonsBarEvents_CancelEventHandler handler)
        {
            lock (this)
            {
                if (m_aEventSinkHelpers == null)
                    return;
                int i1 = m_aEventSinkHelpers.Count;
                int i2;
                for (i2 = 0; i2 < i1; i2++)
                {
                    _IoSigButtonsBarEvents_SinkHelper helper1 = (_IoSigButtonsBarEvents_SinkHelper)m_aEventSinkHelpers[i2];
                    // Helpers whose Cancel field is null or holds another handler are passed over.
                    if (helper1.m_CancelDelegate == null || !helper1.m_CancelDelegate.Equals(handler))
                    {
                        continue;
                    }
                    m_aEventSinkHelpers.RemoveAt(i2);
                    m_ConnectionPoint.Unadvise(helper1.m_dwCookie);
                    // Example: a single Cancel subscriber gives i1 of 1, so after Unadvise the
                    // wrapper is released and both fields become null.
                    if (i1 <= 1)
                    {
                        Marshal.ReleaseComObject(m_ConnectionPoint);
                        m_ConnectionPoint = null;
                        m_aEventSinkHelpers = null;
                    }
                    break;
                }
            }
        }
        /// <summary>
        /// Subscribes a doubleClick handler. Each call adds one helper, and the list grows by one.
        /// </summary>
        public void add_doubleClick(_IoSigButtonsBarEvents_doubleClickEventHandler handler)
        {
            lock (this)
            {
                if (m_ConnectionPoint == null)
                    Init();
                _IoSigButtonsBarEvents_SinkHelper helper1 = new _IoSigButtonsBarEvents_SinkHelper();
                int i;
                m_ConnectionPoint.Advise(helper1, out i);
                helper1.m_dwCookie = i;
                helper1.m_doubleClickDelegate = handler;
                m_aEventSinkHelpers.Add(helper1);
            }
        }

        /// <summary>
        /// Unsubscribes one doubleClick handler, found by delegate equality.
        /// </summary>
        public void remove_doubleClick(_IoSigButtonsBarEvents_doubleClickEventHandler handler)
        {
            lock (this)
            {
                if (m_aEventSinkHelpers == null)
                    return;
                int i1 = m_aEventSinkHelpers.Count;
                int i2;
                for (i2 = 0; i2 < i1; i2++)
                {
                    _IoSigButtonsBarEvents_SinkHelper helper1 = (_IoSigButtonsBarEvents_SinkHelper)m_aEventSinkHelpers[i2];
                    // Helpers whose doubleClick field is null or holds another handler are passed
                    // over.
                    if (helper1.m_doubleClickDelegate == null || !helper1.m_doubleClickDelegate.Equals(handler))
                    {
                        continue;
                    }
                    m_aEventSinkHelpers.RemoveAt(i2);
                    m_ConnectionPoint.Unadvise(helper1.m_dwCookie);
                    if (i1 <= 1)
                    {
                        Marshal.ReleaseComObject(m_ConnectionPoint);
                        m_ConnectionPoint = null;
                        m_aEventSinkHelpers = null;
                    }
                    break;
                }
            }
        }
        /// <summary>
        /// Subscribes a layout handler with its own helper and cookie.
        /// </summary>
        public void add_layout(_IoSigButtonsBarEvents_layoutEventHandler handler)
        {
            lock (this)
            {
                if (m_ConnectionPoint == null)
                    Init();
                _IoSigButtonsBarEvents_SinkHelper helper1 = new _IoSigButtonsBarEvents_SinkHelper();
                int i;
                m_ConnectionPoint.Advise(helper1, out i);
                helper1.m_dwCookie = i;
                helper1.m_layoutDelegate = handler;
                m_aEventSinkHelpers.Add(helper1);
            }
        }

        /// <summary>
        /// Unsubscribes the first layout helper holding this handler. Duplicates need one call
        /// each.
        /// </summary>
        public void remove_layout(_IoSigButtonsBarEvents_layoutEventHandler handler)
        {
            lock (this)
            {
                if (m_aEventSinkHelpers == null)
                    return;
                int i1 = m_aEventSinkHelpers.Count;
                int i2;
                for (i2 = 0; i2 < i1; i2++)
                {
                    _IoSigButtonsBarEvents_SinkHelper helper1 = (_IoSigButtonsBarEvents_SinkHelper)m_aEventSinkHelpers[i2];
                    // Helpers whose layout field is null or holds a different handler are passed
                    // over.
                    if (helper1.m_layoutDelegate == null || !helper1.m_layoutDelegate.Equals(handler))
                    {
                        continue;
                    }
                    m_aEventSinkHelpers.RemoveAt(i2);
                    m_ConnectionPoint.Unadvise(helper1.m_dwCookie);
                    if (i1 <= 1)
                    {
                        Marshal.ReleaseComObject(m_ConnectionPoint);
                        m_ConnectionPoint = null;
                        m_aEventSinkHelpers = null;
                    }
                    break;
                }
            }
        }
        /// <summary>
        /// Subscribes a mouseDown handler through a new advised helper.
        /// </summary>
        public void add_mouseDown(_IoSigButtonsBarEvents_mouseDownEventHandler handler)
        {
            lock (this)
            {
                if (m_ConnectionPoint == null)
                    Init();
                _IoSigButtonsBarEvents_SinkHelper helper1 = new _IoSigButtonsBarEvents_SinkHelper();
                int i;
                m_ConnectionPoint.Advise(helper1, out i);
                helper1.m_dwCookie = i;
                helper1.m_mouseDownDelegate = handler;
                m_aEventSinkHelpers.Add(helper1);
            }
        }

        /// <summary>
        /// Unsubscribes one mouseDown handler. Nothing changes when the list is null or holds no
        /// match.
        /// </summary>
        public void remove_mouseDown(_IoSigButtonsBarEvents_mouseDownEventHandler handler)
        {
            lock (this)
            {
                if (m_aEventSinkHelpers == null)
                    return;
                int i1 = m_aEventSinkHelpers.Count;
                int i2;
                for (i2 = 0; i2 < i1; i2++)
                {
                    _IoSigButtonsBarEvents_SinkHelper helper1 = (_IoSigButtonsBarEvents_SinkHelper)m_aEventSinkHelpers[i2];
                    // Helpers whose mouseDown field is null or holds another handler are passed
                    // over.
                    if (helper1.m_mouseDownDelegate == null || !helper1.m_mouseDownDelegate.Equals(handler))
                    {
                        continue;
                    }
                    m_aEventSinkHelpers.RemoveAt(i2);
                    m_ConnectionPoint.Unadvise(helper1.m_dwCookie);
                    if (i1 <= 1)
                    {
                        Marshal.ReleaseComObject(m_ConnectionPoint);
                        m_ConnectionPoint = null;
                        m_aEventSinkHelpers = null;
                    }
                    break;
                }
            }
        }
        /// <summary>
        /// Subscribes a mouseMove handler. Init runs first if no connection point is held.
        /// </summary>
        public void add_mouseMove(_IoSigButtonsBarEvents_mouseMoveEventHandler handler)
        {
            lock (this)
            {
                if (m_ConnectionPoint == null)
                    Init();
                _IoSigButtonsBarEvents_SinkHelper helper1 = new _IoSigButtonsBarEvents_SinkHelper();
                int i;
                m_ConnectionPoint.Advise(helper1, out i);
                helper1.m_dwCookie = i;
                helper1.m_mouseMoveDelegate = handler;
                m_aEventSinkHelpers.Add(helper1);
            }
        }

        /// <summary>
        /// Unsubscribes the first mouseMove helper whose delegate equals the handler.
        /// </summary>
        public void remove_mouseMove(_IoSigButtonsBarEvents_mouseMoveEventHandler handler)
        {
            lock (this)
            {
                if (m_aEventSinkHelpers == null)
                    return;
                int i1 = m_aEventSinkHelpers.Count;
                int i2;
                for (i2 = 0; i2 < i1; i2++)
                {
                    _IoSigButtonsBarEvents_SinkHelper helper1 = (_IoSigButtonsBarEvents_SinkHelper)m_aEventSinkHelpers[i2];
                    // Helpers whose mouseMove field is null or holds a different handler are
                    // passed over.
                    if (helper1.m_mouseMoveDelegate == null || !helper1.m_mouseMoveDelegate.Equals(handler))
                    {
                        continue;
                    }
                    m_aEventSinkHelpers.RemoveAt(i2);
                    m_ConnectionPoint.Unadvise(helper1.m_dwCookie);
                    if (i1 <= 1)
                    {
                        Marshal.ReleaseComObject(m_ConnectionPoint);
                        m_ConnectionPoint = null;
                        m_aEventSinkHelpers = null;
                    }
                    break;
                }
            }
        }
        /// <summary>
        /// Subscribes a keyPress handler with its own helper and cookie.
        /// </summary>
        public void add_keyPress(_IoSigButtonsBarEvents_keyPressEventHandler handler)
        {
            lock (this)
            {
                if (m_ConnectionPoint == null)
                    Init();
                _IoSigButtonsBarEvents_SinkHelper helper1 = new _IoSigButtonsBarEvents_SinkHelper();
                int i;
                m_ConnectionPoint.Advise(helper1, out i);
                helper1.m_dwCookie = i;
                helper1.m_keyPressDelegate = handler;
                m_aEventSinkHelpers.Add(helper1);
            }
        }

        /// <summary>
        /// Unsubscribes one keyPress handler. When it is the last helper, the shared connection
        /// point is released as well.
        /// </summary>
        public void remove_keyPress(_IoSigButtonsBarEvents_keyPressEventHandler handler)
        {
            lock (this)
            {
                if (m_aEventSinkHelpers == null)
                    return;
                int i1 = m_aEventSinkHelpers.Count;
                int i2;
                for (i2 = 0; i2 < i1; i2++)
                {
                    _IoSigButtonsBarEvents_SinkHelper helper1 = (_IoSigButtonsBarEvents_SinkHelper)m_aEventSinkHelpers[i2];
                    // Helpers whose keyPress field is null or holds another handler are passed
                    // over.
                    if (helper1.m_keyPressDelegate == null || !helper1.m_keyPressDelegate.Equals(handler))
                    {
                        continue;
                    }
                    m_aEventSinkHelpers.RemoveAt(i2);
                    m_ConnectionPoint.Unadvise(helper1.m_dwCookie);
                    if (i1 <= 1)
                    {
                        Marshal.ReleaseComObject(m_ConnectionPoint);
                        m_ConnectionPoint = null;
                        m_aEventSinkHelpers = null;
                    }
                    break;
                }
            }
        }
        /// <summary>
        /// Subscribes a resize handler through a new advised helper.
        /// </summary>
        public void add_resize(_IoSigButtonsBarEvents_resizeEventHandler handler)
        {
            lock (this)
            {
                if (m_ConnectionPoint == null)
                    Init();
                _IoSigButtonsBarEvents_SinkHelper helper1 = new _IoSigButtonsBarEvents_SinkHelper();
                int i;
                m_ConnectionPoint.Advise(helper1, out i);
                helper1.m_dwCookie = i;
                helper1.m_resizeDelegate = handler;
                m_aEventSinkHelpers.Add(helper1);
            }
        }

        /// <summary>
        /// Unsubscribes the first resize helper whose delegate equals the handler.
        /// </summary>
        public void remove_resize(_IoSigButtonsBarEvents_resizeEventHandler handler)
        {
            lock (this)
            {
                if (m_aEventSinkHelpers == null)
                    return;
                int i1 = m_aEventSinkHelpers.Count;
                int i2;
                for (i2 = 0; i2 < i1; i2++)
                {
                    _IoSigButtonsBarEvents_SinkHelper helper1 = (_IoSigButtonsBarEvents_SinkHelper)m_aEventSinkHelpers[i2];
                    // Helpers whose resize field is null or holds a different handler are passed
                    // over.
                    if (helper1.m_resizeDelegate == null || !helper1.m_resizeDelegate.Equals(handler))
                    {
                        continue;
                    }
                    m_aEventSinkHelpers.RemoveAt(i2);
                    m_ConnectionPoint.Unadvise(helper1.m_dwCookie);
                    if (i1 <= 1)
                    {
                        Marshal.ReleaseComObject(m_ConnectionPoint);
                        m_ConnectionPoint = null;
                        m_aEventSinkHelpers = null;
                    }
                    break;
                }
            }
        }
        /// <summary>
        /// Subscribes a mouseEnter handler with its own helper and cookie.
        /// </summary>
        public void add_mouseEnter(_IoSigButtonsBarEvents_mouseEnterEventHandler handler)
        {
            lock (this)
            {
                if (m_ConnectionPoint == null)
                    Init();
                _IoSigButtonsBarEvents_SinkHelper helper1 = new _IoSigButtonsBarEvents_SinkHelper();
                int i;
                m_ConnectionPoint.Advise(helper1, out i);
                helper1.m_dwCookie = i;
                helper1.m_mouseEnterDelegate = handler;
                m_aEventSinkHelpers.Add(helper1);
            }
        }

        /// <summary>
        /// Unsubscribes one mouseEnter handler, found by delegate equality.
        /// </summary>
        public void remove_mouseEnter(_IoSigButtonsBarEvents_mouseEnterEventHandler handler)
        {
            lock (this)
            {
                if (m_aEventSinkHelpers == null)
                    return;
                int i1 = m_aEventSinkHelpers.Count;
                int i2;
                for (i2 = 0; i2 < i1; i2++)
                {
                    _IoSigButtonsBarEvents_SinkHelper helper1 = (_IoSigButtonsBarEvents_SinkHelper)m_aEventSinkHelpers[i2];
                    // Helpers whose mouseEnter field is null or holds another handler are passed
                    // over.
                    if (helper1.m_mouseEnterDelegate == null || !helper1.m_mouseEnterDelegate.Equals(handler))
                    {
                        continue;
                    }
                    m_aEventSinkHelpers.RemoveAt(i2);
                    m_ConnectionPoint.Unadvise(helper1.m_dwCookie);
                    if (i1 <= 1)
                    {
                        Marshal.ReleaseComObject(m_ConnectionPoint);
                        m_ConnectionPoint = null;
                        m_aEventSinkHelpers = null;
                    }
                    break;
                }
            }
        }
        /// <summary>
        /// Subscribes a mouseLeave handler through a new advised helper.
        /// </summary>
        public void add_mouseLeave(_IoSigButtonsBarEvents_mouseLeaveEventHandler handler)
        {
            lock (this)
            {
                if (m_ConnectionPoint == null)
                    Init();
                _IoSigButtonsBarEvents_SinkHelper helper1 = new _IoSigButtonsBarEvents_SinkHelper();
                int i;
                m_ConnectionPoint.Advise(helper1, out i);
                helper1.m_dwCookie = i;
                helper1.m_mouseLeaveDelegate = handler;
                m_aEventSinkHelpers.Add(helper1);
            }
        }

        /// <summary>
        /// Unsubscribes the first mouseLeave helper holding this handler.
        /// </summary>
        public void remove_mouseLeave(_IoSigButtonsBarEvents_mouseLeaveEventHandler handler)
        {
            lock (this)
            {
                if (m_aEventSinkHelpers == null)
                    return;
                int i1 = m_aEventSinkHelpers.Count;
                int i2;
                for (i2 = 0; i2 < i1; i2++)
                {
                    _IoSigButtonsBarEvents_SinkHelper helper1 = (_IoSigButtonsBarEvents_SinkHelper)m_aEventSinkHelpers[i2];
                    // Helpers whose mouseLeave field is null or holds a different handler are
                    // passed over.
                    if (helper1.m_mouseLeaveDelegate == null || !helper1.m_mouseLeaveDelegate.Equals(handler))
                    {
                        continue;
                    }
                    m_aEventSinkHelpers.RemoveAt(i2);
                    m_ConnectionPoint.Unadvise(helper1.m_dwCookie);
                    if (i1 <= 1)
                    {
                        Marshal.ReleaseComObject(m_ConnectionPoint);
                        m_ConnectionPoint = null;
                        m_aEventSinkHelpers = null;
                    }
                    break;
                }
            }
        }
        /// <summary>
        /// Subscribes a mouseWheel handler with its own helper and cookie.
        /// </summary>
        public void add_mouseWheel(_IoSigButtonsBarEvents_mouseWheelEventHandler handler)
        {
            lock (this)
            {
                if (m_ConnectionPoint == null)
                    Init();
                _IoSigButtonsBarEvents_SinkHelper helper1 = new _IoSigButtonsBarEvents_SinkHelper();
                int i;
                m_ConnectionPoint.Advise(helper1, out i);
                helper1.m_dwCookie = i;
                helper1.m_mouseWheelDelegate = handler;
                m_aEventSinkHelpers.Add(helper1);
            }
        }

        /// <summary>
        /// Unsubscribes one mouseWheel handler. A single call removes at most one helper.
        /// </summary>
        public void remove_mouseWheel(_IoSigButtonsBarEvents_mouseWheelEventHandler handler)
        {
            lock (this)
            {
                if (m_aEventSinkHelpers == null)
                    return;
                int i1 = m_aEventSinkHelpers.Count;
                int i2;
                for (i2 = 0; i2 < i1; i2++)
                {
                    _IoSigButtonsBarEvents_SinkHelper helper1 = (_IoSigButtonsBarEvents_SinkHelper)m_aEventSinkHelpers[i2];
                    // Helpers whose mouseWheel field is null or holds another handler are passed
                    // over.
                    if (helper1.m_mouseWheelDelegate == null || !helper1.m_mouseWheelDelegate.Equals(handler))
                    {
                        continue;
                    }
                    m_aEventSinkHelpers.RemoveAt(i2);
                    m_ConnectionPoint.Unadvise(helper1.m_dwCookie);
                    if (i1 <= 1)
                    {
                        Marshal.ReleaseComObject(m_ConnectionPoint);
                        m_ConnectionPoint = null;
                        m_aEventSinkHelpers = null;
                    }
                    break;
                }
            }
        }
        /// <summary>
        /// Subscribes a mouseUp handler through a new advised helper.
        /// </summary>
        public void add_mouseUp(_IoSigButtonsBarEvents_mouseUpEventHandler handler)
        {
            lock (this)
            {
                if (m_ConnectionPoint == null)
                    Init();
                _IoSigButtonsBarEvents_SinkHelper helper1 = new _IoSigButtonsBarEvents_SinkHelper();
                int i;
                m_ConnectionPoint.Advise(helper1, out i);
                helper1.m_dwCookie = i;
                helper1.m_mouseUpDelegate = handler;
                m_aEventSinkHelpers.Add(helper1);
            }
        }

        /// <summary>
        /// Unsubscribes the first mouseUp helper whose delegate equals the handler.
        /// </summary>
        public void remove_mouseUp(_IoSigButtonsBarEvents_mouseUpEventHandler handler)
        {
            lock (this)
            {
                if (m_aEventSinkHelpers == null)
                    return;
                int i1 = m_aEventSinkHelpers.Count;
                int i2;
                for (i2 = 0; i2 < i1; i2++)
                {
                    _IoSigButtonsBarEvents_SinkHelper helper1 = (_IoSigButtonsBarEvents_SinkHelper)m_aEventSinkHelpers[i2];
                    // Helpers whose mouseUp field is null or holds a different handler are passed
                    // over.
                    if (helper1.m_mouseUpDelegate == null || !helper1.m_mouseUpDelegate.Equals(handler))
                    {
                        continue;
                    }
                    m_aEventSinkHelpers.RemoveAt(i2);
                    m_ConnectionPoint.Unadvise(helper1.m_dwCookie);
                    // Example: after every other handler has gone, removing the last mouseUp
                    // handler sees i1 of 1 and releases the connection point.
                    if (i1 <= 1)
                    {
                        Marshal.ReleaseComObject(m_ConnectionPoint);
                        m_ConnectionPoint = null;
                        m_aEventSinkHelpers = null;
                    }
                    break;
                }
            }
        }
        /// <summary>
        /// Casts the event source to IConnectionPointContainer. For a COM object without that
        /// interface, the cast throws InvalidCastException. No connection point is looked up until
        /// the first add_ call.
        /// </summary>
        public _IoSigButtonsBarEvents_EventProvider(object objIn)
        {
            m_ConnectionPointContainer = (IConnectionPointContainer)objIn;
        }

        /// <summary>
        /// Calls this class's Cleanup method directly. It then calls GC.SuppressFinalize so the
        /// garbage collector does not queue this object's finalizer.
        /// </summary>
        public void Dispose()
        {
            Cleanup();
            System.GC.SuppressFinalize(this);
        }
    }
}
