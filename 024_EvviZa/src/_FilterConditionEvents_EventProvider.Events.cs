/*
 * The event side of _FilterConditionEvents_EventProvider. Each event of
 * _FilterConditionEvents_Event goes to the provider's add_/remove_ pair. Cleanup is the work of
 * the finalizer, which Dispose runs before suppressing it.
 */
namespace EvviZa
{
    using System;
    using System.Runtime.InteropServices;
    using System.Threading;

    internal sealed partial class _FilterConditionEvents_EventProvider
    {
        /// <summary>
        /// Forwards subscriptions and unsubscriptions made through _FilterConditionEvents_Event to
        /// the provider's matching add_ and remove_ methods, handing over the delegate as given,
        /// and detaches from the COM object's connection point at finalization. Because each event
        /// is an explicit interface implementation, it is only visible through a reference of that
        /// interface type. Cleanup uses two shared fields, m_ConnectionPoint and
        /// m_aEventSinkHelpers, under a lock on the provider instance.
        /// </summary>
        event _FilterConditionEvents_clickEventHandler _FilterConditionEvents_Event.click { add { add_click(value); } remove { remove_click(value); } }
        event _FilterConditionEvents_helpEventHandler _FilterConditionEvents_Event.help { add { add_help(value); } remove { remove_help(value); } }
        event _FilterConditionEvents_moveEventHandler _FilterConditionEvents_Event.move { add { add_move(value); } remove { remove_move(value); } }
        event _FilterConditionEvents_keyUpEventHandler _FilterConditionEvents_Event.keyUp { add { add_keyUp(value); } remove { remove_keyUp(value); } }
        event _FilterConditionEvents_paintEventHandler _FilterConditionEvents_Event.paint { add { add_paint(value); } remove { remove_paint(value); } }
        event _FilterConditionEvents_keyDownEventHandler _FilterConditionEvents_Event.keyDown { add { add_keyDown(value); } remove { remove_keyDown(value); } }
        event _FilterConditionEvents_doubleClickEventHandler _FilterConditionEvents_Event.doubleClick { add { add_doubleClick(value); } remove { remove_doubleClick(value); } }
        event _FilterConditionEvents_layoutEventHandler _FilterConditionEvents_Event.layout { add { add_layout(value); } remove { remove_layout(value); } }
        event _FilterConditionEvents_mouseDownEventHandler _FilterConditionEvents_Event.mouseDown { add { add_mouseDown(value); } remove { remove_mouseDown(value); } }
        event _FilterConditionEvents_mouseMoveEventHandler _FilterConditionEvents_Event.mouseMove { add { add_mouseMove(value); } remove { remove_mouseMove(value); } }
        event _FilterConditionEvents_keyPressEventHandler _FilterConditionEvents_Event.keyPress { add { add_keyPress(value); } remove { remove_keyPress(value); } }
        /// <summary>
        /// An event may be named remove because remove is only a contextual keyword inside an event
        /// accessor; it forwards to add_remove and remove_remove like every other event here.
        /// </summary>
        event _FilterConditionEvents_removeEventHandler _FilterConditionEvents_Event.remove { add { add_remove(value); } remove { remove_remove(value); } }
        event _FilterConditionEvents_resizeEventHandler _FilterConditionEvents_Event.resize { add { add_resize(value); } remove { remove_resize(value); } }
        event _FilterConditionEvents_mouseEnterEventHandler _FilterConditionEvents_Event.mouseEnter { add { add_mouseEnter(value); } remove { remove_mouseEnter(value); } }
        event _FilterConditionEvents_mouseLeaveEventHandler _FilterConditionEvents_Event.mouseLeave { add { add_mouseLeave(value); } remove { remove_mouseLeave(value); } }
        event _FilterConditionEvents_mouseWheelEventHandler _FilterConditionEvents_Event.mouseWheel { add { add_mouseWheel(value); } remove { remove_mouseWheel(value); } }
        event _FilterConditionEvents_mouseUpEventHandler _FilterConditionEvents_Event.mouseUp { add { add_mouseUp(value); } remove { remove_mouseUp(value); } }

        /// <summary>
        /// What the finalizer does, and Dispose before it suppresses finalization: under the lock,
        /// unadvises every sink still listed and releases the connection point. Errors are ignored, as
        /// the COM object may already be gone.
        /// </summary>
        private void Cleanup()
        {
            // The lock is taken before the try, so Exit in the finally only ever runs for a lock
            // this thread holds.
            Monitor.Enter(this);
            try
            {
                // A null connection point means the sink list is left untouched and the method
                // does nothing but lock and unlock.
                if (m_ConnectionPoint != null)
                {
                    // Capturing the count first fixes the loop bounds: two listed helpers give i =
                    // 0 and 1, so two Unadvise calls, each with that helper's cookie; zero helpers
                    // skip straight to the release.
                    int count = m_aEventSinkHelpers.Count;
                    for (int i = 0; i < count; i++)
                    {
                        // An InvalidCastException here, or a failure from Unadvise on the next
                        // line, lands in the empty catch and ends the loop, leaving later cookies
                        // unadvised and the connection point unreleased.
                        _FilterConditionEvents_SinkHelper sinkHelper = (_FilterConditionEvents_SinkHelper)m_aEventSinkHelpers[i];
                        m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                    }
                    // Unadvise is called on this wrapper, so releasing it has to wait until the
                    // loop has finished.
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

        ~_FilterConditionEvents_EventProvider()
        {
            // Any exception from the loop is absorbed inside Cleanup, which matters here because
            // one escaping a finalizer would terminate the process.
            Cleanup();
        }
    }
}
