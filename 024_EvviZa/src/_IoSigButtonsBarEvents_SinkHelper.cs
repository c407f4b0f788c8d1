/*
 * Implements the button bar's event interface, so each event call from the component lands in the
 * method of the same name. That method passes its two arguments on to the delegate stored in the
 * matching public field. The host fills those fields with handlers, and any field left null turns
 * its event into a silent no-op. Instances can only be built inside this assembly and start with
 * every delegate empty and the cookie at zero. They share no state beyond these fields, so
 * handlers can be attached or cleared between calls.
 */
namespace EvviZa {
    using System.Runtime.InteropServices;
    
    
    /// <summary>
    /// With no class interface generated, COM callers reach this object only through the event
    /// interface it implements, and the hidden flag keeps the type out of type library browsers.
    /// </summary>
    [ClassInterface(ClassInterfaceType.None)]
    [TypeLibType(TypeLibTypeFlags.FHidden)]
    public sealed class _IoSigButtonsBarEvents_SinkHelper : _IoSigButtonsBarEvents {
        
        /// <summary>
        /// One public delegate field per event; each may hold a combined delegate, in which case
        /// every handler in its invocation list runs in order when the event fires.
        /// </summary>
        public _IoSigButtonsBarEvents_clickEventHandler m_clickDelegate;
        
        public _IoSigButtonsBarEvents_OkEventHandler m_OkDelegate;
        
        public _IoSigButtonsBarEvents_BackEventHandler m_BackDelegate;
        
        public _IoSigButtonsBarEvents_helpEventHandler m_helpDelegate;
        
        public _IoSigButtonsBarEvents_moveEventHandler m_moveDelegate;
        
        public _IoSigButtonsBarEvents_keyUpEventHandler m_keyUpDelegate;
        
        public _IoSigButtonsBarEvents_paintEventHandler m_paintDelegate;
        
        public _IoSigButtonsBarEvents_keyDownEventHandler m_keyDownDelegate;
        
        public _IoSigButtonsBarEvents_CancelEventHandler m_CancelDelegate;
        
        public _IoSigButtonsBarEvents_doubleClickEventHandler m_doubleClickDelegate;
        
        public _IoSigButtonsBarEvents_layoutEventHandler m_layoutDelegate;
        
        public _IoSigButtonsBarEvents_mouseDownEventHandler m_mouseDownDelegate;
        
        public _IoSigButtonsBarEvents_mouseMoveEventHandler m_mouseMoveDelegate;
        
        public _IoSigButtonsBarEvents_keyPressEventHandler m_keyPressDelegate;
        
        public _IoSigButtonsBarEvents_resizeEventHandler m_resizeDelegate;
        
        public _IoSigButtonsBarEvents_mouseEnterEventHandler m_mouseEnterDelegate;
        
        public _IoSigButtonsBarEvents_mouseLeaveEventHandler m_mouseLeaveDelegate;
        
        public _IoSigButtonsBarEvents_mouseWheelEventHandler m_mouseWheelDelegate;
        
        public _IoSigButtonsBarEvents_mouseUpEventHandler m_mouseUpDelegate;
        
        /// <summary>
        /// Set to zero by the constructor and neither read nor changed anywhere else in this class,
        /// so its meaning comes entirely from the code that holds the sink.
        /// </summary>
        public int m_dwCookie;
        
        /// <summary>
        /// Each event method follows the same pattern: if a handler is stored, it is called
        /// synchronously with both arguments passed through unchanged, and any exception it throws
        /// leaves this method toward the caller; with no handler the event is dropped.
        /// </summary>
        public void click(object a, object b) {
            if ((this.m_clickDelegate != null)) {
                this.m_clickDelegate(((object)(a)), ((object)(b)));
                return;
            }
        }
        
        public void Ok(object a, object b) {
            if ((this.m_OkDelegate != null)) {
                this.m_OkDelegate(((object)(a)), ((object)(b)));
                return;
            }
        }
        
        public void Back(object a, object b) {
            if ((this.m_BackDelegate != null)) {
                this.m_BackDelegate(((object)(a)), ((object)(b)));
                return;
            }
        }
        
        public void help(object a, object b) {
            if ((this.m_helpDelegate != null)) {
                this.m_helpDelegate(((object)(a)), ((object)(b)));
                return;
            }
        }
        
