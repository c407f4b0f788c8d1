/*
 * Receives event calls from the filter bar component through the _AdvancedFilterBarEvents
 * interface and hands each one to a .NET delegate stored in a public field. Each of the sixteen
 * event methods reads only its own field, so a handler is registered or removed by assigning that
 * field. The sender and argument are passed through unchanged as object, so any casting is left to
 * the handlers. Only code inside this assembly can create an instance.
 */
using System.Runtime.InteropServices;

namespace EvviZa
{
    /// <summary>
    /// FHidden marks the type as hidden in the type library. ClassInterfaceType.None stops an
    /// automatic class interface from being exposed, so COM callers reach the object only through
    /// _AdvancedFilterBarEvents.
    /// </summary>
    [TypeLibType(TypeLibTypeFlags.FHidden), ClassInterface(ClassInterfaceType.None)]
    public sealed class _AdvancedFilterBarEvents_SinkHelper : _AdvancedFilterBarEvents
    {
        /// <summary>
        /// There is one public delegate field per event. When a field is null, the matching event
        /// method does nothing and returns.
        /// </summary>
        public _AdvancedFilterBarEvents_clickEventHandler m_clickDelegate;
        public _AdvancedFilterBarEvents_helpEventHandler m_helpDelegate;
        public _AdvancedFilterBarEvents_moveEventHandler m_moveDelegate;
        public _AdvancedFilterBarEvents_keyUpEventHandler m_keyUpDelegate;
        public _AdvancedFilterBarEvents_paintEventHandler m_paintDelegate;
        public _AdvancedFilterBarEvents_keyDownEventHandler m_keyDownDelegate;
        public _AdvancedFilterBarEvents_doubleClickEventHandler m_doubleClickDelegate;
        public _AdvancedFilterBarEvents_layoutEventHandler m_layoutDelegate;
        public _AdvancedFilterBarEvents_mouseDownEventHandler m_mouseDownDelegate;
        public _AdvancedFilterBarEvents_mouseMoveEventHandler m_mouseMoveDelegate;
        public _AdvancedFilterBarEvents_keyPressEventHandler m_keyPressDelegate;
        public _AdvancedFilterBarEvents_resizeEventHandler m_resizeDelegate;
        public _AdvancedFilterBarEvents_mouseEnterEventHandler m_mouseEnterDelegate;
        public _AdvancedFilterBarEvents_mouseLeaveEventHandler m_mouseLeaveDelegate;
        public _AdvancedFilterBarEvents_mouseWheelEventHandler m_mouseWheelDelegate;
        public _AdvancedFilterBarEvents_mouseUpEventHandler m_mouseUpDelegate;
        /// <summary>
        /// The constructor sets this to zero, and no method in this class reads or changes it.
        /// </summary>
        public int m_dwCookie;

        /// <summary>
        /// Calls the click delegate with the same sender and argument. If no delegate is set, the
        /// call has no effect. When several handlers are combined into one delegate, each runs in
        /// order, and an exception from any of them propagates back to the caller of click.
        /// </summary>
        public void click(object sender, object e)
        {
            if (m_clickDelegate != null)
            {
                this.m_clickDelegate(sender, e);
                return;
            }
        }

        /// <summary>
        /// Uses the same null check and pass-through as click, but reads only the help field.
        /// </summary>
        public void help(object sender, object e)
        {
            if (m_helpDelegate != null)
            {
                this.m_helpDelegate(sender, e);
                return;
            }
        }

        public void move(object sender, object e)
        {
            if (m_moveDelegate != null)
            {
                this.m_moveDelegate(sender, e);
                return;
            }
        }

        public void keyUp(object sender, object e)
        {
            if (m_keyUpDelegate != null)
            {
                this.m_keyUpDelegate(sender, e);
                return;
            }
        }

        /// <summary>
        /// Paint follows the same pattern. Every event method here differs only in which field it
        /// reads, so a new event needs both a field and a method of this shape.
        /// </summary>
        public void paint(object sender, object e)
        {
            if (m_paintDelegate != null)
            {
                this.m_paintDelegate(sender, e);
                return;
            }
        }

        public void keyDown(object sender, object e)
        {
            if (m_keyDownDelegate != null)
            {
                this.m_keyDownDelegate(sender, e);
                return;
            }
        }

        public void doubleClick(object sender, object e)
        {
            if (m_doubleClickDelegate != null)
            {
                this.m_doubleClickDelegate(sender, e);
                return;
            }
        }

        public void layout(object sender, object e)
        {
            if (m_layoutDelegate != null)
            {
                this.m_layoutDelegate(sender, e);
                return;
            }
        }

        public void mouseDown(object sender, object e)
        {
            if (m_mouseDownDelegate != null)
            {
                this.m_mouseDownDelegate(sender, e);
                return;
            }
        }

        public void mouseMove(object sender, object e)
        {
            if (m_mouseMoveDelegate != null)
            {
                this.m_mouseMoveDelegate(sender, e);
                return;
            }
        }

        /// <summary>
        /// Forwards keyPress unchanged. The argument's content is whatever the component supplied,
        /// and this method does not inspect it.
        /// </summary>
        public void keyPress(object sender, object e)
        {
            if (m_keyPressDelegate != null)
            {
                this.m_keyPressDelegate(sender, e);
                return;
            }
        }

        public void resize(object sender, object e)
        {
            if (m_resizeDelegate != null)
            {
                this.m_resizeDelegate(sender, e);
                return;
            }
        }

        public void mouseEnter(object sender, object e)
        {
            if (m_mouseEnterDelegate != null)
            {
                this.m_mouseEnterDelegate(sender, e);
                return;
            }
        }

        public void mouseLeave(object sender, object e)
        {
            if (m_mouseLeaveDelegate != null)
            {
                this.m_mouseLeaveDelegate(sender, e);
                return;
            }
        }

        /// <summary>
        /// Forwards mouseWheel. Any wheel data stays inside the untyped argument for the handler to
        /// interpret.
        /// </summary>
        public void mouseWheel(object sender, object e)
        {
            if (m_mouseWheelDelegate != null)
            {
                this.m_mouseWheelDelegate(sender, e);
                return;
            }
        }

        /// <summary>
        /// This is the last event method. It forwards mouseUp, or returns quietly when no handler
        /// is assigned.
        /// </summary>
        public void mouseUp(object sender, object e)
        {
            if (m_mouseUpDelegate != null)
            {
                this.m_mouseUpDelegate(sender, e);
                return;
            }
        }

        /// <summary>
        /// The constructor is internal, so only this assembly can create a sink. It starts with
        /// every delegate cleared, so no event reaches a handler until a field is assigned.
        /// </summary>
        internal _AdvancedFilterBarEvents_SinkHelper()
            : base()
        {
            // These assignments produce the same values the fields would hold by default: zero for
            // m_dwCookie and null for every delegate.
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
