/*
 * The event side of _JPreviewPanelEvents_EventProvider. Each event of _JPreviewPanelEvents_Event
 * goes to the provider's add_/remove_ pair. Cleanup is the work of the finalizer, which Dispose
 * runs before suppressing it.
 */
namespace EvviZa
{
    using System;
    using System.Runtime.InteropServices;
    using System.Threading;

    internal sealed partial class _JPreviewPanelEvents_EventProvider
    {
        /// <summary>
        /// Explicit implementations, so these events are reachable only through a
        /// _JPreviewPanelEvents_Event reference, the one ComEventInterface routes to; each accessor
        /// hands the handler on unchanged, and all work for it happens in the add_ or remove_
        /// method it calls.
        /// </summary>
        event _JPreviewPanelEvents_clickEventHandler _JPreviewPanelEvents_Event.click { add { add_click(value); } remove { remove_click(value); } }
        event _JPreviewPanelEvents_helpEventHandler _JPreviewPanelEvents_Event.help { add { add_help(value); } remove { remove_help(value); } }
        event _JPreviewPanelEvents_moveEventHandler _JPreviewPanelEvents_Event.move { add { add_move(value); } remove { remove_move(value); } }
        event _JPreviewPanelEvents_keyUpEventHandler _JPreviewPanelEvents_Event.keyUp { add { add_keyUp(value); } remove { remove_keyUp(value); } }
        event _JPreviewPanelEvents_paintEventHandler _JPreviewPanelEvents_Event.paint { add { add_paint(value); } remove { remove_paint(value); } }
        event _JPreviewPanelEvents_keyDownEventHandler _JPreviewPanelEvents_Event.keyDown { add { add_keyDown(value); } remove { remove_keyDown(value); } }
        event _JPreviewPanelEvents_doubleClickEventHandler _JPreviewPanelEvents_Event.doubleClick { add { add_doubleClick(value); } remove { remove_doubleClick(value); } }
        event _JPreviewPanelEvents_layoutEventHandler _JPreviewPanelEvents_Event.layout { add { add_layout(value); } remove { remove_layout(value); } }
        event _JPreviewPanelEvents_mouseDownEventHandler _JPreviewPanelEvents_Event.mouseDown { add { add_mouseDown(value); } remove { remove_mouseDown(value); } }
        event _JPreviewPanelEvents_mouseMoveEventHandler _JPreviewPanelEvents_Event.mouseMove { add { add_mouseMove(value); } remove { remove_mouseMove(value); } }
        event _JPreviewPanelEvents_keyPressEventHandler _JPreviewPanelEvents_Event.keyPress { add { add_keyPress(value); } remove { remove_keyPress(value); } }
        event _JPreviewPanelEvents_resizeEventHandler _JPreviewPanelEvents_Event.resize { add { add_resize(value); } remove { remove_resize(value); } }
        event _JPreviewPanelEvents_mouseEnterEventHandler _JPreviewPanelEvents_Event.mouseEnter { add { add_mouseEnter(value); } remove { remove_mouseEnter(value); } }
        event _JPreviewPanelEvents_mouseLeaveEventHandler _JPreviewPanelEvents_Event.mouseLeave { add { add_mouseLeave(value); } remove { remove_mouseLeave(value); } }
        event _JPreviewPanelEvents_mouseWheelEventHandler _JPreviewPanelEvents_Event.mouseWheel { add { add_mouseWheel(value); } remove { remove_mouseWheel(value); } }
        event _JPreviewPanelEvents_mouseUpEventHandler _JPreviewPanelEvents_Event.mouseUp { add { add_mouseUp(value); } remove { remove_mouseUp(value); } }

        /// <summary>
        /// What the finalizer does, and Dispose before it suppresses finalization: under the lock,
        /// unadvises every sink still listed and releases the connection point. Errors are ignored, as
        /// the COM object may already be gone.
        /// </summary>
        private void Cleanup()
        {
            // Enter sits before the try, so the finally only calls Exit once the lock is held;
            // locking on the instance itself serializes this block with any other code that locks
            // this provider.
            Monitor.Enter(this);
            try
            {
                // With no connection point held there is nothing to unadvise or release, so only
                // the lock is taken and dropped.
                if (m_ConnectionPoint != null)
                {
                    // Every listed sink is unadvised by index. If a cast or an Unadvise throws,
                    // the loop stops there, the catch below swallows the error, and
                    // ReleaseComObject is not reached.
                    int count = m_aEventSinkHelpers.Count;
                    for (int i = 0; i < count; i++)
                    {
                        _JPreviewPanelEvents_SinkHelper sinkHelper = (_JPreviewPanelEvents_SinkHelper)m_aEventSinkHelpers[i];
                        // Unadvise identifies the connection by its cookie, so each helper must
                        // hold the value its Advise call returned.
                        m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                    }
                    // Runs only after every sink has been unadvised, dropping this provider's
                    // reference on the connection point's runtime callable wrapper.
                    Marshal.ReleaseComObject(m_ConnectionPoint);
                }
            }
            catch (Exception)
            {
            }
            finally
            {
                // Runs whether or not an error was swallowed, so the lock is never left held.
                Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Runs on the finalizer thread when the provider is collected without Dispose, and takes
        /// the same lock from there.
        /// </summary>
        ~_JPreviewPanelEvents_EventProvider()
        {
            Cleanup();
        }
    }
}
