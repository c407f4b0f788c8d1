/*
 * The event side of _RevisionPreviewEvents_EventProvider. Each event of
 * _RevisionPreviewEvents_Event goes to the provider's add_/remove_ pair. Cleanup is the work of
 * the finalizer, which Dispose runs before suppressing it.
 */
namespace EvviZa
{
    using System;
    using System.Runtime.InteropServices;
    using System.Threading;

    internal sealed partial class _RevisionPreviewEvents_EventProvider
    {
        /// <summary>
        /// Each event is implemented explicitly, so handlers can be attached only through a
        /// _RevisionPreviewEvents_Event reference; the provider's own add_/remove_ methods do the
        /// sink work, and each line here follows the same pattern.
        /// </summary>
        event _RevisionPreviewEvents_clickEventHandler _RevisionPreviewEvents_Event.click { add { add_click(value); } remove { remove_click(value); } }
        event _RevisionPreviewEvents_helpEventHandler _RevisionPreviewEvents_Event.help { add { add_help(value); } remove { remove_help(value); } }
        event _RevisionPreviewEvents_moveEventHandler _RevisionPreviewEvents_Event.move { add { add_move(value); } remove { remove_move(value); } }
        event _RevisionPreviewEvents_keyUpEventHandler _RevisionPreviewEvents_Event.keyUp { add { add_keyUp(value); } remove { remove_keyUp(value); } }
        event _RevisionPreviewEvents_paintEventHandler _RevisionPreviewEvents_Event.paint { add { add_paint(value); } remove { remove_paint(value); } }
        event _RevisionPreviewEvents_keyDownEventHandler _RevisionPreviewEvents_Event.keyDown { add { add_keyDown(value); } remove { remove_keyDown(value); } }
        event _RevisionPreviewEvents_doubleClickEventHandler _RevisionPreviewEvents_Event.doubleClick { add { add_doubleClick(value); } remove { remove_doubleClick(value); } }
        event _RevisionPreviewEvents_layoutEventHandler _RevisionPreviewEvents_Event.layout { add { add_layout(value); } remove { remove_layout(value); } }
        event _RevisionPreviewEvents_mouseDownEventHandler _RevisionPreviewEvents_Event.mouseDown { add { add_mouseDown(value); } remove { remove_mouseDown(value); } }
        event _RevisionPreviewEvents_mouseMoveEventHandler _RevisionPreviewEvents_Event.mouseMove { add { add_mouseMove(value); } remove { remove_mouseMove(value); } }
        event _RevisionPreviewEvents_keyPressEventHandler _RevisionPreviewEvents_Event.keyPress { add { add_keyPress(value); } remove { remove_keyPress(value); } }
        event _RevisionPreviewEvents_resizeEventHandler _RevisionPreviewEvents_Event.resize { add { add_resize(value); } remove { remove_resize(value); } }
        event _RevisionPreviewEvents_mouseEnterEventHandler _RevisionPreviewEvents_Event.mouseEnter { add { add_mouseEnter(value); } remove { remove_mouseEnter(value); } }
        event _RevisionPreviewEvents_mouseLeaveEventHandler _RevisionPreviewEvents_Event.mouseLeave { add { add_mouseLeave(value); } remove { remove_mouseLeave(value); } }
        event _RevisionPreviewEvents_mouseWheelEventHandler _RevisionPreviewEvents_Event.mouseWheel { add { add_mouseWheel(value); } remove { remove_mouseWheel(value); } }
        event _RevisionPreviewEvents_mouseUpEventHandler _RevisionPreviewEvents_Event.mouseUp { add { add_mouseUp(value); } remove { remove_mouseUp(value); } }

        /// <summary>
        /// What the finalizer does, and Dispose before it suppresses finalization: under the lock,
        /// unadvises every sink still listed and releases the connection point. Errors are ignored, as
        /// the COM object may already be gone.
        /// </summary>
        private void Cleanup()
        {
            // Enter comes before the try, so the finally's Exit runs only once the lock is
            // actually held.
            Monitor.Enter(this);
            try
            {
                // With no connection point there is nothing to unadvise or release, and the method
                // only releases the lock.
                if (m_ConnectionPoint != null)
                {
                    // The count is read once, as the loop itself never adds or removes entries.
                    int count = m_aEventSinkHelpers.Count;
                    for (int i = 0; i < count; i++)
                    {
                        // The list holds plain objects, so each entry is cast back to its sink
                        // helper to reach its cookie.
                        _RevisionPreviewEvents_SinkHelper sinkHelper = (_RevisionPreviewEvents_SinkHelper)m_aEventSinkHelpers[i];
                        // The cookie is the value Advise returned for this sink; an exception here
                        // ends the loop, so later sinks stay advised and the release below is
                        // skipped.
                        m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                    }
                    // Drops the runtime callable wrapper's reference to the connection point after
                    // all listed sinks are unadvised.
                    Marshal.ReleaseComObject(m_ConnectionPoint);
                }
            }
            catch (Exception)
            {
            }
            finally
            {
                // Runs on every path, including after an exception swallowed by the empty catch,
                // so the lock never stays held.
                Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Runs on the garbage collector's finalizer thread at a time the GC chooses, which is why
        /// Cleanup takes the lock.
        /// </summary>
        ~_RevisionPreviewEvents_EventProvider()
        {
            Cleanup();
        }
    }
}
