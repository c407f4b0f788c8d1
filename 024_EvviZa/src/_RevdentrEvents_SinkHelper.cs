/*
 * Receives user-interface notifications through the _RevdentrEvents interface and passes each one
 * to a delegate stored in a matching field. Every notification method takes the same path: it
 * checks its own delegate field and, if a delegate is assigned, invokes it with the two arguments
 * exactly as received. The delegate fields are public state filled in from outside this class. A
 * notification whose field is still null is dropped silently.
 */
namespace EvviZa
{
    using System.Runtime.InteropServices;

    /// <summary>
    /// ClassInterfaceType.None stops COM from generating a class interface, so callers reach the
    /// object only through the _RevdentrEvents interface it implements. FHidden hides the type in
    /// the type library.
    /// </summary>
    [ClassInterface(ClassInterfaceType.None), TypeLibType(TypeLibTypeFlags.FHidden)]
    public sealed class _RevdentrEvents_SinkHelper : _RevdentrEvents
    {
        /// <summary>
        /// Each m_…Delegate field pairs with the notification method of the same name. Assigning a
        /// field replaces any earlier handler unless a combined delegate is stored.
        /// </summary>
        public _RevdentrEvents_clickEventHandler m_clickDelegate;
        public int m_dwCookie = 0;
        public _RevdentrEvents_doubleClickEventHandler m_doubleClickDelegate;
        public _RevdentrEvents_helpEventHandler m_helpDelegate;
        public _RevdentrEvents_keyDownEventHandler m_keyDownDelegate;
        public _RevdentrEvents_keyPressEventHandler m_keyPressDelegate;
        public _RevdentrEvents_keyUpEventHandler m_keyUpDelegate;
        public _RevdentrEvents_layoutEventHandler m_layoutDelegate;
        public _RevdentrEvents_moveEventHandler m_moveDelegate;
        public _RevdentrEvents_mouseDownEventHandler m_mouseDownDelegate;
        public _RevdentrEvents_mouseEnterEventHandler m_mouseEnterDelegate;
        public _RevdentrEvents_mouseLeaveEventHandler m_mouseLeaveDelegate;
        public _RevdentrEvents_mouseMoveEventHandler m_mouseMoveDelegate;
        public _RevdentrEvents_mouseUpEventHandler m_mouseUpDelegate;
        public _RevdentrEvents_mouseWheelEventHandler m_mouseWheelDelegate;
        public _RevdentrEvents_paintEventHandler m_paintDelegate;
        public _RevdentrEvents_resizeEventHandler m_resizeDelegate;

        /// <summary>
        /// Being internal, a sink can only be created by code inside this assembly.
        /// </summary>
        internal _RevdentrEvents_SinkHelper()
        {
        }

        public void click(object a, object b)
        {
            // A null field means no handler is registered, and the call then returns normally
            // instead of throwing.
            if ((this.m_clickDelegate != null))
            {
                // Both arguments pass through as untyped objects. Their meaning is set by the
                // sender and the handler and is not checked here.
                this.m_clickDelegate(a, b);
            }
        }

        public void doubleClick(object a, object b)
        {
            if ((this.m_doubleClickDelegate != null))
            {
                this.m_doubleClickDelegate(a, b);
            }
        }

        public void help(object a, object b)
        {
            if ((this.m_helpDelegate != null))
            {
                this.m_helpDelegate(a, b);
            }
        }

        public void keyDown(object a, object b)
        {
            if ((this.m_keyDownDelegate != null))
            {
                this.m_keyDownDelegate(a, b);
            }
        }

        public void keyPress(object a, object b)
        {
            if ((this.m_keyPressDelegate != null))
            {
                this.m_keyPressDelegate(a, b);
            }
        }

        public void keyUp(object a, object b)
        {
            if ((this.m_keyUpDelegate != null))
            {
                this.m_keyUpDelegate(a, b);
            }
        }

        public void layout(object a, object b)
        {
            if ((this.m_layoutDelegate != null))
            {
                this.m_layoutDelegate(a, b);
            }
        }

        public void move(object a, object b)
        {
            if ((this.m_moveDelegate != null))
            {
                this.m_moveDelegate(a, b);
            }
        }

        public void mouseDown(object a, object b)
        {
            if ((this.m_mouseDownDelegate != null))
            {
                this.m_mouseDownDelegate(a, b);
            }
        }

        public void mouseEnter(object a, object b)
        {
            if ((this.m_mouseEnterDelegate != null))
            {
                this.m_mouseEnterDelegate(a, b);
            }
        }

        public void mouseLeave(object a, object b)
        {
            if ((this.m_mouseLeaveDelegate != null))
            {
                this.m_mouseLeaveDelegate(a, b);
            }
        }

        public void mouseMove(object a, object b)
        {
            if ((this.m_mouseMoveDelegate != null))
            {
                this.m_mouseMoveDelegate(a, b);
            }
        }

        public void mouseUp(object a, object b)
        {
            if ((this.m_mouseUpDelegate != null))
            {
                this.m_mouseUpDelegate(a, b);
            }
        }

        public void mouseWheel(object a, object b)
        {
            if ((this.m_mouseWheelDelegate != null))
            {
                this.m_mouseWheelDelegate(a, b);
            }
        }

        public void paint(object a, object b)
        {
            if ((this.m_paintDelegate != null))
            {
                // Nothing here catches exceptions, so an exception thrown by a handler propagates
                // back to whoever delivered the notification. The same holds for every forwarder.
                this.m_paintDelegate(a, b);
            }
        }

        public void resize(object a, object b)
        {
            if ((this.m_resizeDelegate != null))
            {
                // The delegate runs synchronously on the thread that delivered the notification,
                // so that caller waits until the handler returns.
                this.m_resizeDelegate(a, b);
            }
        }
    }
}
