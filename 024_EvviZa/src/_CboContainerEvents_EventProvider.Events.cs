/*
 * The event side of _CboContainerEvents_EventProvider. Each event of _CboContainerEvents_Event
 * goes to the provider's add_/remove_ pair. Cleanup is the work of the finalizer, which Dispose
 * runs before suppressing it.
 */
namespace EvviZa
{
    using System;
    using System.Runtime.InteropServices;
    using System.Threading;

    internal sealed partial class _CboContainerEvents_EventProvider
    {
        /// <summary>
        /// Explicit interface implementation: these events are visible only through
        /// _CboContainerEvents_Event. Every accessor forwards its handler unchanged to the add_ or
        /// remove_ method of the same event name.
        /// </summary>
        event _CboContainerEvents_clickEventHandler _CboContainerEvents_Event.click { add { add_click(value); } remove { remove_click(value); } }
        event _CboContainerEvents_helpEventHandler _CboContainerEvents_Event.help { add { add_help(value); } remove { remove_help(value); } }
        event _CboContainerEvents_moveEventHandler _CboContainerEvents_Event.move { add { add_move(value); } remove { remove_move(value); } }
        event _CboContainerEvents_keyUpEventHandler _CboContainerEvents_Event.keyUp { add { add_keyUp(value); } remove { remove_keyUp(value); } }
        event _CboContainerEvents_paintEventHandler _CboContainerEvents_Event.paint { add { add_paint(value); } remove { remove_paint(value); } }
        event _CboContainerEvents_keyDownEventHandler _CboContainerEvents_Event.keyDown { add { add_keyDown(value); } remove { remove_keyDown(value); } }
        event _CboContainerEvents_doubleClickEventHandler _CboContainerEvents_Event.doubleClick { add { add_doubleClick(value); } remove { remove_doubleClick(value); } }
        event _CboContainerEvents_layoutEventHandler _CboContainerEvents_Event.layout { add { add_layout(value); } remove { remove_layout(value); } }
        event _CboContainerEvents_mouseDownEventHandler _CboContainerEvents_Event.mouseDown { add { add_mouseDown(value); } remove { remove_mouseDown(value); } }
        event _CboContainerEvents_mouseMoveEventHandler _CboContainerEvents_Event.mouseMove { add { add_mouseMove(value); } remove { remove_mouseMove(value); } }
        event _CboContainerEvents_keyPressEventHandler _CboContainerEvents_Event.keyPress { add { add_keyPress(value); } remove { remove_keyPress(value); } }
        event _CboContainerEvents_resizeEventHandler _CboContainerEvents_Event.resize { add { add_resize(value); } remove { remove_resize(value); } }
        event _CboContainerEvents_mouseEnterEventHandler _CboContainerEvents_Event.mouseEnter { add { add_mouseEnter(value); } remove { remove_mouseEnter(value); } }
        event _CboContainerEvents_mouseLeaveEventHandler _CboContainerEvents_Event.mouseLeave { add { add_mouseLeave(value); } remove { remove_mouseLeave(value); } }
        event _CboContainerEvents_mouseWheelEventHandler _CboContainerEvents_Event.mouseWheel { add { add_mouseWheel(value); } remove { remove_mouseWheel(value); } }
        event _CboContainerEvents_mouseUpEventHandler _CboContainerEvents_Event.mouseUp { add { add_mouseUp(value); } remove { remove_mouseUp(value); } }

        /// <summary>
        /// What the finalizer does, and Dispose before it suppresses finalization: under the lock,
        /// unadvises every sink still listed and releases the connection point. Errors are ignored, as
        /// the COM object may already be gone.
        /// </summary>
        private void Cleanup()
        {
            // The monitor is this provider instance, entered before the try so the finally never
            // exits a lock that was not acquired.
            Monitor.Enter(this);
            try
            {
                // A null connection point means neither the loop nor the release runs; only the
                // lock is taken and freed.
                if (m_ConnectionPoint != null)
                {
                    // The count is fixed before the loop, and helpers are visited by ascending
                    // index. For example, with two helpers that is 0 then 1.
                    int count = m_aEventSinkHelpers.Count;
                    for (int i = 0; i < count; i++)
                    {
                        // If the cast or the Unadvise throws, the empty catch ends the work. The
                        // remaining sinks stay advised, and the release is skipped.
                        _CboContainerEvents_SinkHelper sinkHelper = (_CboContainerEvents_SinkHelper)m_aEventSinkHelpers[i];
                        // The helper's cookie selects the advise to undo; the list itself is left
                        // as it was.
                        m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                    }
                    // This comes after every Unadvise, so the connection point is still live while
                    // the cookies are returned.
                    Marshal.ReleaseComObject(m_ConnectionPoint);
                }
            }
            catch (Exception)
            {
            }
            finally
            {
                // The finally releases the lock even when an exception was swallowed, so later
                // locks on this provider are not blocked.
                Monitor.Exit(this);
            }
        }

        /// <summary>
        /// This runs on the finalizer thread if Dispose did not suppress it. Cleanup keeps
        /// exceptions from leaving it, since an unhandled one there ends the process.
        /// </summary>
        ~_CboContainerEvents_EventProvider()
        {
            Cleanup();
        }
    }
}
