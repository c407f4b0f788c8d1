/*
 * The event side of _CustomConditionEvents_EventProvider. Each event of
 * _CustomConditionEvents_Event goes to the provider's add_/remove_ pair.
 */
namespace EvviZa
{
    using System;
    using System.Runtime.InteropServices;
    using System.Threading;

    internal sealed partial class _CustomConditionEvents_EventProvider
    {
        /// <summary>
        /// Explicit interface implementation, so these events are reachable only via
        /// _CustomConditionEvents_Event. Each accessor passes its handler unchanged to the matching
        /// add_ or remove_ method.
        /// </summary>
        event _CustomConditionEvents_clickEventHandler _CustomConditionEvents_Event.click { add { add_click(value); } remove { remove_click(value); } }
        event _CustomConditionEvents_helpEventHandler _CustomConditionEvents_Event.help { add { add_help(value); } remove { remove_help(value); } }
        event _CustomConditionEvents_moveEventHandler _CustomConditionEvents_Event.move { add { add_move(value); } remove { remove_move(value); } }
        event _CustomConditionEvents_keyUpEventHandler _CustomConditionEvents_Event.keyUp { add { add_keyUp(value); } remove { remove_keyUp(value); } }
        event _CustomConditionEvents_paintEventHandler _CustomConditionEvents_Event.paint { add { add_paint(value); } remove { remove_paint(value); } }
        event _CustomConditionEvents_keyDownEventHandler _CustomConditionEvents_Event.keyDown { add { add_keyDown(value); } remove { remove_keyDown(value); } }
        event _CustomConditionEvents_doubleClickEventHandler _CustomConditionEvents_Event.doubleClick { add { add_doubleClick(value); } remove { remove_doubleClick(value); } }
        event _CustomConditionEvents_layoutEventHandler _CustomConditionEvents_Event.layout { add { add_layout(value); } remove { remove_layout(value); } }
        event _CustomConditionEvents_mouseDownEventHandler _CustomConditionEvents_Event.mouseDown { add { add_mouseDown(value); } remove { remove_mouseDown(value); } }
        event _CustomConditionEvents_mouseMoveEventHandler _CustomConditionEvents_Event.mouseMove { add { add_mouseMove(value); } remove { remove_mouseMove(value); } }
        event _CustomConditionEvents_keyPressEventHandler _CustomConditionEvents_Event.keyPress { add { add_keyPress(value); } remove { remove_keyPress(value); } }
        event _CustomConditionEvents_resizeEventHandler _CustomConditionEvents_Event.resize { add { add_resize(value); } remove { remove_resize(value); } }
        event _CustomConditionEvents_mouseEnterEventHandler _CustomConditionEvents_Event.mouseEnter { add { add_mouseEnter(value); } remove { remove_mouseEnter(value); } }
        event _CustomConditionEvents_mouseLeaveEventHandler _CustomConditionEvents_Event.mouseLeave { add { add_mouseLeave(value); } remove { remove_mouseLeave(value); } }
        event _CustomConditionEvents_mouseWheelEventHandler _CustomConditionEvents_Event.mouseWheel { add { add_mouseWheel(value); } remove { remove_mouseWheel(value); } }
        event _CustomConditionEvents_mouseUpEventHandler _CustomConditionEvents_Event.mouseUp { add { add_mouseUp(value); } remove { remove_mouseUp(value); } }

        /// <summary>
        /// What the finalizer does, and Dispose before it suppresses finalization: under the lock,
        /// unadvises every sink still listed and releases the connection point. Errors are ignored, as
        /// the COM object may already be gone.
        /// </summary>
        private void Cleanup()
        {
            // The lock object is this provider, entered ahead of the try so the finally only exits
            // a lock that is actually held.
            Monitor.Enter(this);
            try
            {
                // When the connection point is null, nothing is unadvised or released and the
                // helper list is not read.
                if (m_ConnectionPoint != null)
                {
                    // The count is taken once, and helpers are handled from index 0 upward. For
                    // example, with three helpers cookies 0, 1 and 2 are returned in order.
                    int count = m_aEventSinkHelpers.Count;
                    for (int i = 0; i < count; i++)
                    {
                        // A failure in this cast or in Unadvise falls into the empty catch. Later
                        // sinks stay advised, and ReleaseComObject is not reached for this call.
                        _CustomConditionEvents_SinkHelper sinkHelper = (_CustomConditionEvents_SinkHelper)m_aEventSinkHelpers[i];
                        // The stored cookie identifies the advise to undo; the helper entry
                        // remains in the list.
                        m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                    }
                    // The release is placed after the loop, so each Unadvise runs against a
                    // connection point that is still live.
                    Marshal.ReleaseComObject(m_ConnectionPoint);
                }
            }
            catch (Exception)
            {
            }
            finally
            {
                // The finally frees the lock on both the normal and the swallowed-exception path,
                // so no later lock on this provider waits forever.
                Monitor.Exit(this);
            }
        }

        /// <summary>
        /// This runs on the finalizer thread unless Dispose suppressed it. Cleanup swallows errors
        /// so that none escape there, where an unhandled one ends the process.
        /// </summary>
        ~_CustomConditionEvents_EventProvider()
        {
            Cleanup();
        }
    }
}
