/*
 * Forwards events from a COM component to .NET handlers. The component calls the
 * _IoSigIconManagerEvents methods on an instance of the sealed class below. Each method passes its
 * sender and args unchanged to the matching public delegate field. Every field starts out null, so
 * an event does nothing until code stores a handler. That code must be in the same assembly, since
 * only it can reach the internal constructor. The delegates and m_dwCookie are the only state, and
 * each method touches only its own field.
 */
namespace EvviZa {
    using System.Runtime.InteropServices;
    
    
    /// <summary>
    /// FHidden marks the type as hidden in its type library. ClassInterfaceType.None means COM
    /// clients get no generated class interface and see only _IoSigIconManagerEvents, through which
    /// the events arrive.
    /// </summary>
    [TypeLibType(TypeLibTypeFlags.FHidden)]
    [ClassInterface(ClassInterfaceType.None)]
    public sealed class _IoSigIconManagerEvents_SinkHelper : _IoSigIconManagerEvents {
        
        /// <summary>
        /// Each of the sixteen delegate fields backs one event method. Assigning a field replaces
        /// the previous handler, while combining delegates lets several handlers share one event
        /// and run in the order they were combined.
        /// </summary>
        public _IoSigIconManagerEvents_clickEventHandler m_clickDelegate;
        
        public _IoSigIconManagerEvents_helpEventHandler m_helpDelegate;
        
        public _IoSigIconManagerEvents_moveEventHandler m_moveDelegate;
        
        public _IoSigIconManagerEvents_keyUpEventHandler m_keyUpDelegate;
        
        public _IoSigIconManagerEvents_paintEventHandler m_paintDelegate;
        
        public _IoSigIconManagerEvents_keyDownEventHandler m_keyDownDelegate;
        
        public _IoSigIconManagerEvents_doubleClickEventHandler m_doubleClickDelegate;
        
        public _IoSigIconManagerEvents_layoutEventHandler m_layoutDelegate;
        
        public _IoSigIconManagerEvents_mouseDownEventHandler m_mouseDownDelegate;
        
        public _IoSigIconManagerEvents_mouseMoveEventHandler m_mouseMoveDelegate;
        
        public _IoSigIconManagerEvents_keyPressEventHandler m_keyPressDelegate;
        
        public _IoSigIconManagerEvents_resizeEventHandler m_resizeDelegate;
        
        public _IoSigIconManagerEvents_mouseEnterEventHandler m_mouseEnterDelegate;
        
        public _IoSigIconManagerEvents_mouseLeaveEventHandler m_mouseLeaveDelegate;
        
        public _IoSigIconManagerEvents_mouseWheelEventHandler m_mouseWheelDelegate;
        
        public _IoSigIconManagerEvents_mouseUpEventHandler m_mouseUpDelegate;
        
        /// <summary>
        /// Set to 0 by the constructor and never read or changed by any method in this class.
        /// </summary>
        public int m_dwCookie;
        
        /// <summary>
        /// The null check lets an event with no handler pass silently; without it, an unassigned
        /// field would throw NullReferenceException out of this method to whatever raised the
        /// event. sender and args go through as the untyped objects the component sent, so any
        /// casting is left to the handler.
        /// </summary>
        public void click(object sender, object args) {
            if ((this.m_clickDelegate != null)) {
                this.m_clickDelegate(sender, args);
            }
        }
        
        public void help(object sender, object args) {
            if ((this.m_helpDelegate != null)) {
                this.m_helpDelegate(sender, args);
            }
        }
        
        public void move(object sender, object args) {
            if ((this.m_moveDelegate != null)) {
                this.m_moveDelegate(sender, args);
            }
        }
        
        public void keyUp(object sender, object args) {
            if ((this.m_keyUpDelegate != null)) {
                this.m_keyUpDelegate(sender, args);
            }
        }
        
        public void paint(object sender, object args) {
            if ((this.m_paintDelegate != null)) {
                this.m_paintDelegate(sender, args);
            }
        }
        
        public void keyDown(object sender, object args) {
            if ((this.m_keyDownDelegate != null)) {
                this.m_keyDownDelegate(sender, args);
            }
        }
        
        public void doubleClick(object sender, object args) {
            if ((this.m_doubleClickDelegate != null)) {
                this.m_doubleClickDelegate(sender, args);
            }
        }
        
        public void layout(object sender, object args) {
            if ((this.m_layoutDelegate != null)) {
                this.m_layoutDelegate(sender, args);
            }
        }
        
        public void mouseDown(object sender, object args) {
            if ((this.m_mouseDownDelegate != null)) {
                this.m_mouseDownDelegate(sender, args);
            }
        }
        
        public void mouseMove(object sender, object args) {
            if ((this.m_mouseMoveDelegate != null)) {
                this.m_mouseMoveDelegate(sender, args);
            }
        }
        
        public void keyPress(object sender, object args) {
            if ((this.m_keyPressDelegate != null)) {
                this.m_keyPressDelegate(sender, args);
            }
        }
        
        /// <summary>
        /// Like every method here, resize calls its handler synchronously on the thread that raised
        /// the event and returns only after the handler does, so any exception from the handler
        /// also reaches the caller.
        /// </summary>
        public void resize(object sender, object args) {
            if ((this.m_resizeDelegate != null)) {
                this.m_resizeDelegate(sender, args);
            }
        }
        
        public void mouseEnter(object sender, object args) {
            if ((this.m_mouseEnterDelegate != null)) {
                this.m_mouseEnterDelegate(sender, args);
            }
        }
        
        public void mouseLeave(object sender, object args) {
            if ((this.m_mouseLeaveDelegate != null)) {
                this.m_mouseLeaveDelegate(sender, args);
            }
        }
        
        public void mouseWheel(object sender, object args) {
            if ((this.m_mouseWheelDelegate != null)) {
                this.m_mouseWheelDelegate(sender, args);
            }
        }
        
        /// <summary>
        /// Adding another event here needs three matching pieces with the interface member's
        /// signature: a method like this one, a delegate field above and a null for it in the
        /// constructor.
        /// </summary>
        public void mouseUp(object sender, object args) {
            if ((this.m_mouseUpDelegate != null)) {
                this.m_mouseUpDelegate(sender, args);
            }
        }
        
        /// <summary>
        /// Nulling each field and zeroing m_dwCookie repeats the defaults the runtime already
        /// gives, so a fresh instance has no handlers and forwards nothing until a field is
        /// assigned.
        /// </summary>
        internal _IoSigIconManagerEvents_SinkHelper() {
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
    }
}
