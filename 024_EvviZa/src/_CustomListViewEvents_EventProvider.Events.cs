/*
 * The event side of _CustomListViewEvents_EventProvider. Each event of _CustomListViewEvents_Event
 * goes to the provider's add_/remove_ pair. Cleanup is the work of the finalizer, which Dispose
 * runs before suppressing it.
 */
namespace EvviZa
{
    using System;
    using System.Runtime.InteropServices;
    using System.Threading;

    internal sealed partial class _CustomListViewEvents_EventProvider
    {
        /// <summary>
        /// Explicit implementation makes these events visible only through
        /// _CustomListViewEvents_Event. Each accessor hands the delegate straight to its add_ or
        /// remove_ counterpart, with nothing checked or stored here.
        /// </summary>
        event _CustomListViewEvents_clickEventHandler _CustomListViewEvents_Event.click { add { add_click(value); } remove { remove_click(value); } }
        event _CustomListViewEvents_helpEventHandler _CustomListViewEvents_Event.help { add { add_help(value); } remove { remove_help(value); } }
        event _CustomListViewEvents_moveEventHandler _CustomListViewEvents_Event.move { add { add_move(value); } remove { remove_move(value); } }
        event _CustomListViewEvents_keyUpEventHandler _CustomListViewEvents_Event.keyUp { add { add_keyUp(value); } remove { remove_keyUp(value); } }
        event _CustomListViewEvents_paintEventHandler _CustomListViewEvents_Event.paint { add { add_paint(value); } remove { remove_paint(value); } }
        event _CustomListViewEvents_keyDownEventHandler _CustomListViewEvents_Event.keyDown { add { add_keyDown(value); } remove { remove_keyDown(value); } }
        /// <summary>
        /// RightClick, like SelectItem further down, belongs to the list view alone, yet it is
        /// wired the same way as the shared events.
        /// </summary>
        event _CustomListViewEvents_RightClickEventHandler _CustomListViewEvents_Event.RightClick { add { add_RightClick(value); } remove { remove_RightClick(value); } }
        event _CustomListViewEvents_doubleClickEventHandler _CustomListViewEvents_Event.doubleClick { add { add_doubleClick(value); } remove { remove_doubleClick(value); } }
        event _CustomListViewEvents_layoutEventHandler _CustomListViewEvents_Event.layout { add { add_layout(value); } remove { remove_layout(value); } }
        event _CustomListViewEvents_mouseDownEventHandler _CustomListViewEvents_Event.mouseDown { add { add_mouseDown(value); } remove { remove_mouseDown(value); } }
        event _CustomListViewEvents_mouseMoveEventHandler _CustomListViewEvents_Event.mouseMove { add { add_mouseMove(value); } remove { remove_mouseMove(value); } }
        event _CustomListViewEvents_keyPressEventHandler _CustomListViewEvents_Event.keyPress { add { add_keyPress(value); } remove { remove_keyPress(value); } }
        event _CustomListViewEvents_resizeEventHandler _CustomListViewEvents_Event.resize { add { add_resize(value); } remove { remove_resize(value); } }
        event _CustomListViewEvents_mouseEnterEventHandler _CustomListViewEvents_Event.mouseEnter { add { add_mouseEnter(value); } remove { remove_mouseEnter(value); } }
        event _CustomListViewEvents_mouseLeaveEventHandler _CustomListViewEvents_Event.mouseLeave { add { add_mouseLeave(value); } remove { remove_mouseLeave(value); } }
        event _CustomListViewEvents_mouseWheelEventHandler _CustomListViewEvents_Event.mouseWheel { add { add_mouseWheel(value); } remove { remove_mouseWheel(value); } }
        event _CustomListViewEvents_SelectItemEventHandler _CustomListViewEvents_Event.SelectItem { add { add_SelectItem(value); } remove { remove_SelectItem(value); } }
        /// <summary>
        /// mouseUp is the eighteenth event. Adding a callback to the interface needs a matching
        /// line here, or the explicit implementation will not compile.
        /// </summary>
        event _CustomListViewEvents_mouseUpEventHandler _CustomListViewEvents_Event.mouseUp { add { add_mouseUp(value); } remove { remove_mouseUp(value); } }

        /// <summary>
        /// What the finalizer does, and Dispose before it suppresses finalization: under the lock,
        /// unadvises every sink still listed and releases the connection point. Errors are ignored, as
        /// the COM object may already be gone.
        /// </summary>
        private void Cleanup()
        {
            // The lock is the provider instance, held for the whole cleanup, including the COM
            // calls.
            Monitor.Enter(this);
            try
            {
                // Cleanup is skipped when no connection point is held. The loop assumes the helper
                // list is non-null whenever the connection point is.
                if (m_ConnectionPoint != null)
                {
                    // Count is read once; nothing in the loop adds or removes helpers, so the
                    // bound stays valid.
                    int count = m_aEventSinkHelpers.Count;
                    for (int i = 0; i < count; i++)
                    {
                        _CustomListViewEvents_SinkHelper sinkHelper = (_CustomListViewEvents_SinkHelper)m_aEventSinkHelpers[i];
                        // The cookies come from the Advise that registered each helper. An
                        // exception here skips the remaining helpers and the release, and the
                        // empty catch hides it.
                        m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                    }
                    // Releases the wrapper's reference without clearing m_ConnectionPoint or the
                    // helper list.
                    Marshal.ReleaseComObject(m_ConnectionPoint);
                }
            }
            catch (Exception)
            {
            }
            finally
            {
                // This always runs, since the catch swallows every exception and the finally
                // follows it.
                Monitor.Exit(this);
            }
        }

        /// <summary>
        /// The finalizer only calls Cleanup, so it contends for the same lock as any other holder
        /// of this instance.
        /// </summary>
        ~_CustomListViewEvents_EventProvider()
        {
            Cleanup();
        }
    }
}
