/*
 * Receives nineteen events from a component through the _IoSigPreviousChoicesEvents interface and
 * passes each one to a matching delegate stored in a public field. Every event method follows the
 * same path: it reads its own field and, if that field holds a delegate, invokes it with the two
 * arguments exactly as received; otherwise it returns quietly. The fields are the only shared
 * state, and the constructor starts them all as null, so no handler runs until outside code
 * assigns one. The events are independent of each other, and no order of calls among them is
 * required.
 */
using System;

namespace EvviZa
{
    /// <summary>
    /// FHidden marks the type as hidden in the type library. ClassInterfaceType.None stops the
    /// runtime from generating a class interface, so COM callers reach this object only through the
    /// _IoSigPreviousChoicesEvents interface it implements.
    /// </summary>
    [global::System.Runtime.InteropServices.TypeLibType((global::System.Runtime.InteropServices.TypeLibTypeFlags)(global::System.Runtime.InteropServices.TypeLibTypeFlags.FHidden))]
    [global::System.Runtime.InteropServices.ClassInterface(global::System.Runtime.InteropServices.ClassInterfaceType.None)]
    public sealed class _IoSigPreviousChoicesEvents_SinkHelper : _IoSigPreviousChoicesEvents
    {
        /// <summary>
        /// Each field holds the handler for the event method of the same name. The fields are
        /// public, so code outside the class can set, combine or clear them directly, and a field
        /// left null turns its event into a no-op.
        /// </summary>
        public _IoSigPreviousChoicesEvents_clickEventHandler m_clickDelegate;
        public _IoSigPreviousChoicesEvents_helpEventHandler m_helpDelegate;
        public _IoSigPreviousChoicesEvents_moveEventHandler m_moveDelegate;
        public _IoSigPreviousChoicesEvents_keyUpEventHandler m_keyUpDelegate;
        public _IoSigPreviousChoicesEvents_PageLoadedEventHandler m_PageLoadedDelegate;
        public _IoSigPreviousChoicesEvents_paintEventHandler m_paintDelegate;
        public _IoSigPreviousChoicesEvents_CategoryClickEventHandler m_CategoryClickDelegate;
        public _IoSigPreviousChoicesEvents_keyDownEventHandler m_keyDownDelegate;
        public _IoSigPreviousChoicesEvents_doubleClickEventHandler m_doubleClickDelegate;
        public _IoSigPreviousChoicesEvents_RequestResizeEventHandler m_RequestResizeDelegate;
        public _IoSigPreviousChoicesEvents_layoutEventHandler m_layoutDelegate;
        public _IoSigPreviousChoicesEvents_mouseDownEventHandler m_mouseDownDelegate;
        public _IoSigPreviousChoicesEvents_mouseMoveEventHandler m_mouseMoveDelegate;
        public _IoSigPreviousChoicesEvents_keyPressEventHandler m_keyPressDelegate;
        public _IoSigPreviousChoicesEvents_resizeEventHandler m_resizeDelegate;
        public _IoSigPreviousChoicesEvents_mouseEnterEventHandler m_mouseEnterDelegate;
        public _IoSigPreviousChoicesEvents_mouseLeaveEventHandler m_mouseLeaveDelegate;
        public _IoSigPreviousChoicesEvents_mouseWheelEventHandler m_mouseWheelDelegate;
        public _IoSigPreviousChoicesEvents_mouseUpEventHandler m_mouseUpDelegate;
        /// <summary>
        /// The constructor sets this to 0, and no method in this class reads or changes it
        /// afterwards, so its value is whatever outside code stores there.
        /// </summary>
        public int m_dwCookie;

        /// <summary>
        /// Invokes the click delegate with a and b passed through untouched. If the field holds a
        /// combined delegate, every handler in its list runs in order. For example, two handlers
        /// added for click both receive the same a and b, and the one added first runs first. An
        /// exception thrown by a handler is not caught here, so it skips any remaining handlers and
        /// reaches the component that raised the event.
        /// </summary>
        public void click(Object a, Object b)
        {
            // This check keeps an unhandled event harmless: with no handler assigned, click
            // returns without doing anything instead of throwing.
            if (this.m_clickDelegate != null)
            {
                ((_IoSigPreviousChoicesEvents_clickEventHandler)this.m_clickDelegate)(a,
           b);
                return;
            }
        }


        public void help(Object a, Object b)
        {
            if (this.m_helpDelegate != null)
            {
                ((_IoSigPreviousChoicesEvents_helpEventHandler)this.m_helpDelegate)(a,
           b);
                return;
            }
        }


        public void move(Object a, Object b)
        {
            if (this.m_moveDelegate != null)
            {
                ((_IoSigPreviousChoicesEvents_moveEventHandler)this.m_moveDelegate)(a,
           b);
                return;
            }
        }


        public void keyUp(Object a, Object b)
        {
            if (this.m_keyUpDelegate != null)
            {
                ((_IoSigPreviousChoicesEvents_keyUpEventHandler)this.m_keyUpDelegate)(a,
           b);
                return;
            }
        }


        /// <summary>
        /// Both arguments are typed as Object, so the handler must cast or inspect a and b itself.
        /// Nothing here checks their types or whether they are null.
        /// </summary>
        public void PageLoaded(Object a, Object b)
        {
            if (this.m_PageLoadedDelegate != null)
            {
                ((_IoSigPreviousChoicesEvents_PageLoadedEventHandler)this.m_PageLoadedDelegate)(a,
           b);
                return;
            }
        }


