/*
 * The event side of _CustomConditionsGroupEvents_EventProvider. Each event of
 * _CustomConditionsGroupEvents_Event goes to the provider's add_/remove_ pair. Cleanup is the work
 * of the finalizer, which Dispose runs before suppressing it.
 */
namespace EvviZa
{
    using System;
    using System.Runtime.InteropServices;
    using System.Threading;

    internal sealed partial class _CustomConditionsGroupEvents_EventProvider
    {
        /// <summary>
        /// Each event is implemented explicitly, so it can be reached only through
        /// _CustomConditionsGroupEvents_Event, which is the path the runtime uses for += and -= on
        /// the COM object. Both accessors pass the delegate unchanged to the add_ or remove_ method
        /// of the same name.
        /// </summary>
        event _CustomConditionsGroupEvents_clickEventHandler _CustomConditionsGroupEvents_Event.click { add { add_click(value); } remove { remove_click(value); } }
        event _CustomConditionsGroupEvents_helpEventHandler _CustomConditionsGroupEvents_Event.help { add { add_help(value); } remove { remove_help(value); } }
        event _CustomConditionsGroupEvents_moveEventHandler _CustomConditionsGroupEvents_Event.move { add { add_move(value); } remove { remove_move(value); } }
        event _CustomConditionsGroupEvents_keyUpEventHandler _CustomConditionsGroupEvents_Event.keyUp { add { add_keyUp(value); } remove { remove_keyUp(value); } }
        event _CustomConditionsGroupEvents_paintEventHandler _CustomConditionsGroupEvents_Event.paint { add { add_paint(value); } remove { remove_paint(value); } }
        event _CustomConditionsGroupEvents_keyDownEventHandler _CustomConditionsGroupEvents_Event.keyDown { add { add_keyDown(value); } remove { remove_keyDown(value); } }
        event _CustomConditionsGroupEvents_doubleClickEventHandler _CustomConditionsGroupEvents_Event.doubleClick { add { add_doubleClick(value); } remove { remove_doubleClick(value); } }
        /// <summary>
        /// RequestResize and RequestUpdate are forwarded one to one, just like the lowercase
        /// events; only the names of the target methods differ.
        /// </summary>
        event _CustomConditionsGroupEvents_RequestResizeEventHandler _CustomConditionsGroupEvents_Event.RequestResize { add { add_RequestResize(value); } remove { remove_RequestResize(value); } }
        event _CustomConditionsGroupEvents_layoutEventHandler _CustomConditionsGroupEvents_Event.layout { add { add_layout(value); } remove { remove_layout(value); } }
        event _CustomConditionsGroupEvents_RequestUpdateEventHandler _CustomConditionsGroupEvents_Event.RequestUpdate { add { add_RequestUpdate(value); } remove { remove_RequestUpdate(value); } }
        event _CustomConditionsGroupEvents_mouseDownEventHandler _CustomConditionsGroupEvents_Event.mouseDown { add { add_mouseDown(value); } remove { remove_mouseDown(value); } }
        event _CustomConditionsGroupEvents_mouseMoveEventHandler _CustomConditionsGroupEvents_Event.mouseMove { add { add_mouseMove(value); } remove { remove_mouseMove(value); } }
        event _CustomConditionsGroupEvents_keyPressEventHandler _CustomConditionsGroupEvents_Event.keyPress { add { add_keyPress(value); } remove { remove_keyPress(value); } }
        event _CustomConditionsGroupEvents_resizeEventHandler _CustomConditionsGroupEvents_Event.resize { add { add_resize(value); } remove { remove_resize(value); } }
        event _CustomConditionsGroupEvents_mouseEnterEventHandler _CustomConditionsGroupEvents_Event.mouseEnter { add { add_mouseEnter(value); } remove { remove_mouseEnter(value); } }
        event _CustomConditionsGroupEvents_mouseLeaveEventHandler _CustomConditionsGroupEvents_Event.mouseLeave { add { add_mouseLeave(value); } remove { remove_mouseLeave(value); } }
        event _CustomConditionsGroupEvents_mouseWheelEventHandler _CustomConditionsGroupEvents_Event.mouseWheel { add { add_mouseWheel(value); } remove { remove_mouseWheel(value); } }
        /// <summary>
        /// mouseUp is the last of the eighteen events. A new callback on the source interface needs
        /// an event both here and in _CustomConditionsGroupEvents_Event, or the explicit
        /// implementation will not compile.
        /// </summary>
        event _CustomConditionsGroupEvents_mouseUpEventHandler _CustomConditionsGroupEvents_Event.mouseUp { add { add_mouseUp(value); } remove { remove_mouseUp(value); } }

        /// <summary>
        /// What the finalizer does, and Dispose before it suppresses finalization: under the lock,
        /// unadvises every sink still listed and releases the connection point. Errors are ignored, as
        /// the COM object may already be gone.
        /// </summary>
        private void Cleanup()
        {
            // The lock is the provider object itself. A call from the finalizer thread or from
            // Dispose therefore waits for any other code holding the same lock on this instance.
            Monitor.Enter(this);
            try
            {
                // A null connection point means nothing is advised, so the whole cleanup is
                // skipped. Reading the list's Count below relies on the list being set whenever
                // the connection point is.
                if (m_ConnectionPoint != null)
                {
                    int count = m_aEventSinkHelpers.Count;
                    for (int i = 0; i < count; i++)
                    {
                        _CustomConditionsGroupEvents_SinkHelper sinkHelper = (_CustomConditionsGroupEvents_SinkHelper)m_aEventSinkHelpers[i];
                        // Each helper is unadvised by the cookie stored when it was advised. If
                        // one Unadvise throws, the catch ends the loop, so later sinks stay
                        // advised and the connection point is not released.
                        m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                    }
                    // This drops the runtime callable wrapper's reference to the connection point;
                    // the field itself keeps its value.
                    Marshal.ReleaseComObject(m_ConnectionPoint);
                }
            }
            catch (Exception)
            {
            }
            finally
            {
                // Because this sits in finally, the lock is freed whether the loop finished or an
                // exception was swallowed.
                Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Runs on the finalizer thread unless finalization has been suppressed. It only calls
        /// Cleanup, so it takes the same lock.
        /// </summary>
        ~_CustomConditionsGroupEvents_EventProvider()
        {
            Cleanup();
        }
    }
}
