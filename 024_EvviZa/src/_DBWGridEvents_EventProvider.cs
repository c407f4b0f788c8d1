/*
 * Connects .NET delegates to the _DBWGridEvents connection point of a grid control, as the other
 * controls' event providers do: the first add looks up the connection point, every add advises a
 * sink helper of its own that carries the one handler, and every remove unadvises the first helper
 * holding an equal handler, releasing the connection point with the last one. All of it runs under
 * the lock on the provider.
 */
namespace EvviZa
{
    using System;
    using System.Collections;
    using System.Runtime.InteropServices;
    using System.Runtime.InteropServices.ComTypes;
    using System.Threading;

    /// <summary>
    /// The provider is both the event interface that the runtime hands += and -= to and the
    /// disposable owner of the connection point and of the sinks it advised.
    /// </summary>
    internal sealed class _DBWGridEvents_EventProvider : _DBWGridEvents_Event, IDisposable
    {
        /// <summary>
        /// Set once by the constructor and used only to look up the connection point, which Init
        /// repeats after every full release.
        /// </summary>
        private IConnectionPointContainer m_ConnectionPointContainer;
        /// <summary>
        /// Null until the first add and again after the last remove. In between, it holds one
        /// helper per handler still advised, in the order the handlers were added.
        /// </summary>
        private ArrayList m_aEventSinkHelpers;
        /// <summary>
        /// Set by Init and cleared by Remove together with the list. A non-null value is what tells
        /// Add that no lookup is needed.
        /// </summary>
        private IConnectionPoint m_ConnectionPoint;

        /// <summary>
        /// The cast queries the COM object for IConnectionPointContainer, so a container without it
        /// throws InvalidCastException here rather than at the first +=.
        /// </summary>
        public _DBWGridEvents_EventProvider(object container)
        {
            m_ConnectionPointContainer = (IConnectionPointContainer)container;
        }

        private void Init()
        {
            // The IID requested is the GUID declared on _DBWGridEvents.
            Guid iid = typeof(_DBWGridEvents).GUID;
            IConnectionPoint connectionPoint;
            // If the container has no such point, the call throws before either field is set, so a
            // later add tries again.
            m_ConnectionPointContainer.FindConnectionPoint(ref iid, out connectionPoint);
            m_ConnectionPoint = connectionPoint;
            // A fresh list is created each time, since Remove nulls the old one together with the
            // connection point.
            m_aEventSinkHelpers = new ArrayList();
        }