        public void paint(Object a, Object b)
        {
            if (this.m_paintDelegate != null)
            {
                ((_IoSigPreviousChoicesEvents_paintEventHandler)this.m_paintDelegate)(a,
           b);
                return;
            }
        }


        /// <summary>
        /// CategoryClick is routed only to m_CategoryClickDelegate and never to m_clickDelegate, so
        /// a handler on click does not see category clicks.
        /// </summary>
        public void CategoryClick(Object a, Object b)
        {
            if (this.m_CategoryClickDelegate != null)
            {
                ((_IoSigPreviousChoicesEvents_CategoryClickEventHandler)this.m_CategoryClickDelegate)(a,
           b);
                return;
            }
        }


        public void keyDown(Object a, Object b)
        {
            if (this.m_keyDownDelegate != null)
            {
                ((_IoSigPreviousChoicesEvents_keyDownEventHandler)this.m_keyDownDelegate)(a,
           b);
                return;
            }
        }


        public void doubleClick(Object a, Object b)
        {
            if (this.m_doubleClickDelegate != null)
            {
                ((_IoSigPreviousChoicesEvents_doubleClickEventHandler)this.m_doubleClickDelegate)(a,
           b);
                return;
            }
        }


        /// <summary>
        /// Because the method returns void, nothing the handler computes is passed back to the
        /// caller through this method's return value.
        /// </summary>
        public void RequestResize(Object a, Object b)
        {
            if (this.m_RequestResizeDelegate != null)
            {
                ((_IoSigPreviousChoicesEvents_RequestResizeEventHandler)this.m_RequestResizeDelegate)(a,
           b);
                return;
            }
        }


        public void layout(Object a, Object b)
        {
            if (this.m_layoutDelegate != null)
            {
                ((_IoSigPreviousChoicesEvents_layoutEventHandler)this.m_layoutDelegate)(a,
           b);
                return;
            }
        }


        public void mouseDown(Object a, Object b)
        {
            if (this.m_mouseDownDelegate != null)
            {
                ((_IoSigPreviousChoicesEvents_mouseDownEventHandler)this.m_mouseDownDelegate)(a,
           b);
                return;
            }
        }


        /// <summary>
        /// The delegate runs synchronously on the thread that called mouseMove, so a slow handler
        /// delays the return to the event source for every move event.
        /// </summary>
        public void mouseMove(Object a, Object b)
        {
            if (this.m_mouseMoveDelegate != null)
            {
                ((_IoSigPreviousChoicesEvents_mouseMoveEventHandler)this.m_mouseMoveDelegate)(a,
           b);
                return;
            }
        }


        public void keyPress(Object a, Object b)
        {
            if (this.m_keyPressDelegate != null)
            {
                ((_IoSigPreviousChoicesEvents_keyPressEventHandler)this.m_keyPressDelegate)(a,
           b);
                return;
            }
        }


        public void resize(Object a, Object b)
        {
            if (this.m_resizeDelegate != null)
            {
                ((_IoSigPreviousChoicesEvents_resizeEventHandler)this.m_resizeDelegate)(a,
           b);
                return;
            }
        }


        public void mouseEnter(Object a, Object b)
        {
            if (this.m_mouseEnterDelegate != null)
            {
                ((_IoSigPreviousChoicesEvents_mouseEnterEventHandler)this.m_mouseEnterDelegate)(a,
           b);
                return;
            }
        }


        public void mouseLeave(Object a, Object b)
        {
            if (this.m_mouseLeaveDelegate != null)
            {
                ((_IoSigPreviousChoicesEvents_mouseLeaveEventHandler)this.m_mouseLeaveDelegate)(a,
           b);
                return;
            }
        }


        public void mouseWheel(Object a, Object b)
        {
            if (this.m_mouseWheelDelegate != null)
            {
                ((_IoSigPreviousChoicesEvents_mouseWheelEventHandler)this.m_mouseWheelDelegate)(a,
           b);
                return;
            }
        }


        /// <summary>
        /// Like the other event methods, mouseUp leaves the fields unchanged, so a handler stays
        /// assigned until outside code replaces or clears it.
        /// </summary>
        public void mouseUp(Object a, Object b)
        {
            if (this.m_mouseUpDelegate != null)
            {
                ((_IoSigPreviousChoicesEvents_mouseUpEventHandler)this.m_mouseUpDelegate)(a,
           b);
                return;
            }
        }


        /// <summary>
        /// Being internal, the constructor lets only code in the same assembly create the sink. The
        /// starting state matches the runtime default: the cookie is 0 and no handlers are
        /// assigned.
        /// </summary>
        internal _IoSigPreviousChoicesEvents_SinkHelper()
        {
            // The fields are assigned explicitly one by one. A new event method with its own
            // delegate field would need a matching line here to keep the list complete.
            this.m_dwCookie = 0;
            this.m_clickDelegate = null;
            this.m_helpDelegate = null;
            this.m_moveDelegate = null;
            this.m_keyUpDelegate = null;
            this.m_PageLoadedDelegate = null;
            this.m_paintDelegate = null;
            this.m_CategoryClickDelegate = null;
            this.m_keyDownDelegate = null;
            this.m_doubleClickDelegate = null;
            this.m_RequestResizeDelegate = null;
            this.m_layoutDelegate = null;
            this.m_mouseDownDelegate = null;
            this.m_mouseMoveDelegate = null;
            this.m_keyPressDelegate = null;
            this.m_resizeDelegate = null;
            this.m_mouseEnterDelegate = null;
            this.m_mouseLeaveDelegate = null;
            this.m_mouseWheelDelegate = null;
            this.m_mouseUpDelegate = null;
        }

    }
}
