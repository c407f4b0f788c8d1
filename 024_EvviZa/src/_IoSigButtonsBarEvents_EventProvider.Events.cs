/*
 * The event side of _IoSigButtonsBarEvents_EventProvider. Each event of
 * _IoSigButtonsBarEvents_Event goes to the provider's add_/remove_ pair. Cleanup is the work of
 * the finalizer, which Dispose runs before suppressing it.
 */
namespace EvviZa
{
    using System;
    using System.Runtime.InteropServices;
    using System.Threading;

    internal sealed partial class _IoSigButtonsBarEvents_EventProvider
    {
        /// <summary>
        /// Connects the _IoSigButtonsBarEvents_Event interface to the provider: each event's add
        /// accessor calls the provider's add_ method with the delegate, and each remove accessor
        /// calls the remove_ method. The events are explicit interface implementations, reachable
        /// only through a reference of the interface type rather than as members of the provider.
        /// When the provider is finalized, Cleanup locks the instance, unadvises every sink helper
        /// in m_aEventSinkHelpers by its cookie on m_ConnectionPoint, and only then releases that
        /// connection point.
        /// </summary>
        event _IoSigButtonsBarEvents_clickEventHandler _IoSigButtonsBarEvents_Event.click { add { add_click(value); } remove { remove_click(value); } }
        event _IoSigButtonsBarEvents_OkEventHandler _IoSigButtonsBarEvents_Event.Ok { add { add_Ok(value); } remove { remove_Ok(value); } }
        event _IoSigButtonsBarEvents_BackEventHandler _IoSigButtonsBarEvents_Event.Back { add { add_Back(value); } remove { remove_Back(value); } }
        event _IoSigButtonsBarEvents_helpEventHandler _IoSigButtonsBarEvents_Event.help { add { add_help(value); } remove { remove_help(value); } }
        event _IoSigButtonsBarEvents_moveEventHandler _IoSigButtonsBarEvents_Event.move { add { add_move(value); } remove { remove_move(value); } }
        event _IoSigButtonsBarEvents_keyUpEventHandler _IoSigButtonsBarEvents_Event.keyUp { add { add_keyUp(value); } remove { remove_keyUp(value); } }
        event _IoSigButtonsBarEvents_paintEventHandler _IoSigButtonsBarEvents_Event.paint { add { add_paint(value); } remove { remove_paint(value); } }
        event _IoSigButtonsBarEvents_keyDownEventHandler _IoSigButtonsBarEvents_Event.keyDown { add { add_keyDown(value); } remove { remove_keyDown(value); } }
        event _IoSigButtonsBarEvents_CancelEventHandler _IoSigButtonsBarEvents_Event.Cancel { add { add_Cancel(value); } remove { remove_Cancel(value); } }
        event _IoSigButtonsBarEvents_doubleClickEventHandler _IoSigButtonsBarEvents_Event.doubleClick { add { add_doubleClick(value); } remove { remove_doubleClick(value); } }
        event _IoSigButtonsBarEvents_layoutEventHandler _IoSigButtonsBarEvents_Event.layout { add { add_layout(value); } remove { remove_layout(value); } }
        event _IoSigButtonsBarEvents_mouseDownEventHandler _IoSigButtonsBarEvents_Event.mouseDown { add { add_mouseDown(value); } remove { remove_mouseDown(value); } }
        event _IoSigButtonsBarEvents_mouseMoveEventHandler _IoSigButtonsBarEvents_Event.mouseMove { add { add_mouseMove(value); } remove { remove_mouseMove(value); } }
        event _IoSigButtonsBarEvents_keyPressEventHandler _IoSigButtonsBarEvents_Event.keyPress { add { add_keyPress(value); } remove { remove_keyPress(value); } }
        event _IoSigButtonsBarEvents_resizeEventHandler _IoSigButtonsBarEvents_Event.resize { add { add_resize(value); } remove { remove_resize(value); } }
        event _IoSigButtonsBarEvents_mouseEnterEventHandler _IoSigButtonsBarEvents_Event.mouseEnter { add { add_mouseEnter(value); } remove { remove_mouseEnter(value); } }
        event _IoSigButtonsBarEvents_mouseLeaveEventHandler _IoSigButtonsBarEvents_Event.mouseLeave { add { add_mouseLeave(value); } remove { remove_mouseLeave(value); } }
        event _IoSigButtonsBarEvents_mouseWheelEventHandler _IoSigButtonsBarEvents_Event.mouseWheel { add { add_mouseWheel(value); } remove { remove_mouseWheel(value); } }
        event _IoSigButtonsBarEvents_mouseUpEventHandler _IoSigButtonsBarEvents_Event.mouseUp { add { add_mouseUp(value); } remove { remove_mouseUp(value); } }

        /// <summary>
        /// What the finalizer does, and Dispose before it suppresses finalization: under the lock,
        /// unadvises every sink still listed and releases the connection point. Errors are ignored, as
        /// the COM object may already be gone.
        /// </summary>
        private void Cleanup()
        {
            // Monitor.Enter precedes the try on purpose: if Enter itself failed, the finally would
            // otherwise call Exit on a lock never taken; code elsewhere locking this instance is
            // held off for the whole teardown.
            Monitor.Enter(this);
            try
            {
                // Nothing is unadvised or released while m_ConnectionPoint is null; the method
                // then just acquires and releases the lock.
                if (m_ConnectionPoint != null)
                {
                    // The list length is read a single time; four listed helpers mean i = 0
                    // through 3 and four Unadvise calls, each passing one helper's cookie, and an
                    // empty list means no calls but the release still happens.
                    int count = m_aEventSinkHelpers.Count;
                    for (int i = 0; i < count; i++)
                    {
                        // Should the cast fail or Unadvise throw, the empty catch takes over, so
                        // helpers after this index keep their connections and the release below is
                        // skipped.
                        _IoSigButtonsBarEvents_SinkHelper sinkHelper = (_IoSigButtonsBarEvents_SinkHelper)m_aEventSinkHelpers[i];
                        m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                    }
                    // Must follow the loop, since every Unadvise goes through this same wrapper
                    // and a released wrapper cannot be called.
                    Marshal.ReleaseComObject(m_ConnectionPoint);
                }
            }
            catch (Exception)
            {
            }
            finally
            {
                // Runs whether the loop finished or an exception was swallowed, so the instance
                // lock is never left held.
                Monitor.Exit(this);
            }
        }

        ~_IoSigButtonsBarEvents_EventProvider()
        {
            // Finalizers run on the finalizer thread, and the empty catch inside Cleanup keeps the
            // loop's exceptions from escaping there and ending the process.
            Cleanup();
        }
    }
}
