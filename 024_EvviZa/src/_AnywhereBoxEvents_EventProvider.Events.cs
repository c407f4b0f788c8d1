/*
 * The event side of _AnywhereBoxEvents_EventProvider. Each event of _AnywhereBoxEvents_Event goes
 * to the provider's add_/remove_ pair. Cleanup is the work of the finalizer, which Dispose runs
 * before suppressing it.
 */
namespace EvviZa
{
    using System;
    using System.Runtime.InteropServices;
    using System.Threading;

    internal sealed partial class _AnywhereBoxEvents_EventProvider
    {
        /// <summary>
        /// Explicit interface implementation: these seventeen events, including RequestApply, exist
        /// only through _AnywhereBoxEvents_Event. Each handler is passed unchanged to the matching
        /// add_ or remove_ method.
        /// </summary>
        event _AnywhereBoxEvents_clickEventHandler _AnywhereBoxEvents_Event.click { add { add_click(value); } remove { remove_click(value); } }
        event _AnywhereBoxEvents_helpEventHandler _AnywhereBoxEvents_Event.help { add { add_help(value); } remove { remove_help(value); } }
        event _AnywhereBoxEvents_moveEventHandler _AnywhereBoxEvents_Event.move { add { add_move(value); } remove { remove_move(value); } }
        event _AnywhereBoxEvents_keyUpEventHandler _AnywhereBoxEvents_Event.keyUp { add { add_keyUp(value); } remove { remove_keyUp(value); } }
        event _AnywhereBoxEvents_paintEventHandler _AnywhereBoxEvents_Event.paint { add { add_paint(value); } remove { remove_paint(value); } }
        event _AnywhereBoxEvents_RequestApplyEventHandler _AnywhereBoxEvents_Event.RequestApply { add { add_RequestApply(value); } remove { remove_RequestApply(value); } }
        event _AnywhereBoxEvents_keyDownEventHandler _AnywhereBoxEvents_Event.keyDown { add { add_keyDown(value); } remove { remove_keyDown(value); } }
        event _AnywhereBoxEvents_doubleClickEventHandler _AnywhereBoxEvents_Event.doubleClick { add { add_doubleClick(value); } remove { remove_doubleClick(value); } }
        event _AnywhereBoxEvents_layoutEventHandler _AnywhereBoxEvents_Event.layout { add { add_layout(value); } remove { remove_layout(value); } }
        event _AnywhereBoxEvents_mouseDownEventHandler _AnywhereBoxEvents_Event.mouseDown { add { add_mouseDown(value); } remove { remove_mouseDown(value); } }
        event _AnywhereBoxEvents_mouseMoveEventHandler _AnywhereBoxEvents_Event.mouseMove { add { add_mouseMove(value); } remove { remove_mouseMove(value); } }
        event _AnywhereBoxEvents_keyPressEventHandler _AnywhereBoxEvents_Event.keyPress { add { add_keyPress(value); } remove { remove_keyPress(value); } }
        event _AnywhereBoxEvents_resizeEventHandler _AnywhereBoxEvents_Event.resize { add { add_resize(value); } remove { remove_resize(value); } }
        event _AnywhereBoxEvents_mouseEnterEventHandler _AnywhereBoxEvents_Event.mouseEnter { add { add_mouseEnter(value); } remove { remove_mouseEnter(value); } }
        event _AnywhereBoxEvents_mouseLeaveEventHandler _AnywhereBoxEvents_Event.mouseLeave { add { add_mouseLeave(value); } remove { remove_mouseLeave(value); } }
        event _AnywhereBoxEvents_mouseWheelEventHandler _AnywhereBoxEvents_Event.mouseWheel { add { add_mouseWheel(value); } remove { remove_mouseWheel(value); } }
        event _AnywhereBoxEvents_mouseUpEventHandler _AnywhereBoxEvents_Event.mouseUp { add { add_mouseUp(value); } remove { remove_mouseUp(value); } }

        /// <summary>
        /// What the finalizer does, and Dispose before it suppresses finalization: under the lock,
        /// unadvises every sink still listed and releases the connection point. Errors are ignored, as
        /// the COM object may already be gone.
        /// </summary>
        private void Cleanup()
        {
            // The lock is taken on this provider instance before the try block, so the finally
            // below only releases a lock this call owns.
            Monitor.Enter(this);
            try
            {
                // With no connection point, the helper list is never read and nothing is released;
                // the method just enters and exits the lock.
                if (m_ConnectionPoint != null)
                {
                    // The count is captured once, and helpers are unadvised in list order. For
                    // example, with four helpers the indexes are 0, 1, 2, 3.
                    int count = m_aEventSinkHelpers.Count;
                    for (int i = 0; i < count; i++)
                    {
                        // A failed cast or Unadvise lands in the empty catch. The remaining sinks
                        // are left advised, and the release below is skipped for this call.
                        _AnywhereBoxEvents_SinkHelper sinkHelper = (_AnywhereBoxEvents_SinkHelper)m_aEventSinkHelpers[i];
                        // Each helper's cookie undoes its own advise; the list entries themselves
                        // are kept.
                        m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                    }
                    // Released only after the loop, so the connection point is still valid for
                    // every Unadvise.
                    Marshal.ReleaseComObject(m_ConnectionPoint);
                }
            }
            catch (Exception)
            {
            }
            finally
            {
                // Exiting in finally frees the lock even after a swallowed exception; otherwise
                // later locks on this provider would block indefinitely.
                Monitor.Exit(this);
            }
        }

        /// <summary>
        /// This runs on the finalizer thread if Dispose did not suppress it. Cleanup's empty catch
        /// keeps exceptions from escaping there, where an unhandled one would end the process.
        /// </summary>
        ~_AnywhereBoxEvents_EventProvider()
        {
            Cleanup();
        }
    }
}
