/*
 * The event side of _IoSigPreviousChoicesEvents_EventProvider. Each event of
 * _IoSigPreviousChoicesEvents_Event goes to the provider's add_/remove_ pair. Cleanup is the work
 * of the finalizer, which Dispose runs before suppressing it.
 */
namespace EvviZa
{
    using System;
    using System.Runtime.InteropServices;
    using System.Threading;

    internal sealed partial class _IoSigPreviousChoicesEvents_EventProvider
    {
        /// <summary>
        /// Maps each event of _IoSigPreviousChoicesEvents_Event onto the provider's add_ and
        /// remove_ methods, so a += or -= through the interface passes its delegate straight to
        /// them, and detaches from the COM object when the provider is finalized. The events are
        /// explicit interface implementations, visible only through a reference typed as the
        /// interface. The events not found in the other event interfaces, such as PageLoaded,
        /// CategoryClick and RequestResize, are forwarded exactly like the common ones. Cleanup
        /// reads m_ConnectionPoint and m_aEventSinkHelpers while holding a lock on the instance.
        /// </summary>
        event _IoSigPreviousChoicesEvents_clickEventHandler _IoSigPreviousChoicesEvents_Event.click { add { add_click(value); } remove { remove_click(value); } }
        event _IoSigPreviousChoicesEvents_helpEventHandler _IoSigPreviousChoicesEvents_Event.help { add { add_help(value); } remove { remove_help(value); } }
        event _IoSigPreviousChoicesEvents_moveEventHandler _IoSigPreviousChoicesEvents_Event.move { add { add_move(value); } remove { remove_move(value); } }
        event _IoSigPreviousChoicesEvents_keyUpEventHandler _IoSigPreviousChoicesEvents_Event.keyUp { add { add_keyUp(value); } remove { remove_keyUp(value); } }
        event _IoSigPreviousChoicesEvents_PageLoadedEventHandler _IoSigPreviousChoicesEvents_Event.PageLoaded { add { add_PageLoaded(value); } remove { remove_PageLoaded(value); } }
        event _IoSigPreviousChoicesEvents_paintEventHandler _IoSigPreviousChoicesEvents_Event.paint { add { add_paint(value); } remove { remove_paint(value); } }
        event _IoSigPreviousChoicesEvents_CategoryClickEventHandler _IoSigPreviousChoicesEvents_Event.CategoryClick { add { add_CategoryClick(value); } remove { remove_CategoryClick(value); } }
        event _IoSigPreviousChoicesEvents_keyDownEventHandler _IoSigPreviousChoicesEvents_Event.keyDown { add { add_keyDown(value); } remove { remove_keyDown(value); } }
        event _IoSigPreviousChoicesEvents_doubleClickEventHandler _IoSigPreviousChoicesEvents_Event.doubleClick { add { add_doubleClick(value); } remove { remove_doubleClick(value); } }
        event _IoSigPreviousChoicesEvents_RequestResizeEventHandler _IoSigPreviousChoicesEvents_Event.RequestResize { add { add_RequestResize(value); } remove { remove_RequestResize(value); } }
        event _IoSigPreviousChoicesEvents_layoutEventHandler _IoSigPreviousChoicesEvents_Event.layout { add { add_layout(value); } remove { remove_layout(value); } }
        event _IoSigPreviousChoicesEvents_mouseDownEventHandler _IoSigPreviousChoicesEvents_Event.mouseDown { add { add_mouseDown(value); } remove { remove_mouseDown(value); } }
        event _IoSigPreviousChoicesEvents_mouseMoveEventHandler _IoSigPreviousChoicesEvents_Event.mouseMove { add { add_mouseMove(value); } remove { remove_mouseMove(value); } }
        event _IoSigPreviousChoicesEvents_keyPressEventHandler _IoSigPreviousChoicesEvents_Event.keyPress { add { add_keyPress(value); } remove { remove_keyPress(value); } }
        event _IoSigPreviousChoicesEvents_resizeEventHandler _IoSigPreviousChoicesEvents_Event.resize { add { add_resize(value); } remove { remove_resize(value); } }
        event _IoSigPreviousChoicesEvents_mouseEnterEventHandler _IoSigPreviousChoicesEvents_Event.mouseEnter { add { add_mouseEnter(value); } remove { remove_mouseEnter(value); } }
        event _IoSigPreviousChoicesEvents_mouseLeaveEventHandler _IoSigPreviousChoicesEvents_Event.mouseLeave { add { add_mouseLeave(value); } remove { remove_mouseLeave(value); } }
        event _IoSigPreviousChoicesEvents_mouseWheelEventHandler _IoSigPreviousChoicesEvents_Event.mouseWheel { add { add_mouseWheel(value); } remove { remove_mouseWheel(value); } }
        event _IoSigPreviousChoicesEvents_mouseUpEventHandler _IoSigPreviousChoicesEvents_Event.mouseUp { add { add_mouseUp(value); } remove { remove_mouseUp(value); } }

        /// <summary>
        /// What the finalizer does, and Dispose before it suppresses finalization: under the lock,
        /// unadvises every sink still listed and releases the connection point. Errors are ignored, as
        /// the COM object may already be gone.
        /// </summary>
        private void Cleanup()
        {
            // Enter comes before the try, so the finally never calls Exit for a lock this thread
            // failed to take; any other code locking this instance blocks until teardown ends.
            Monitor.Enter(this);
            try
            {
                // If no connection point is held, the sink list is ignored entirely and only the
                // lock is taken and released.
                if (m_ConnectionPoint != null)
                {
                    // The count is fixed before looping: with five helpers, i goes 0 to 4 and
                    // Unadvise runs five times, once per helper cookie, while an empty list runs
                    // the loop zero times and goes straight to the release.
                    int count = m_aEventSinkHelpers.Count;
                    for (int i = 0; i < count; i++)
                    {
                        // Any cast failure here, or exception from Unadvise, is caught by the
                        // empty catch, so the helpers after this one remain advised and
                        // ReleaseComObject is skipped.
                        _IoSigPreviousChoicesEvents_SinkHelper sinkHelper = (_IoSigPreviousChoicesEvents_SinkHelper)m_aEventSinkHelpers[i];
                        m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                    }
                    // Release has to follow the loop, as every Unadvise is a call on this wrapper
                    // and a released wrapper cannot be called.
                    Marshal.ReleaseComObject(m_ConnectionPoint);
                }
            }
            catch (Exception)
            {
            }
            finally
            {
                // Always reached, whether the loop completed or an exception was swallowed, so the
                // instance lock cannot stay held after Cleanup.
                Monitor.Exit(this);
            }
        }

        ~_IoSigPreviousChoicesEvents_EventProvider()
        {
            // Runs on the finalizer thread; the empty catch in Cleanup stops exceptions from the
            // loop escaping here, where an unhandled one would terminate the process.
            Cleanup();
        }
    }
}
