/*
 * Receives grid events through the _DBWGridEvents interface and passes each event's two arguments,
 * unchanged, to the delegate field for that event. The object holds one public delegate field per
 * event. The constructor is internal, so only code in this assembly can create a sink, and that
 * code attaches handlers by assigning these fields. Nothing is queued or transformed. Each call
 * runs the registered handlers synchronously on the calling thread before it returns.
 */
namespace EvviZa {
    using System.Runtime.InteropServices;

    /// <summary>
    /// ClassInterfaceType.None stops a class interface from being generated, so COM callers reach
    /// this object only through the interfaces it implements, here _DBWGridEvents. FHidden marks
    /// the type as hidden in the exported type library.
    /// </summary>
    [System.Runtime.InteropServices.ClassInterfaceAttribute(System.Runtime.InteropServices.ClassInterfaceType.None)]
    [System.Runtime.InteropServices.TypeLibTypeAttribute(System.Runtime.InteropServices.TypeLibTypeFlags.FHidden)]
    public sealed class _DBWGridEvents_SinkHelper : EvviZa._DBWGridEvents {
        
        /// <summary>
        /// Each delegate field is public and can be reassigned. When a field is null there is no
        /// handler, and the matching method does nothing. If a combined delegate is stored, every
        /// handler in its invocation list runs, in order.
        /// </summary>
        public _DBWGridEvents_clickEventHandler m_clickDelegate;
        
        public _DBWGridEvents_helpEventHandler m_helpDelegate;
        
        public _DBWGridEvents_moveEventHandler m_moveDelegate;
        
        public _DBWGridEvents_keyUpEventHandler m_keyUpDelegate;
        
        public _DBWGridEvents_paintEventHandler m_paintDelegate;
        
        public _DBWGridEvents_keyDownEventHandler m_keyDownDelegate;
        
        public _DBWGridEvents_doubleClickEventHandler m_doubleClickDelegate;
        
        public _DBWGridEvents_layoutEventHandler m_layoutDelegate;
        
        public _DBWGridEvents_mouseDownEventHandler m_mouseDownDelegate;
        
        public _DBWGridEvents_mouseMoveEventHandler m_mouseMoveDelegate;
        
        public _DBWGridEvents_RequestOpenEventHandler m_RequestOpenDelegate;
        
        public _DBWGridEvents_keyPressEventHandler m_keyPressDelegate;
        
        public _DBWGridEvents_resizeEventHandler m_resizeDelegate;
        
        public _DBWGridEvents_mouseEnterEventHandler m_mouseEnterDelegate;
        
        public _DBWGridEvents_mouseLeaveEventHandler m_mouseLeaveDelegate;
        
        public _DBWGridEvents_mouseWheelEventHandler m_mouseWheelDelegate;
        
        public _DBWGridEvents_ChangeRecordEventHandler m_ChangeRecordDelegate;
        
        public _DBWGridEvents_mouseUpEventHandler m_mouseUpDelegate;
        
        /// <summary>
        /// The constructor sets this to zero, and no member of this class reads or changes it
        /// afterwards. Any other value comes from code outside this class.
        /// </summary>
        public int m_dwCookie;
        
        /// <summary>
        /// Passes along the same argument objects it received. If a handler throws, the exception
        /// leaves this method and reaches whoever raised the event, and any later handlers in a
        /// combined delegate are skipped.
        /// </summary>
        public void click(object a, object b) {
            if ((this.m_clickDelegate != null)) {
                this.m_clickDelegate(a, b);
            }
        }
        
        public void help(object a, object b) {
            if ((this.m_helpDelegate != null)) {
                this.m_helpDelegate(a, b);
            }
        }
        
        public void move(object a, object b) {
            if ((this.m_moveDelegate != null)) {
                this.m_moveDelegate(a, b);
            }
        }
        
        public void keyUp(object a, object b) {
            if ((this.m_keyUpDelegate != null)) {
                this.m_keyUpDelegate(a, b);
            }
        }
        
        public void paint(object a, object b) {
            if ((this.m_paintDelegate != null)) {
                this.m_paintDelegate(a, b);
            }
        }
        
        public void keyDown(object a, object b) {
            if ((this.m_keyDownDelegate != null)) {
                this.m_keyDownDelegate(a, b);
            }
        }
        
        public void doubleClick(object a, object b) {
            if ((this.m_doubleClickDelegate != null)) {
                this.m_doubleClickDelegate(a, b);
            }
        }
        
        public void layout(object a, object b) {
            if ((this.m_layoutDelegate != null)) {
                this.m_layoutDelegate(a, b);
            }
        }
        
        public void mouseDown(object a, object b) {
            if ((this.m_mouseDownDelegate != null)) {
                this.m_mouseDownDelegate(a, b);
            }
        }
        
        public void mouseMove(object a, object b) {
            if ((this.m_mouseMoveDelegate != null)) {
                this.m_mouseMoveDelegate(a, b);
            }
        }
        
        /// <summary>
        /// When no handler is attached, the open request is dropped, because nothing in this class
        /// acts on it by default.
        /// </summary>
        public void RequestOpen(object a, object b) {
            if ((this.m_RequestOpenDelegate != null)) {
                this.m_RequestOpenDelegate(a, b);
            }
        }
        
        public void keyPress(object a, object b) {
            if ((this.m_keyPressDelegate != null)) {
                this.m_keyPressDelegate(a, b);
            }
        }
        
        public void resize(object a, object b) {
            if ((this.m_resizeDelegate != null)) {
                this.m_resizeDelegate(a, b);
            }
        }
        
        public void mouseEnter(object a, object b) {
            if ((this.m_mouseEnterDelegate != null)) {
                this.m_mouseEnterDelegate(a, b);
            }
        }
        
        public void mouseLeave(object a, object b) {
            if ((this.m_mouseLeaveDelegate != null)) {
                this.m_mouseLeaveDelegate(a, b);
            }
        }
        
        public void mouseWheel(object a, object b) {
            if ((this.m_mouseWheelDelegate != null)) {
                this.m_mouseWheelDelegate(a, b);
            }
        }
        
        /// <summary>
        /// A record change reaches .NET code only through this delegate. If the field is null, the
        /// change goes unnoticed on this side.
        /// </summary>
        public void ChangeRecord(object a, object b) {
            if ((this.m_ChangeRecordDelegate != null)) {
                this.m_ChangeRecordDelegate(a, b);
            }
        }
        
        /// <summary>
        /// Every event method uses the same null check followed by a call. A new event therefore
        /// needs its own delegate field, a method in this shape and a null assignment in the
        /// constructor.
        /// </summary>
        public void mouseUp(object a, object b) {
            if ((this.m_mouseUpDelegate != null)) {
                this.m_mouseUpDelegate(a, b);
            }
        }
        
        /// <summary>
        /// These assignments repeat the defaults the runtime already gives fields, which are null
        /// and zero. A new sink forwards nothing until a delegate is stored in one of its fields.
        /// </summary>
        internal _DBWGridEvents_SinkHelper() {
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
            this.m_RequestOpenDelegate = null;
            this.m_keyPressDelegate = null;
            this.m_resizeDelegate = null;
            this.m_mouseEnterDelegate = null;
            this.m_mouseLeaveDelegate = null;
            this.m_mouseWheelDelegate = null;
            this.m_ChangeRecordDelegate = null;
            this.m_mouseUpDelegate = null;
        }
    }
}
