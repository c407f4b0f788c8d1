/*
 * The event side of _CategoriesPickerEvents_EventProvider. Each event of
 * _CategoriesPickerEvents_Event goes to the provider's add_/remove_ pair. Cleanup is the work of
 * the finalizer, which Dispose runs before suppressing it.
 */
namespace EvviZa
{
    using System;
    using System.Runtime.InteropServices;
    using System.Threading;

    internal sealed partial class _CategoriesPickerEvents_EventProvider
    {
        /// <summary>
        /// Explicit interface implementation, so the events appear only through
        /// _CategoriesPickerEvents_Event. Each += or -= hands the handler straight to the add_ or
        /// remove_ method of the same name, keeping no state here.
        /// </summary>
        event _CategoriesPickerEvents_clickEventHandler _CategoriesPickerEvents_Event.click { add { add_click(value); } remove { remove_click(value); } }
        event _CategoriesPickerEvents_helpEventHandler _CategoriesPickerEvents_Event.help { add { add_help(value); } remove { remove_help(value); } }
        event _CategoriesPickerEvents_moveEventHandler _CategoriesPickerEvents_Event.move { add { add_move(value); } remove { remove_move(value); } }
        event _CategoriesPickerEvents_keyUpEventHandler _CategoriesPickerEvents_Event.keyUp { add { add_keyUp(value); } remove { remove_keyUp(value); } }
        event _CategoriesPickerEvents_paintEventHandler _CategoriesPickerEvents_Event.paint { add { add_paint(value); } remove { remove_paint(value); } }
        event _CategoriesPickerEvents_keyDownEventHandler _CategoriesPickerEvents_Event.keyDown { add { add_keyDown(value); } remove { remove_keyDown(value); } }
        event _CategoriesPickerEvents_doubleClickEventHandler _CategoriesPickerEvents_Event.doubleClick { add { add_doubleClick(value); } remove { remove_doubleClick(value); } }
        event _CategoriesPickerEvents_layoutEventHandler _CategoriesPickerEvents_Event.layout { add { add_layout(value); } remove { remove_layout(value); } }
        event _CategoriesPickerEvents_mouseDownEventHandler _CategoriesPickerEvents_Event.mouseDown { add { add_mouseDown(value); } remove { remove_mouseDown(value); } }
        event _CategoriesPickerEvents_mouseMoveEventHandler _CategoriesPickerEvents_Event.mouseMove { add { add_mouseMove(value); } remove { remove_mouseMove(value); } }
        event _CategoriesPickerEvents_keyPressEventHandler _CategoriesPickerEvents_Event.keyPress { add { add_keyPress(value); } remove { remove_keyPress(value); } }
        event _CategoriesPickerEvents_resizeEventHandler _CategoriesPickerEvents_Event.resize { add { add_resize(value); } remove { remove_resize(value); } }
        event _CategoriesPickerEvents_mouseEnterEventHandler _CategoriesPickerEvents_Event.mouseEnter { add { add_mouseEnter(value); } remove { remove_mouseEnter(value); } }
        event _CategoriesPickerEvents_mouseLeaveEventHandler _CategoriesPickerEvents_Event.mouseLeave { add { add_mouseLeave(value); } remove { remove_mouseLeave(value); } }
        event _CategoriesPickerEvents_mouseWheelEventHandler _CategoriesPickerEvents_Event.mouseWheel { add { add_mouseWheel(value); } remove { remove_mouseWheel(value); } }
        event _CategoriesPickerEvents_mouseUpEventHandler _CategoriesPickerEvents_Event.mouseUp { add { add_mouseUp(value); } remove { remove_mouseUp(value); } }

        /// <summary>
        /// What the finalizer does, and Dispose before it suppresses finalization: under the lock,
        /// unadvises every sink still listed and releases the connection point. Errors are ignored, as
        /// the COM object may already be gone.
        /// </summary>
        private void Cleanup()
        {
            // This locks the provider object itself; entering before the try means the finally
            // only exits a lock this call holds.
            Monitor.Enter(this);
            try
            {
                // If no connection point is set, the loop and the release are both skipped, so the
                // sink list is never touched.
                if (m_ConnectionPoint != null)
                {
                    // The count is read once before the loop. For example, with three helpers,
                    // indexes 0, 1 and 2 are unadvised in that order.
                    int count = m_aEventSinkHelpers.Count;
                    for (int i = 0; i < count; i++)
                    {
                        // An exception from this cast or from Unadvise goes to the empty catch.
                        // Any later sinks stay advised, and ReleaseComObject is not reached.
                        _CategoriesPickerEvents_SinkHelper sinkHelper = (_CategoriesPickerEvents_SinkHelper)m_aEventSinkHelpers[i];
                        // The cookie held by the helper names the advise being undone; the helper
                        // stays in the list afterwards.
                        m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                    }
                    // The release follows the loop, so the connection point remains usable for
                    // each Unadvise call.
                    Marshal.ReleaseComObject(m_ConnectionPoint);
                }
            }
            catch (Exception)
            {
            }
            finally
            {
                // Exiting here frees the lock on both the normal path and after a swallowed error,
                // so no later caller locking this provider is left waiting.
                Monitor.Exit(this);
            }
        }

        /// <summary>
        /// This runs on the finalizer thread unless Dispose suppressed it. Cleanup must not throw
        /// there, since an unhandled exception on that thread ends the process.
        /// </summary>
        ~_CategoriesPickerEvents_EventProvider()
        {
            Cleanup();
        }
    }
}