        /// <summary>
        /// Advises a new sink helper whose only handler is the one <paramref name="setHandler"/> stores.
        /// </summary>
        private void Add(Action<_DBWGridEvents_SinkHelper> setHandler)
        {
            Monitor.Enter(this);
            try
            {
                // The connection is lazy: only an add made while no connection point is held looks
                // one up.
                if (m_ConnectionPoint == null)
                {
                    Init();
                }
                _DBWGridEvents_SinkHelper sinkHelper = new _DBWGridEvents_SinkHelper();
                int cookie;
                // Advise runs before the handler is stored and before the helper is listed. If it
                // throws, the helper is dropped and the exception leaves through the finally.
                m_ConnectionPoint.Advise(sinkHelper, out cookie);
                // The cookie is the only key Unadvise accepts, so it is kept on the helper for
                // Remove and Cleanup.
                sinkHelper.m_dwCookie = cookie;
                setHandler(sinkHelper);
                // Example: adding the same click delegate twice creates two helpers with two
                // cookies, and a single -= removes only the first of them.
                m_aEventSinkHelpers.Add(sinkHelper);
            }
            finally
            {
                Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Unadvises the first sink helper that <paramref name="holdsHandler"/> picks; the last one
        /// out releases the connection point.
        /// </summary>
        private void Remove(Func<_DBWGridEvents_SinkHelper, bool> holdsHandler)
        {
            Monitor.Enter(this);
            try
            {
                // The list is null when nothing was added or the last handler was removed; a
                // remove then does nothing.
                if (m_aEventSinkHelpers != null)
                {
                    int count = m_aEventSinkHelpers.Count;
                    // The break right after a removal keeps the loop from indexing past the
                    // shortened list.
                    for (int i = 0; i < count; i++)
                    {
                        _DBWGridEvents_SinkHelper sinkHelper = (_DBWGridEvents_SinkHelper)m_aEventSinkHelpers[i];
                        if (holdsHandler(sinkHelper))
                        {
                            // The helper leaves the list before Unadvise, so it is gone from the
                            // list even if Unadvise throws.
                            m_aEventSinkHelpers.RemoveAt(i);
                            m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                            // count is the size before removal, so 1 means the list is now empty.
                            // Example: with helpers A and B, removing B sees 2 and keeps the
                            // connection, and removing A next sees 1 and releases it.
                            if (count == 1)
                            {
                                Marshal.ReleaseComObject(m_ConnectionPoint);
                                m_ConnectionPoint = null;
                                // Both fields go null together, so the next add runs Init again.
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
        /// Each add builds a helper with only its own field set. The remove predicate tests that
        /// field for null first, so helpers made for other events never match. Delegate Equals
        /// compares target and method, so a separately created but equal delegate also matches.
        /// </summary>
        public event _DBWGridEvents_clickEventHandler click
        {
            add { Add(s => s.m_clickDelegate = value); }
            remove { Remove(s => s.m_clickDelegate != null && s.m_clickDelegate.Equals(value)); }
        }

        public event _DBWGridEvents_helpEventHandler help
        {
            add { Add(s => s.m_helpDelegate = value); }
            remove { Remove(s => s.m_helpDelegate != null && s.m_helpDelegate.Equals(value)); }
        }

        public event _DBWGridEvents_moveEventHandler move
        {
            add { Add(s => s.m_moveDelegate = value); }
            remove { Remove(s => s.m_moveDelegate != null && s.m_moveDelegate.Equals(value)); }
        }

        public event _DBWGridEvents_keyUpEventHandler keyUp
        {
            add { Add(s => s.m_keyUpDelegate = value); }
            remove { Remove(s => s.m_keyUpDelegate != null && s.m_keyUpDelegate.Equals(value)); }
        }

        public event _DBWGridEvents_paintEventHandler paint
        {
            add { Add(s => s.m_paintDelegate = value); }
            remove { Remove(s => s.m_paintDelegate != null && s.m_paintDelegate.Equals(value)); }
        }

        public event _DBWGridEvents_keyDownEventHandler keyDown
        {
            add { Add(s => s.m_keyDownDelegate = value); }
            remove { Remove(s => s.m_keyDownDelegate != null && s.m_keyDownDelegate.Equals(value)); }
        }

        public event _DBWGridEvents_doubleClickEventHandler doubleClick
        {
            add { Add(s => s.m_doubleClickDelegate = value); }
            remove { Remove(s => s.m_doubleClickDelegate != null && s.m_doubleClickDelegate.Equals(value)); }
        }

        public event _DBWGridEvents_layoutEventHandler layout
        {
            add { Add(s => s.m_layoutDelegate = value); }
            remove { Remove(s => s.m_layoutDelegate != null && s.m_layoutDelegate.Equals(value)); }
        }

        public event _DBWGridEvents_mouseDownEventHandler mouseDown
        {
            add { Add(s => s.m_mouseDownDelegate = value); }
            remove { Remove(s => s.m_mouseDownDelegate != null && s.m_mouseDownDelegate.Equals(value)); }
        }

        public event _DBWGridEvents_mouseMoveEventHandler mouseMove
        {
            add { Add(s => s.m_mouseMoveDelegate = value); }
            remove { Remove(s => s.m_mouseMoveDelegate != null && s.m_mouseMoveDelegate.Equals(value)); }
        }

        /// <summary>
        /// RequestOpen, like ChangeRecord below, is wired exactly as the mouse and key events are;
        /// only the helper field differs.
        /// </summary>
        public event _DBWGridEvents_RequestOpenEventHandler RequestOpen
        {
            add { Add(s => s.m_RequestOpenDelegate = value); }
            remove { Remove(s => s.m_RequestOpenDelegate != null && s.m_RequestOpenDelegate.Equals(value)); }
        }

        public event _DBWGridEvents_keyPressEventHandler keyPress
        {
            add { Add(s => s.m_keyPressDelegate = value); }
            remove { Remove(s => s.m_keyPressDelegate != null && s.m_keyPressDelegate.Equals(value)); }
        }

        public event _DBWGridEvents_resizeEventHandler resize
        {
            add { Add(s => s.m_resizeDelegate = value); }
            remove { Remove(s => s.m_resizeDelegate != null && s.m_resizeDelegate.Equals(value)); }
        }

        public event _DBWGridEvents_mouseEnterEventHandler mouseEnter
        {
            add { Add(s => s.m_mouseEnterDelegate = value); }
            remove { Remove(s => s.m_mouseEnterDelegate != null && s.m_mouseEnterDelegate.Equals(value)); }
        }

        public event _DBWGridEvents_mouseLeaveEventHandler mouseLeave
        {
            add { Add(s => s.m_mouseLeaveDelegate = value); }
            remove { Remove(s => s.m_mouseLeaveDelegate != null && s.m_mouseLeaveDelegate.Equals(value)); }
        }

        public event _DBWGridEvents_mouseWheelEventHandler mouseWheel
        {
            add { Add(s => s.m_mouseWheelDelegate = value); }
            remove { Remove(s => s.m_mouseWheelDelegate != null && s.m_mouseWheelDelegate.Equals(value)); }
        }

        public event _DBWGridEvents_ChangeRecordEventHandler ChangeRecord
        {
            add { Add(s => s.m_ChangeRecordDelegate = value); }
            remove { Remove(s => s.m_ChangeRecordDelegate != null && s.m_ChangeRecordDelegate.Equals(value)); }
        }

        /// <summary>
        /// mouseUp is the last of the eighteen events, matching the list in _DBWGridEvents_Event.
        /// </summary>
        public event _DBWGridEvents_mouseUpEventHandler mouseUp
        {
            add { Add(s => s.m_mouseUpDelegate = value); }
            remove { Remove(s => s.m_mouseUpDelegate != null && s.m_mouseUpDelegate.Equals(value)); }
        }

        /// <summary>
        /// What the finalizer does, and Dispose before it suppresses finalization: under the lock,
        /// unadvises every sink still listed and releases the connection point. Errors are ignored, as
        /// the COM object may already be gone.
        /// </summary>
        private void Cleanup()
        {
            Monitor.Enter(this);
            try
            {
                // In this class, the connection point and the list are set and cleared together,
                // so the list is non-null whenever this test passes.
                if (m_ConnectionPoint != null)
                {
                    int count = m_aEventSinkHelpers.Count;
                    for (int i = 0; i < count; i++)
                    {
                        _DBWGridEvents_SinkHelper sinkHelper = (_DBWGridEvents_SinkHelper)m_aEventSinkHelpers[i];
                        // An Unadvise that throws ends the loop in the empty catch, leaving later
                        // sinks advised and the connection point unreleased.
                        m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                    }
                    // Unlike Remove, Cleanup does not null the fields, so both keep their values
                    // after the release.
                    Marshal.ReleaseComObject(m_ConnectionPoint);
                }
            }
            catch (Exception)
            {
            }
            finally
            {
                Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Runs only if Dispose has not suppressed finalization, and does the same work under the
        /// same lock.
        /// </summary>
        ~_DBWGridEvents_EventProvider()
        {
            Cleanup();
        }

        /// <summary>
        /// Cleanup runs first, then SuppressFinalize, so the finalizer does not unadvise the same
        /// cookies a second time.
        /// </summary>
        public void Dispose()
        {
            Cleanup();
            GC.SuppressFinalize(this);
        }
    }
}
