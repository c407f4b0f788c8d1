/*
 * Relays events from a combo container control to handlers the host application supplies. The
 * control's caller invokes the _CboContainerEvents interface methods on this object, one method
 * per event. Each method forwards its sender and event arguments unchanged to the matching public
 * delegate field. Fields left null make their events silent. The owner, in the same assembly,
 * creates the object, assigns the delegates it needs, and keeps the integer cookie field alongside
 * them.
 */
namespace EvviZa
{
/// <summary>
/// ClassInterfaceType.None exposes no class interface to COM, so COM callers reach this object only
/// through the _CboContainerEvents interface it implements. FHidden marks the type as hidden in the
/// type library.
/// </summary>
[System.Runtime.InteropServices.ClassInterface(System.Runtime.InteropServices.ClassInterfaceType.None)]
    [System.Runtime.InteropServices.TypeLibType(System.Runtime.InteropServices.TypeLibTypeFlags.FHidden)]
    public sealed class _CboContainerEvents_SinkHelper : _CboContainerEvents
    {
        /// <summary>
        /// Each field holds the handler for one event and may be null. The fields are public, so
        /// the owner attaches or swaps a handler by assigning the field directly, with no locking.
        /// A method reads its field at the moment the event arrives.
        /// </summary>
        public _CboContainerEvents_clickEventHandler m_clickDelegate;
        public _CboContainerEvents_helpEventHandler m_helpDelegate;
        public _CboContainerEvents_moveEventHandler m_moveDelegate;
        public _CboContainerEvents_keyUpEventHandler m_keyUpDelegate;
        public _CboContainerEvents_paintEventHandler m_paintDelegate;
        public _CboContainerEvents_keyDownEventHandler m_keyDownDelegate;
        public _CboContainerEvents_doubleClickEventHandler m_doubleClickDelegate;
        public _CboContainerEvents_layoutEventHandler m_layoutDelegate;
        public _CboContainerEvents_mouseDownEventHandler m_mouseDownDelegate;
        public _CboContainerEvents_mouseMoveEventHandler m_mouseMoveDelegate;
        public _CboContainerEvents_keyPressEventHandler m_keyPressDelegate;
        public _CboContainerEvents_resizeEventHandler m_resizeDelegate;
        public _CboContainerEvents_mouseEnterEventHandler m_mouseEnterDelegate;
        public _CboContainerEvents_mouseLeaveEventHandler m_mouseLeaveDelegate;
        public _CboContainerEvents_mouseWheelEventHandler m_mouseWheelDelegate;
        public _CboContainerEvents_mouseUpEventHandler m_mouseUpDelegate;

        /// <summary>
        /// Holds an integer for the owner, starting at 0. Nothing in this class reads it or changes
        /// it after construction.
        /// </summary>
        public int m_dwCookie;

        /// <summary>
        /// Worked case: if only m_clickDelegate is set, click(s, e) calls it with the same s and e,
        /// while doubleClick(s, e) finds a null field and returns without doing anything. Setting
        /// one field never covers another event.
        /// </summary>
        public void click(object sender, object e)
        {
            if (m_clickDelegate != null)
            {
                m_clickDelegate(sender, e);
                return;
            }
        }

        /// <summary>
        /// Help requests are forwarded the same way. A null m_helpDelegate drops them with no
        /// fallback.
        /// </summary>
        public void help(object sender, object e)
        {
            if (m_helpDelegate != null)
            {
                m_helpDelegate(sender, e);
                return;
            }
        }

        public void move(object sender, object e)
        {
            if (m_moveDelegate != null)
            {
                m_moveDelegate(sender, e);
                return;
            }
        }

        public void keyUp(object sender, object e)
        {
            if (m_keyUpDelegate != null)
            {
                m_keyUpDelegate(sender, e);
                return;
            }
        }

        /// <summary>
        /// Paint is forwarded the same way. The arguments arrive as plain objects, so the handler
        /// must cast them to whatever type the control actually passes.
        /// </summary>
        public void paint(object sender, object e)
        {
            if (m_paintDelegate != null)
            {
                m_paintDelegate(sender, e);
                return;
            }
        }

        public void keyDown(object sender, object e)
        {
            if (m_keyDownDelegate != null)
            {
                m_keyDownDelegate(sender, e);
                return;
            }
        }

        public void doubleClick(object sender, object e)
        {
            if (m_doubleClickDelegate != null)
            {
                m_doubleClickDelegate(sender, e);
                return;
            }
        }

        public void layout(object sender, object e)
        {
            if (m_layoutDelegate != null)
            {
                m_layoutDelegate(sender, e);
                return;
            }
        }

        /// <summary>
        /// Each mouse event has its own field. A handler on mouseDown does not see mouseUp,
        /// mouseMove or mouseWheel unless those fields are assigned too.
        /// </summary>
        public void mouseDown(object sender, object e)
        {
            if (m_mouseDownDelegate != null)
            {
                m_mouseDownDelegate(sender, e);
                return;
            }
        }

        public void mouseMove(object sender, object e)
        {
            if (m_mouseMoveDelegate != null)
            {
                m_mouseMoveDelegate(sender, e);
                return;
            }
        }

        public void keyPress(object sender, object e)
        {
            if (m_keyPressDelegate != null)
            {
                m_keyPressDelegate(sender, e);
                return;
            }
        }

        /// <summary>
        /// Resize and layout are separate events with separate fields. Handling one does not handle
        /// the other.
        /// </summary>
        public void resize(object sender, object e)
        {
            if (m_resizeDelegate != null)
            {
                m_resizeDelegate(sender, e);
                return;
            }
        }

        public void mouseEnter(object sender, object e)
        {
            if (m_mouseEnterDelegate != null)
            {
                m_mouseEnterDelegate(sender, e);
                return;
            }
        }

        public void mouseLeave(object sender, object e)
        {
            if (m_mouseLeaveDelegate != null)
            {
                m_mouseLeaveDelegate(sender, e);
                return;
            }
        }

        public void mouseWheel(object sender, object e)
        {
            if (m_mouseWheelDelegate != null)
            {
                m_mouseWheelDelegate(sender, e);
                return;
            }
        }

        /// <summary>
        /// Like every method here, this returns normally whether or not a handler ran. Any
        /// exception thrown by the handler passes straight back to the caller.
        /// </summary>
        public void mouseUp(object sender, object e)
        {
            if (m_mouseUpDelegate != null)
            {
                m_mouseUpDelegate(sender, e);
                return;
            }
        }

        /// <summary>
        /// Internal, so only code in this assembly can create the relay. The constructor starts it
        /// with cookie 0 and every handler null, so no events are forwarded until the owner assigns
        /// delegates.
        /// </summary>
        internal _CboContainerEvents_SinkHelper()
        {
            m_dwCookie = 0;
            m_clickDelegate = null;
            m_helpDelegate = null;
            m_moveDelegate = null;
            m_keyUpDelegate = null;
            m_paintDelegate = null;
            m_keyDownDelegate = null;
            m_doubleClickDelegate = null;
            m_layoutDelegate = null;
            m_mouseDownDelegate = null;
            m_mouseMoveDelegate = null;
            m_keyPressDelegate = null;
            m_resizeDelegate = null;
            m_mouseEnterDelegate = null;
            m_mouseLeaveDelegate = null;
            m_mouseWheelDelegate = null;
            m_mouseUpDelegate = null;
        }
    }
}
