/*
 * The event side of _IoSigIconManagerEvents_EventProvider. Each event of
 * _IoSigIconManagerEvents_Event goes to the provider's add_/remove_ pair. Cleanup is the work of
 * the finalizer, which Dispose runs before suppressing it.
 */
namespace EvviZa
{
    using System;
    using System.Runtime.InteropServices;
    using System.Threading;

    internal sealed partial class _IoSigIconManagerEvents_EventProvider
    {
        /// <summary>
        /// Routes every += and -= made through _IoSigIconManagerEvents_Event to the provider's
        /// matching add_ or remove_ method with the same delegate, and tears down the connection
        /// point advice at finalization. Each event is an explicit interface implementation, so it
        /// is not a public member of the provider and is reachable only through the interface.
        /// Cleanup shares the m_ConnectionPoint and m_aEventSinkHelpers fields and locks the
        /// instance for as long as it works on them.
        /// </summary>
        event _IoSigIconManagerEvents_clickEventHandler _IoSigIconManagerEvents_Event.click { add { add_click(value); } remove { remove_click(value); } }
        event _IoSigIconManagerEvents_helpEventHandler _IoSigIconManagerEvents_Event.help { add { add_help(value); } remove { remove_help(value); } }
        event _IoSigIconManagerEvents_moveEventHandler _IoSigIconManagerEvents_Event.move { add { add_move(value); } remove { remove_move(value); } }
        event _IoSigIconManagerEvents_keyUpEventHandler _IoSigIconManagerEvents_Event.keyUp { add { add_keyUp(value); } remove { remove_keyUp(value); } }
        event _IoSigIconManagerEvents_paintEventHandler _IoSigIconManagerEvents_Event.paint { add { add_paint(value); } remove { remove_paint(value); } }
        event _IoSigIconManagerEvents_keyDownEventHandler _IoSigIconManagerEvents_Event.keyDown { add { add_keyDown(value); } remove { remove_keyDown(value); } }
        event _IoSigIconManagerEvents_doubleClickEventHandler _IoSigIconManagerEvents_Event.doubleClick { add { add_doubleClick(value); } remove { remove_doubleClick(value); } }
        event _IoSigIconManagerEvents_layoutEventHandler _IoSigIconManagerEvents_Event.layout { add { add_layout(value); } remove { remove_layout(value); } }
        event _IoSigIconManagerEvents_mouseDownEventHandler _IoSigIconManagerEvents_Event.mouseDown { add { add_mouseDown(value); } remove { remove_mouseDown(value); } }
        event _IoSigIconManagerEvents_mouseMoveEventHandler _IoSigIconManagerEvents_Event.mouseMove { add { add_mouseMove(value); } remove { remove_mouseMove(value); } }
        event _IoSigIconManagerEvents_keyPressEventHandler _IoSigIconManagerEvents_Event.keyPress { add { add_keyPress(value); } remove { remove_keyPress(value); } }
        event _IoSigIconManagerEvents_resizeEventHandler _IoSigIconManagerEvents_Event.resize { add { add_resize(value); } remove { remove_resize(value); } }
        event _IoSigIconManagerEvents_mouseEnterEventHandler _IoSigIconManagerEvents_Event.mouseEnter { add { add_mouseEnter(value); } remove { remove_mouseEnter(value); } }
        event _IoSigIconManagerEvents_mouseLeaveEventHandler _IoSigIconManagerEvents_Event.mouseLeave { add { add_mouseLeave(value); } remove { remove_mouseLeave(value); } }
        event _IoSigIconManagerEvents_mouseWheelEventHandler _IoSigIconManagerEvents_Event.mouseWheel { add { add_mouseWheel(value); } remove { remove_mouseWheel(value); } }
        event _IoSigIconManagerEvents_mouseUpEventHandler _IoSigIconManagerEvents_Event.mouseUp { add { add_mouseUp(value); } remove { remove_mouseUp(value); } }

        /// <summary>
        /// What the finalizer does, and Dispose before it suppresses finalization: under the lock,
        /// unadvises every sink still listed and releases the connection point. Errors are ignored, as
        /// the COM object may already be gone.
        /// </summary>
        private void Cleanup()
        {
            // Entering before the try means Exit in the finally is only reached with the lock
            // already held by this thread.
            Monitor.Enter(this);
            try
            {
                // With a null connection point the helper list is not read, and Cleanup does no
                // more than take and drop the lock.
                if (m_ConnectionPoint != null)
                {
                    // Count is read once, so with one listed helper the loop makes a single
                    // Unadvise call with its cookie; with none it makes no calls and still
                    // releases the connection point.
                    int count = m_aEventSinkHelpers.Count;
                    for (int i = 0; i < count; i++)
                    {
                        // A failed cast or a throwing Unadvise goes to the empty catch, stopping
                        // the loop with later helpers still advised and the release not done.
                        _IoSigIconManagerEvents_SinkHelper sinkHelper = (_IoSigIconManagerEvents_SinkHelper)m_aEventSinkHelpers[i];
                        m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                    }
                    // Placed after the loop because each Unadvise is made through this wrapper,
                    // which cannot be called once released.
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

        ~_IoSigIconManagerEvents_EventProvider()
        {
            // Exceptions from the loop never leave Cleanup, which keeps them from escaping the
            // finalizer thread and ending the process.
            Cleanup();
        }
    }
}
