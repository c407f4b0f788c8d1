/*
 * Receives the timer control's events through the _LANDAFENTimerEvents interface and passes each one to
 * the .NET delegate in the field of the same name. Every event method follows one rule: if its
 * delegate field is non-null, that delegate is called with the two arguments unchanged; otherwise
 * the call does nothing. Handlers are attached or detached just by assigning the public fields.
 * m_dwCookie is a plain public integer kept alongside them. The internal constructor clears every
 * field, so a new sink drops all events until a delegate is assigned.
 */
using System.Diagnostics.CodeAnalysis;
using System.Runtime.InteropServices;
using System.Security.Permissions;
using Microsoft.Win32;

namespace EvviZa {
    /// <summary>
    /// ClassInterfaceType.None stops an automatic class interface from being generated, so callers
    /// reach this object only through _LANDAFENTimerEvents. FHidden marks the type as hidden in type
    /// library browsers.
    /// </summary>
    [ClassInterface(ClassInterfaceType.None)]
    [TypeLibType(TypeLibTypeFlags.FHidden)]
    public sealed class _DBWTimerEvents_SinkHelper : _LANDAFENTimerEvents {
        
        /// <summary>
        /// Each delegate field is public and may be null. Assigning a field replaces any handler
        /// already stored there, so combine delegates (for example with +=) to keep more than one.
        /// A combined multicast delegate runs all its handlers in order for one event.
        /// </summary>
        public _LANDAFENTimerEvents_clickEventHandler m_clickDelegate;
        
        public _LANDAFENTimerEvents_helpEventHandler m_helpDelegate;
        
        public _LANDAFENTimerEvents_moveEventHandler m_moveDelegate;
        
        public _LANDAFENTimerEvents_keyUpEventHandler m_keyUpDelegate;
        
        public _LANDAFENTimerEvents_paintEventHandler m_paintDelegate;
        
        public _LANDAFENTimerEvents_keyDownEventHandler m_keyDownDelegate;
        
        public _LANDAFENTimerEvents_doubleClickEventHandler m_doubleClickDelegate;
        
        public _LANDAFENTimerEvents_layoutEventHandler m_layoutDelegate;
        
        public _LANDAFENTimerEvents_mouseDownEventHandler m_mouseDownDelegate;
        
        public _LANDAFENTimerEvents_mouseMoveEventHandler m_mouseMoveDelegate;
        
        public _LANDAFENTimerEvents_keyPressEventHandler m_keyPressDelegate;
        
        public _LANDAFENTimerEvents_resizeEventHandler m_resizeDelegate;
        
        public _LANDAFENTimerEvents_mouseEnterEventHandler m_mouseEnterDelegate;
        
        public _LANDAFENTimerEvents_mouseLeaveEventHandler m_mouseLeaveDelegate;
        
        public _LANDAFENTimerEvents_mouseWheelEventHandler m_mouseWheelDelegate;
        
        public _LANDAFENTimerEvents_mouseUpEventHandler m_mouseUpDelegate;
        
        public _LANDAFENTimerEvents_TimerOffEventHandler m_TimerOffDelegate;
        
        /// <summary>
        /// Starts at 0 from the constructor; nothing in this class reads or changes it afterward.
        /// </summary>
        public int m_dwCookie;
        
        /// <summary>
        /// A null delegate makes the event a silent no-op. An exception thrown by the handler is
        /// not caught here and goes back to whoever called this method.
        /// </summary>
        public void click(object a, object b) {
            if ((this.m_clickDelegate != null)) {
                this.m_clickDelegate(a, b);
                return;
            }
        }
        
        public void help(object a, object b) {
            if ((this.m_helpDelegate != null)) {
                this.m_helpDelegate(a, b);
                return;
            }
        }
        
        public void move(object a, object b) {
            if ((this.m_moveDelegate != null)) {
                this.m_moveDelegate(a, b);
                return;
            }
        }
        
        public void keyUp(object a, object b) {
            if ((this.m_keyUpDelegate != null)) {
                this.m_keyUpDelegate(a, b);
                return;
            }
        }
        
        public void paint(object a, object b) {
            if ((this.m_paintDelegate != null)) {
                this.m_paintDelegate(a, b);
                return;
            }
        }
        
        public void keyDown(object a, object b) {
            if ((this.m_keyDownDelegate != null)) {
                this.m_keyDownDelegate(a, b);
                return;
            }
        }
        
        /// <summary>
        /// Both arguments are passed on as object with no casting or checks, so a handler receives
        /// null or any boxed value exactly as supplied.
        /// </summary>
        public void doubleClick(object a, object b) {
            if ((this.m_doubleClickDelegate != null)) {
                this.m_doubleClickDelegate(a, b);
                return;
            }
        }
        
        public void layout(object a, object b) {
            if ((this.m_layoutDelegate != null)) {
                this.m_layoutDelegate(a, b);
                return;
            }
        }
        
        public void mouseDown(object a, object b) {
            if ((this.m_mouseDownDelegate != null)) {
                this.m_mouseDownDelegate(a, b);
                return;
            }
        }
        
        public void mouseMove(object a, object b) {
            if ((this.m_mouseMoveDelegate != null)) {
                this.m_mouseMoveDelegate(a, b);
                return;
            }
        }
        
        public void keyPress(object a, object b) {
            if ((this.m_keyPressDelegate != null)) {
                this.m_keyPressDelegate(a, b);
                return;
            }
        }
        
        public void resize(object a, object b) {
            if ((this.m_resizeDelegate != null)) {
                this.m_resizeDelegate(a, b);
                return;
            }
        }
        
        public void mouseEnter(object a, object b) {
            if ((this.m_mouseEnterDelegate != null)) {
                this.m_mouseEnterDelegate(a, b);
                return;
            }
        }
        
        public void mouseLeave(object a, object b) {
            if ((this.m_mouseLeaveDelegate != null)) {
                this.m_mouseLeaveDelegate(a, b);
                return;
            }
        }
        
        /// <summary>
        /// The wheel, enter and leave events share the same two-object shape as the key and click
        /// events, so they all forward the same way.
        /// </summary>
        public void mouseWheel(object a, object b) {
            if ((this.m_mouseWheelDelegate != null)) {
                this.m_mouseWheelDelegate(a, b);
                return;
            }
        }
        
        public void mouseUp(object a, object b) {
            if ((this.m_mouseUpDelegate != null)) {
                this.m_mouseUpDelegate(a, b);
                return;
            }
        }
        
        /// <summary>
        /// Timer expiry follows the same forwarding rule as the input events; without an
        /// m_TimerOffDelegate, .NET code never learns that the timer expired.
        /// </summary>
        public void TimerOff(object a, object b) {
            if ((this.m_TimerOffDelegate != null)) {
                this.m_TimerOffDelegate(a, b);
                return;
            }
        }
        
        /// <summary>
        /// Internal, so only code in the same assembly can create a sink. The explicit assignments
        /// match the runtime defaults and leave every event unhandled.
        /// </summary>
        internal _DBWTimerEvents_SinkHelper() {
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
            this.m_TimerOffDelegate = null;
        }
    }
}
