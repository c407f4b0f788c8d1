/*
 * The event side of _RevdentrEvents_EventProvider. Each event of _RevdentrEvents_Event goes to the
 * provider's add_/remove_ pair. Cleanup is the work of the finalizer, which Dispose runs before
 * suppressing it.
 */
namespace EvviZa
{
    using System;
    using System.Runtime.InteropServices;
    using System.Threading;

    internal sealed partial class _RevdentrEvents_EventProvider
    {
        /// <summary>
        /// Each explicit event accessor hands the delegate given to += or -= straight to the
        /// provider's add_ or remove_ method of the same name, and it stores nothing itself.
        /// Because the events are implemented explicitly, they can be reached only through a
        /// reference typed as _RevdentrEvents_Event. The accessors appear in a different order from
        /// the interface, which has no effect, since each is matched by its interface name.
        /// </summary>
        event _RevdentrEvents_clickEventHandler _RevdentrEvents_Event.click { add { add_click(value); } remove { remove_click(value); } }
        event _RevdentrEvents_helpEventHandler _RevdentrEvents_Event.help { add { add_help(value); } remove { remove_help(value); } }
        event _RevdentrEvents_moveEventHandler _RevdentrEvents_Event.move { add { add_move(value); } remove { remove_move(value); } }
        event _RevdentrEvents_keyUpEventHandler _RevdentrEvents_Event.keyUp { add { add_keyUp(value); } remove { remove_keyUp(value); } }
        event _RevdentrEvents_paintEventHandler _RevdentrEvents_Event.paint { add { add_paint(value); } remove { remove_paint(value); } }
        event _RevdentrEvents_keyDownEventHandler _RevdentrEvents_Event.keyDown { add { add_keyDown(value); } remove { remove_keyDown(value); } }
        event _RevdentrEvents_doubleClickEventHandler _RevdentrEvents_Event.doubleClick { add { add_doubleClick(value); } remove { remove_doubleClick(value); } }
        event _RevdentrEvents_layoutEventHandler _RevdentrEvents_Event.layout { add { add_layout(value); } remove { remove_layout(value); } }
        event _RevdentrEvents_mouseDownEventHandler _RevdentrEvents_Event.mouseDown { add { add_mouseDown(value); } remove { remove_mouseDown(value); } }
        event _RevdentrEvents_mouseMoveEventHandler _RevdentrEvents_Event.mouseMove { add { add_mouseMove(value); } remove { remove_mouseMove(value); } }
        event _RevdentrEvents_keyPressEventHandler _RevdentrEvents_Event.keyPress { add { add_keyPress(value); } remove { remove_keyPress(value); } }
        event _RevdentrEvents_resizeEventHandler _RevdentrEvents_Event.resize { add { add_resize(value); } remove { remove_resize(value); } }
        event _RevdentrEvents_mouseEnterEventHandler _RevdentrEvents_Event.mouseEnter { add { add_mouseEnter(value); } remove { remove_mouseEnter(value); } }
        event _RevdentrEvents_mouseLeaveEventHandler _RevdentrEvents_Event.mouseLeave { add { add_mouseLeave(value); } remove { remove_mouseLeave(value); } }
        event _RevdentrEvents_mouseWheelEventHandler _RevdentrEvents_Event.mouseWheel { add { add_mouseWheel(value); } remove { remove_mouseWheel(value); } }
        event _RevdentrEvents_mouseUpEventHandler _RevdentrEvents_Event.mouseUp { add { add_mouseUp(value); } remove { remove_mouseUp(value); } }

        /// <summary>
        /// What the finalizer does, and Dispose before it suppresses finalization: under the lock,
        /// unadvises every sink still listed and releases the connection point. Errors are ignored, as
        /// the COM object may already be gone.
        /// </summary>
        private void Cleanup()
        {
            // Holding the monitor on this instance means any other code that locks on the provider
            // waits until cleanup is over.
            Monitor.Enter(this);
            try
            {
                if (m_ConnectionPoint != null)
                {
                    // The count is read once, before the loop. With two sinks listed, the loop
                    // unadvises the cookies held at index 0 and index 1, then releases the
                    // connection point a single time.
                    int count = m_aEventSinkHelpers.Count;
                    for (int i = 0; i < count; i++)
                    {
                        _RevdentrEvents_SinkHelper sinkHelper = (_RevdentrEvents_SinkHelper)m_aEventSinkHelpers[i];
                        // The cookie that Advise returned for a sink is what identifies it to
                        // Unadvise. An exception from any Unadvise jumps to the empty catch, so
                        // the sinks after it and the release below are not reached.
                        m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                    }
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
        /// The runtime calls this on its finalizer thread, so Cleanup may run on a thread other
        /// than the one that added the handlers.
        /// </summary>
        ~_RevdentrEvents_EventProvider()
        {
            Cleanup();
        }
    }
}
