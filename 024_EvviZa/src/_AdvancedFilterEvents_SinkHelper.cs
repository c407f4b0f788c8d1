/*
 * Receives user-interface event calls through the _AdvancedFilterEvents interface and relays each
 * one to a .NET delegate stored in a matching public field. Every event method reads its field
 * once. If nothing is attached, it returns quietly; otherwise it calls the delegate with the two
 * arguments untouched. The fields are the shared state: code that attaches handlers writes them,
 * and the event methods only read them. The only order the code requires is that the sink is
 * constructed first.
 */
using System.Runtime.InteropServices;

namespace EvviZa
{
    /// <summary>
    /// Hides the class from type-library browsers. Because no class interface is generated, COM
    /// clients reach the class only through _AdvancedFilterEvents.
    /// </summary>
    [TypeLibType(TypeLibTypeFlags.FHidden)]
    [ClassInterface(ClassInterfaceType.None)]
    public sealed class _AdvancedFilterEvents_SinkHelper : _AdvancedFilterEvents
    {
        /// <summary>
        /// Internal, so only this assembly can create a sink. Every delegate starts null and the
        /// cookie starts at zero, the same values the runtime would give, so a sink with nothing
        /// attached ignores every event.
        /// </summary>
        internal _AdvancedFilterEvents_SinkHelper()
        {
            this.m_dwCookie = 0;
            this.m_clickDelegate = null;
            this.m_helpDelegate = null;
            this.m_moveDelegate = null;
            this.m_keyUpDelegate = null;
            this.m_paintDelegate = null;
            this.m_keyDownDelegate = null;
            this.m_doubleClickDelegate = null;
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
        
        /// <summary>
        /// For example, if m_clickDelegate holds two combined handlers, a click call runs both in
        /// order with the same a and b. With none attached, it does nothing and returns.
        /// </summary>
        public void click(object a, object b)
        {
            // Reading the field into a local once means a handler removed on another thread
            // between the null check and the call cannot cause a null-reference failure.
            _AdvancedFilterEvents_clickEventHandler tmp_click = m_clickDelegate;
            if (tmp_click != null)
            {
                ((_AdvancedFilterEvents_clickEventHandler)(tmp_click))(a, b);
            }
        }
        
        /// <summary>
        /// Follows the same copy, check and invoke steps as click. An exception thrown by the
        /// handler is not caught here and passes back to whatever raised the event; in a combined
        /// delegate it also stops the remaining handlers.
        /// </summary>
        public void help(object a, object b)
        {
            _AdvancedFilterEvents_helpEventHandler tmp_help = m_helpDelegate;
            if (tmp_help != null)
            {
                ((_AdvancedFilterEvents_helpEventHandler)(tmp_help))(a, b);
            }
        }
        
        public void move(object a, object b)
        {
            _AdvancedFilterEvents_moveEventHandler tmp_move = m_moveDelegate;
            if (tmp_move != null)
            {
                ((_AdvancedFilterEvents_moveEventHandler)(tmp_move))(a, b);
            }
        }
        
        public void keyUp(object a, object b)
        {
            _AdvancedFilterEvents_keyUpEventHandler tmp_keyUp = m_keyUpDelegate;
            if (tmp_keyUp != null)
            {
                ((_AdvancedFilterEvents_keyUpEventHandler)(tmp_keyUp))(a, b);
            }
        }
        
        public void paint(object a, object b)
        {
            _AdvancedFilterEvents_paintEventHandler tmp_paint = m_paintDelegate;
            if (tmp_paint != null)
            {
                ((_AdvancedFilterEvents_paintEventHandler)(tmp_paint))(a, b);
            }
        }
        
        public void keyDown(object a, object b)
        {
            _AdvancedFilterEvents_keyDownEventHandler tmp_keyDown = m_keyDownDelegate;
            if (tmp_keyDown != null)
            {
                ((_AdvancedFilterEvents_keyDownEventHandler)(tmp_keyDown))(a, b);
            }
        }
        
        public void doubleClick(object a, object b)
        {
            _AdvancedFilterEvents_doubleClickEventHandler tmp_doubleClick = m_doubleClickDelegate;
            if (tmp_doubleClick != null)
            {
                ((_AdvancedFilterEvents_doubleClickEventHandler)(tmp_doubleClick))(a, b);
            }
        }
        
        /// <summary>
        /// Each event runs only the handler in its own field, so attaching a delegate for layout
        /// never affects any other event.
        /// </summary>
        public void layout(object a, object b)
        {
            _AdvancedFilterEvents_layoutEventHandler tmp_layout = m_layoutDelegate;
            if (tmp_layout != null)
            {
                ((_AdvancedFilterEvents_layoutEventHandler)(tmp_layout))(a, b);
            }
        }
        
        public void mouseDown(object a, object b)
        {
            _AdvancedFilterEvents_mouseDownEventHandler tmp_mouseDown = m_mouseDownDelegate;
            if (tmp_mouseDown != null)
            {
                ((_AdvancedFilterEvents_mouseDownEventHandler)(tmp_mouseDown))(a, b);
            }
        }
        
        /// <summary>
        /// Mouse moves can arrive often; with no handler attached, each call still costs only a
        /// field read and a null check.
        /// </summary>
        public void mouseMove(object a, object b)
        {
            _AdvancedFilterEvents_mouseMoveEventHandler tmp_mouseMove = m_mouseMoveDelegate;
            if (tmp_mouseMove != null)
            {
                ((_AdvancedFilterEvents_mouseMoveEventHandler)(tmp_mouseMove))(a, b);
            }
        }
        
        public void keyPress(object a, object b)
        {
            _AdvancedFilterEvents_keyPressEventHandler tmp_keyPress = m_keyPressDelegate;
            if (tmp_keyPress != null)
            {
                ((_AdvancedFilterEvents_keyPressEventHandler)(tmp_keyPress))(a, b);
            }
        }
        
        public void resize(object a, object b)
        {
            _AdvancedFilterEvents_resizeEventHandler tmp_resize = m_resizeDelegate;
            if (tmp_resize != null)
            {
                ((_AdvancedFilterEvents_resizeEventHandler)(tmp_resize))(a, b);
            }
        }
        
        public void mouseEnter(object a, object b)
        {
            _AdvancedFilterEvents_mouseEnterEventHandler tmp_mouseEnter = m_mouseEnterDelegate;
            if (tmp_mouseEnter != null)
            {
                ((_AdvancedFilterEvents_mouseEnterEventHandler)(tmp_mouseEnter))(a, b);
            }
        }
        
        public void mouseLeave(object a, object b)
        {
            _AdvancedFilterEvents_mouseLeaveEventHandler tmp_mouseLeave = m_mouseLeaveDelegate;
            if (tmp_mouseLeave != null)
            {
                ((_AdvancedFilterEvents_mouseLeaveEventHandler)(tmp_mouseLeave))(a, b);
            }
        }
        
        /// <summary>
        /// Wheel arguments arrive as plain objects and are passed on without casting, so the
        /// handler must know their actual types.
        /// </summary>
        public void mouseWheel(object a, object b)
        {
            _AdvancedFilterEvents_mouseWheelEventHandler tmp_mouseWheel = m_mouseWheelDelegate;
            if (tmp_mouseWheel != null)
            {
                ((_AdvancedFilterEvents_mouseWheelEventHandler)(tmp_mouseWheel))(a, b);
            }
        }
        
        public void mouseUp(object a, object b)
        {
            _AdvancedFilterEvents_mouseUpEventHandler tmp_mouseUp = m_mouseUpDelegate;
            if (tmp_mouseUp != null)
            {
                ((_AdvancedFilterEvents_mouseUpEventHandler)(tmp_mouseUp))(a, b);
            }
        }
        
        /// <summary>
        /// These fields are public so the code attaching handlers can assign or combine delegates
        /// directly. Plain assignment replaces any earlier handler rather than adding to it.
        /// </summary>
        public _AdvancedFilterEvents_clickEventHandler m_clickDelegate;
        public _AdvancedFilterEvents_helpEventHandler m_helpDelegate;
        public _AdvancedFilterEvents_moveEventHandler m_moveDelegate;
        public _AdvancedFilterEvents_keyUpEventHandler m_keyUpDelegate;
        public _AdvancedFilterEvents_paintEventHandler m_paintDelegate;
        public _AdvancedFilterEvents_keyDownEventHandler m_keyDownDelegate;
        public _AdvancedFilterEvents_doubleClickEventHandler m_doubleClickDelegate;
        public _AdvancedFilterEvents_layoutEventHandler m_layoutDelegate;
        public _AdvancedFilterEvents_mouseDownEventHandler m_mouseDownDelegate;
        public _AdvancedFilterEvents_mouseMoveEventHandler m_mouseMoveDelegate;
        public _AdvancedFilterEvents_keyPressEventHandler m_keyPressDelegate;
        public _AdvancedFilterEvents_resizeEventHandler m_resizeDelegate;
        public _AdvancedFilterEvents_mouseEnterEventHandler m_mouseEnterDelegate;
        public _AdvancedFilterEvents_mouseLeaveEventHandler m_mouseLeaveDelegate;
        public _AdvancedFilterEvents_mouseWheelEventHandler m_mouseWheelDelegate;
        public _AdvancedFilterEvents_mouseUpEventHandler m_mouseUpDelegate;
        
        /// <summary>
        /// Public integer kept with the sink and set to zero on construction, so whatever holds the
        /// sink can store and read it alongside the delegates.
        /// </summary>
        public int m_dwCookie;
    }
}