        /// <summary>
        /// The arguments are typed object, so a handler must cast them to whatever the component
        /// actually sends; this class does no checking or conversion.
        /// </summary>
        public void move(object a, object b) {
            if ((this.m_moveDelegate != null)) {
                this.m_moveDelegate(((object)(a)), ((object)(b)));
                return;
            }
        }
        
        public void keyUp(object a, object b) {
            if ((this.m_keyUpDelegate != null)) {
                this.m_keyUpDelegate(((object)(a)), ((object)(b)));
                return;
            }
        }
        
        public void paint(object a, object b) {
            if ((this.m_paintDelegate != null)) {
                this.m_paintDelegate(((object)(a)), ((object)(b)));
                return;
            }
        }
        
        public void keyDown(object a, object b) {
            if ((this.m_keyDownDelegate != null)) {
                this.m_keyDownDelegate(((object)(a)), ((object)(b)));
                return;
            }
        }
        
        /// <summary>
        /// The method returns nothing, so no result travels back to the component through a return
        /// value; only the argument objects or an exception can carry anything back.
        /// </summary>
        public void Cancel(object a, object b) {
            if ((this.m_CancelDelegate != null)) {
                this.m_CancelDelegate(((object)(a)), ((object)(b)));
                return;
            }
        }
        
        public void doubleClick(object a, object b) {
            if ((this.m_doubleClickDelegate != null)) {
                this.m_doubleClickDelegate(((object)(a)), ((object)(b)));
                return;
            }
        }
        
        public void layout(object a, object b) {
            if ((this.m_layoutDelegate != null)) {
                this.m_layoutDelegate(((object)(a)), ((object)(b)));
                return;
            }
        }
        
        public void mouseDown(object a, object b) {
            if ((this.m_mouseDownDelegate != null)) {
                this.m_mouseDownDelegate(((object)(a)), ((object)(b)));
                return;
            }
        }
        
        /// <summary>
        /// The handler runs inline, so the component's call does not return until the handler
        /// finishes.
        /// </summary>
        public void mouseMove(object a, object b) {
            if ((this.m_mouseMoveDelegate != null)) {
                this.m_mouseMoveDelegate(((object)(a)), ((object)(b)));
                return;
            }
        }
        
        public void keyPress(object a, object b) {
            if ((this.m_keyPressDelegate != null)) {
                this.m_keyPressDelegate(((object)(a)), ((object)(b)));
                return;
            }
        }
        
        public void resize(object a, object b) {
            if ((this.m_resizeDelegate != null)) {
                this.m_resizeDelegate(((object)(a)), ((object)(b)));
                return;
            }
        }
        
        public void mouseEnter(object a, object b) {
            if ((this.m_mouseEnterDelegate != null)) {
                this.m_mouseEnterDelegate(((object)(a)), ((object)(b)));
                return;
            }
        }
        
        public void mouseLeave(object a, object b) {
            if ((this.m_mouseLeaveDelegate != null)) {
                this.m_mouseLeaveDelegate(((object)(a)), ((object)(b)));
                return;
            }
        }
        
        public void mouseWheel(object a, object b) {
            if ((this.m_mouseWheelDelegate != null)) {
                this.m_mouseWheelDelegate(((object)(a)), ((object)(b)));
                return;
            }
        }
        
        public void mouseUp(object a, object b) {
            if ((this.m_mouseUpDelegate != null)) {
                this.m_mouseUpDelegate(((object)(a)), ((object)(b)));
                return;
            }
        }
        
        /// <summary>
        /// Internal access means only code in this assembly can create the sink.
        /// </summary>
        internal _IoSigButtonsBarEvents_SinkHelper() {
            // These assignments repeat the default values the fields already get, leaving every
            // event unhandled until a delegate is stored.
            this.m_dwCookie = 0;
            this.m_clickDelegate = null;
            this.m_OkDelegate = null;
            this.m_BackDelegate = null;
            this.m_helpDelegate = null;
            this.m_moveDelegate = null;
            this.m_keyUpDelegate = null;
            this.m_paintDelegate = null;
            this.m_keyDownDelegate = null;
            this.m_CancelDelegate = null;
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
    }
}
