/*
 * The event side of _AdvancedFilterEvents_EventProvider. Each event of _AdvancedFilterEvents_Event
 * goes to the provider's add_/remove_ pair. Cleanup is the work of the finalizer, which Dispose
 * runs before suppressing it.
 */
namespace EvviZa
{
    using System;
    using System.Runtime.InteropServices;
    using System.Threading;

    internal sealed partial class _AdvancedFilterEvents_EventProvider
    {
        /// <summary>
        /// Explicit interface implementation, so these events exist only when the provider is seen
        /// as _AdvancedFilterEvents_Event. Each handler goes unchanged to the matching add_ or
        /// remove_ method, and no state is kept here.
        /// </summary>
        event _AdvancedFilterEvents_clickEventHandler _AdvancedFilterEvents_Event.click { add { add_click(value); } remove { remove_click(value); } }
        event _AdvancedFilterEvents_helpEventHandler _AdvancedFilterEvents_Event.help { add { add_help(value); } remove { remove_help(value); } }
        event _AdvancedFilterEvents_moveEventHandler _AdvancedFilterEvents_Event.move { add { add_move(value); } remove { remove_move(value); } }
        event _AdvancedFilterEvents_keyUpEventHandler _AdvancedFilterEvents_Event.keyUp { add { add_keyUp(value); } remove { remove_keyUp(value); } }
        event _AdvancedFilterEvents_paintEventHandler _AdvancedFilterEvents_Event.paint { add { add_paint(value); } remove { remove_paint(value); } }
        event _AdvancedFilterEvents_keyDownEventHandler _AdvancedFilterEvents_Event.keyDown { add { add_keyDown(value); } remove { remove_keyDown(value); } }
        event _AdvancedFilterEvents_doubleClickEventHandler _AdvancedFilterEvents_Event.doubleClick { add { add_doubleClick(value); } remove { remove_doubleClick(value); } }
        event _AdvancedFilterEvents_layoutEventHandler _AdvancedFilterEvents_Event.layout { add { add_layout(value); } remove { remove_layout(value); } }
        event _AdvancedFilterEvents_mouseDownEventHandler _AdvancedFilterEvents_Event.mouseDown { add { add_mouseDown(value); } remove { remove_mouseDown(value); } }
        event _AdvancedFilterEvents_mouseMoveEventHandler _AdvancedFilterEvents_Event.mouseMove { add { add_mouseMove(value); } remove { remove_mouseMove(value); } }
        event _AdvancedFilterEvents_keyPressEventHandler _AdvancedFilterEvents_Event.keyPress { add { add_keyPress(value); } remove { remove_keyPress(value); } }
        event _AdvancedFilterEvents_resizeEventHandler _AdvancedFilterEvents_Event.resize { add { add_resize(value); } remove { remove_resize(value); } }
        event _AdvancedFilterEvents_mouseEnterEventHandler _AdvancedFilterEvents_Event.mouseEnter { add { add_mouseEnter(value); } remove { remove_mouseEnter(value); } }
        event _AdvancedFilterEvents_mouseLeaveEventHandler _AdvancedFilterEvents_Event.mouseLeave { add { add_mouseLeave(value); } remove { remove_mouseLeave(value); } }
        event _AdvancedFilterEvents_mouseWheelEventHandler _AdvancedFilterEvents_Event.mouseWheel { add { add_mouseWheel(value); } remove { remove_mouseWheel(value); } }
        event _AdvancedFilterEvents_mouseUpEventHandler _AdvancedFilterEvents_Event.mouseUp { add { add_mouseUp(value); } remove { remove_mouseUp(value); } }

        /// <summary>
        /// What the finalizer does, and Dispose before it suppresses finalization: under the lock,
        /// unadvises every sink still listed and releases the connection point. Errors are ignored, as
        /// the COM object may already be gone.
        /// </summary>
        private void Cleanup()
        {
            // The lock is on this instance and is entered before the try, so the finally only
            // exits a lock already held.
            Monitor.Enter(this);
            try
            {
                // A null connection point skips the loop and the release entirely; only the lock
                // is taken and freed.
                if (m_ConnectionPoint != null)
                {
                    // The count is read once, and the loop walks the helpers from index 0 upward.
                    // For example, with two helpers it unadvises cookie 0, then cookie 1.
                    int count = m_aEventSinkHelpers.Count;
                    for (int i = 0; i < count; i++)
                    {
                        // If the cast or the Unadvise throws, the empty catch takes over. The
                        // sinks after that index stay advised, and ReleaseComObject is not
                        // reached.
                        _AdvancedFilterEvents_SinkHelper sinkHelper = (_AdvancedFilterEvents_SinkHelper)m_aEventSinkHelpers[i];
                        // The cookie stored in the helper identifies which advise to undo; the
                        // helper itself is not removed from the list.
                        m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                    }
                    // Releasing after all the Unadvise calls keeps the connection point alive
                    // while each cookie is handed back.
                    Marshal.ReleaseComObject(m_ConnectionPoint);
                }
            }
            catch (Exception)
            {
            }
            finally
            {
                // The finally frees the lock on both the normal and the swallowed-exception path,
                // so other code locking this provider is never blocked by a failed cleanup.
                Monitor.Exit(this);
            }
        }

        /// <summary>
        /// This runs on the finalizer thread when Dispose has not suppressed it. Exceptions must
        /// not escape there, which is why Cleanup swallows them.
        /// </summary>
        ~_AdvancedFilterEvents_EventProvider()
        {
            Cleanup();
        }
    }
}
