/*
 * The event side of _AdvancedFilterBarEvents_EventProvider. Each event of
 * _AdvancedFilterBarEvents_Event goes to the provider's add_/remove_ pair. Cleanup is the work of
 * the finalizer, which Dispose runs before suppressing it.
 */
namespace EvviZa
{
    using System;
    using System.Runtime.InteropServices;
    using System.Threading;

    internal sealed partial class _AdvancedFilterBarEvents_EventProvider
    {
        /// <summary>
        /// Explicit interface implementation, so these events are reachable only through
        /// _AdvancedFilterBarEvents_Event. A += passes the handler straight to add_click and a -=
        /// passes it to remove_click, and no state is kept here.
        /// </summary>
        event _AdvancedFilterBarEvents_clickEventHandler _AdvancedFilterBarEvents_Event.click { add { add_click(value); } remove { remove_click(value); } }
        event _AdvancedFilterBarEvents_helpEventHandler _AdvancedFilterBarEvents_Event.help { add { add_help(value); } remove { remove_help(value); } }
        event _AdvancedFilterBarEvents_moveEventHandler _AdvancedFilterBarEvents_Event.move { add { add_move(value); } remove { remove_move(value); } }
        event _AdvancedFilterBarEvents_keyUpEventHandler _AdvancedFilterBarEvents_Event.keyUp { add { add_keyUp(value); } remove { remove_keyUp(value); } }
        event _AdvancedFilterBarEvents_paintEventHandler _AdvancedFilterBarEvents_Event.paint { add { add_paint(value); } remove { remove_paint(value); } }
        event _AdvancedFilterBarEvents_keyDownEventHandler _AdvancedFilterBarEvents_Event.keyDown { add { add_keyDown(value); } remove { remove_keyDown(value); } }
        event _AdvancedFilterBarEvents_doubleClickEventHandler _AdvancedFilterBarEvents_Event.doubleClick { add { add_doubleClick(value); } remove { remove_doubleClick(value); } }
        event _AdvancedFilterBarEvents_layoutEventHandler _AdvancedFilterBarEvents_Event.layout { add { add_layout(value); } remove { remove_layout(value); } }
        event _AdvancedFilterBarEvents_mouseDownEventHandler _AdvancedFilterBarEvents_Event.mouseDown { add { add_mouseDown(value); } remove { remove_mouseDown(value); } }
        event _AdvancedFilterBarEvents_mouseMoveEventHandler _AdvancedFilterBarEvents_Event.mouseMove { add { add_mouseMove(value); } remove { remove_mouseMove(value); } }
        event _AdvancedFilterBarEvents_keyPressEventHandler _AdvancedFilterBarEvents_Event.keyPress { add { add_keyPress(value); } remove { remove_keyPress(value); } }
        event _AdvancedFilterBarEvents_resizeEventHandler _AdvancedFilterBarEvents_Event.resize { add { add_resize(value); } remove { remove_resize(value); } }
        event _AdvancedFilterBarEvents_mouseEnterEventHandler _AdvancedFilterBarEvents_Event.mouseEnter { add { add_mouseEnter(value); } remove { remove_mouseEnter(value); } }
        event _AdvancedFilterBarEvents_mouseLeaveEventHandler _AdvancedFilterBarEvents_Event.mouseLeave { add { add_mouseLeave(value); } remove { remove_mouseLeave(value); } }
        event _AdvancedFilterBarEvents_mouseWheelEventHandler _AdvancedFilterBarEvents_Event.mouseWheel { add { add_mouseWheel(value); } remove { remove_mouseWheel(value); } }
        event _AdvancedFilterBarEvents_mouseUpEventHandler _AdvancedFilterBarEvents_Event.mouseUp { add { add_mouseUp(value); } remove { remove_mouseUp(value); } }

        /// <summary>
        /// What the finalizer does, and Dispose before it suppresses finalization: under the lock,
        /// unadvises every sink still listed and releases the connection point. Errors are ignored, as
        /// the COM object may already be gone.
        /// </summary>
        private void Cleanup()
        {
            // The lock is on the provider object itself and is taken before the try, so the
            // finally below only exits a lock that was actually entered.
            Monitor.Enter(this);
            try
            {
                // When the connection point is null, the sink list is never read and nothing is
                // released; the lock is still taken and freed.
                if (m_ConnectionPoint != null)
                {
                    // The count is read once, and indexes 0 to count-1 are visited in list order.
                    // For example, with three helpers the cookies at 0, 1 and 2 are unadvised in
                    // turn.
                    int count = m_aEventSinkHelpers.Count;
                    for (int i = 0; i < count; i++)
                    {
                        // If this cast or the Unadvise below throws, control jumps to the empty
                        // catch. The later sinks then stay advised, and the release is skipped for
                        // this call.
                        _AdvancedFilterBarEvents_SinkHelper sinkHelper = (_AdvancedFilterBarEvents_SinkHelper)m_aEventSinkHelpers[i];
                        // The helper stays in the list, so only the connection point side is
                        // disconnected here.
                        m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                    }
                    // The release comes after the loop, so the connection point is still usable
                    // for every Unadvise call.
                    Marshal.ReleaseComObject(m_ConnectionPoint);
                }
            }
            catch (Exception)
            {
            }
            finally
            {
                // Freeing the lock in finally covers both the normal path and a swallowed
                // exception; otherwise any later lock on this provider would wait forever.
                Monitor.Exit(this);
            }
        }

        /// <summary>
        /// This runs on the finalizer thread unless Dispose suppressed it. Cleanup's empty catch
        /// keeps exceptions from escaping there, where an unhandled one ends the process.
        /// </summary>
        ~_AdvancedFilterBarEvents_EventProvider()
        {
            Cleanup();
        }
    }
}
