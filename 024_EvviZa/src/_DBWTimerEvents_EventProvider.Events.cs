/*
 * The event side of _DBWTimerEvents_EventProvider. Each event of _LANDAFENTimerEvents_Event goes
 * to the provider's add_/remove_ pair. Cleanup is the work of the finalizer, which Dispose runs
 * before suppressing it.
 */
namespace EvviZa
{
    using System;
    using System.Runtime.InteropServices;
    using System.Threading;

    internal sealed partial class _DBWTimerEvents_EventProvider
    {
        /// <summary>
        /// Forwards every subscription and unsubscription made through the
        /// _LANDAFENTimerEvents_Event interface to the provider's matching add_ or remove_ method,
        /// passing the delegate unchanged, and undoes the COM connection when the provider is
        /// finalized. The events are explicit interface implementations, so callers reach them only
        /// through a reference typed as that interface. Cleanup reads the m_ConnectionPoint and
        /// m_aEventSinkHelpers fields and holds the instance lock while it walks the sink list and
        /// then releases the connection point.
        /// </summary>
        event _LANDAFENTimerEvents_clickEventHandler _LANDAFENTimerEvents_Event.click { add { add_click(value); } remove { remove_click(value); } }
        event _LANDAFENTimerEvents_doubleClickEventHandler _LANDAFENTimerEvents_Event.doubleClick { add { add_doubleClick(value); } remove { remove_doubleClick(value); } }
        event _LANDAFENTimerEvents_helpEventHandler _LANDAFENTimerEvents_Event.help { add { add_help(value); } remove { remove_help(value); } }
        event _LANDAFENTimerEvents_keyDownEventHandler _LANDAFENTimerEvents_Event.keyDown { add { add_keyDown(value); } remove { remove_keyDown(value); } }
        event _LANDAFENTimerEvents_keyPressEventHandler _LANDAFENTimerEvents_Event.keyPress { add { add_keyPress(value); } remove { remove_keyPress(value); } }
        event _LANDAFENTimerEvents_keyUpEventHandler _LANDAFENTimerEvents_Event.keyUp { add { add_keyUp(value); } remove { remove_keyUp(value); } }
        event _LANDAFENTimerEvents_layoutEventHandler _LANDAFENTimerEvents_Event.layout { add { add_layout(value); } remove { remove_layout(value); } }
        event _LANDAFENTimerEvents_moveEventHandler _LANDAFENTimerEvents_Event.move { add { add_move(value); } remove { remove_move(value); } }
        event _LANDAFENTimerEvents_mouseDownEventHandler _LANDAFENTimerEvents_Event.mouseDown { add { add_mouseDown(value); } remove { remove_mouseDown(value); } }
        event _LANDAFENTimerEvents_mouseEnterEventHandler _LANDAFENTimerEvents_Event.mouseEnter { add { add_mouseEnter(value); } remove { remove_mouseEnter(value); } }
        event _LANDAFENTimerEvents_mouseLeaveEventHandler _LANDAFENTimerEvents_Event.mouseLeave { add { add_mouseLeave(value); } remove { remove_mouseLeave(value); } }
        event _LANDAFENTimerEvents_mouseMoveEventHandler _LANDAFENTimerEvents_Event.mouseMove { add { add_mouseMove(value); } remove { remove_mouseMove(value); } }
        event _LANDAFENTimerEvents_mouseUpEventHandler _LANDAFENTimerEvents_Event.mouseUp { add { add_mouseUp(value); } remove { remove_mouseUp(value); } }
        event _LANDAFENTimerEvents_mouseWheelEventHandler _LANDAFENTimerEvents_Event.mouseWheel { add { add_mouseWheel(value); } remove { remove_mouseWheel(value); } }
        event _LANDAFENTimerEvents_paintEventHandler _LANDAFENTimerEvents_Event.paint { add { add_paint(value); } remove { remove_paint(value); } }
        event _LANDAFENTimerEvents_resizeEventHandler _LANDAFENTimerEvents_Event.resize { add { add_resize(value); } remove { remove_resize(value); } }
        event _LANDAFENTimerEvents_TimerOffEventHandler _LANDAFENTimerEvents_Event.TimerOff { add { add_TimerOff(value); } remove { remove_TimerOff(value); } }

        /// <summary>
        /// What the finalizer does, and Dispose before it suppresses finalization: under the lock,
        /// unadvises every sink still listed and releases the connection point. Errors are ignored, as
        /// the COM object may already be gone.
        /// </summary>
        private void Cleanup()
        {
            // Enter sits outside the try, so the finally that calls Exit runs only once the lock
            // is actually held; any other code locking this same instance waits until Cleanup
            // returns.
            Monitor.Enter(this);
            try
            {
                // When m_ConnectionPoint is null the sink list is never read, and Cleanup only
                // takes and drops the lock.
                if (m_ConnectionPoint != null)
                {
                    // The count is read once; with three helpers listed, i runs 0, 1, 2 and
                    // Unadvise is called three times, each with that helper's own cookie, while an
                    // empty list skips the loop and still reaches the release.
                    int count = m_aEventSinkHelpers.Count;
                    for (int i = 0; i < count; i++)
                    {
                        // If the cast or Unadvise throws, control jumps to the empty catch, so the
                        // remaining helpers stay advised and ReleaseComObject is not reached.
                        _DBWTimerEvents_SinkHelper sinkHelper = (_DBWTimerEvents_SinkHelper)m_aEventSinkHelpers[i];
                        m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                    }
                    // Comes after the loop because every Unadvise is a call on this wrapper, and a
                    // released wrapper can no longer be called.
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

        ~_DBWTimerEvents_EventProvider()
        {
            // The empty catch in Cleanup keeps exceptions from the loop off the finalizer thread,
            // where an unhandled one would end the process.
            Cleanup();
        }
    }
}
