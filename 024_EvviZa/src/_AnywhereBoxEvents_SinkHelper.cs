/*
 * Receives notifications from an embedded box control through the _AnywhereBoxEvents interface and
 * hands each one to a matching delegate field. Each notification method checks its own field and,
 * if a handler is set, calls it with the same two arguments, unchanged. Handlers are attached by
 * assigning or combining delegates into the public fields. A sink starts with no handlers and a
 * zero cookie, so notifications arriving before any handler is assigned are simply dropped.
 */
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace EvviZa
{
    /// <summary>
    /// With ClassInterfaceType.None no class interface is generated, so COM callers reach this
    /// object only through the _AnywhereBoxEvents interface it implements; FHidden hides the type
    /// from type library browsers.
    /// </summary>
    [ClassInterface(ClassInterfaceType.None)]
    [TypeLibType(TypeLibTypeFlags.FHidden)]
    public sealed class _AnywhereBoxEvents_SinkHelper : _AnywhereBoxEvents
    {
        /// <summary>
        /// Each of these fields holds the handler for one notification; null means nobody is
        /// listening, and a multicast delegate calls every handler combined into it, in order.
        /// </summary>
        public _AnywhereBoxEvents_clickEventHandler m_clickDelegate;
        public _AnywhereBoxEvents_helpEventHandler m_helpDelegate;
        public _AnywhereBoxEvents_moveEventHandler m_moveDelegate;
        public _AnywhereBoxEvents_keyUpEventHandler m_keyUpDelegate;
        public _AnywhereBoxEvents_paintEventHandler m_paintDelegate;
        public _AnywhereBoxEvents_RequestApplyEventHandler m_RequestApplyDelegate;
        public _AnywhereBoxEvents_keyDownEventHandler m_keyDownDelegate;
        public _AnywhereBoxEvents_doubleClickEventHandler m_doubleClickDelegate;
        public _AnywhereBoxEvents_layoutEventHandler m_layoutDelegate;
        public _AnywhereBoxEvents_mouseDownEventHandler m_mouseDownDelegate;
        public _AnywhereBoxEvents_mouseMoveEventHandler m_mouseMoveDelegate;
        public _AnywhereBoxEvents_keyPressEventHandler m_keyPressDelegate;
        public _AnywhereBoxEvents_resizeEventHandler m_resizeDelegate;
        public _AnywhereBoxEvents_mouseEnterEventHandler m_mouseEnterDelegate;
        public _AnywhereBoxEvents_mouseLeaveEventHandler m_mouseLeaveDelegate;
        public _AnywhereBoxEvents_mouseWheelEventHandler m_mouseWheelDelegate;
        public _AnywhereBoxEvents_mouseUpEventHandler m_mouseUpDelegate;
        /// <summary>
        /// Holds the connection cookie; this class only sets it to 0 in the constructor, and it is
        /// public so the code that connects the sink can record it.
        /// </summary>
        public int m_dwCookie;

        /// <summary>
        /// The same null check, then a call, is used in every notification method below: with no
        /// handler the call returns without doing anything, and any exception a handler throws goes
        /// back to the caller of this method.
        /// </summary>
        public void click(object a, object b)
        {
            if (m_clickDelegate != null)
                m_clickDelegate(a, b);
        }

        public void help(object a, object b)
        {
            if (m_helpDelegate != null)
                m_helpDelegate(a, b);
        }

        public void move(object a, object b)
        {
            if (m_moveDelegate != null)
                m_moveDelegate(a, b);
        }

        public void keyUp(object a, object b)
        {
            if (m_keyUpDelegate != null)
                m_keyUpDelegate(a, b);
        }

        public void paint(object a, object b)
        {
            if (m_paintDelegate != null)
                m_paintDelegate(a, b);
        }

        /// <summary>
        /// Forwards the apply request the same way; whatever the handler does with the arguments is
        /// up to the handler, since nothing here reads or checks them.
        /// </summary>
        public void RequestApply(object a, object b)
        {
            if (m_RequestApplyDelegate != null)
                m_RequestApplyDelegate(a, b);
        }

        public void keyDown(object a, object b)
        {
            if (m_keyDownDelegate != null)
                m_keyDownDelegate(a, b);
        }

        public void doubleClick(object a, object b)
        {
            if (m_doubleClickDelegate != null)
                m_doubleClickDelegate(a, b);
        }

        public void layout(object a, object b)
        {
            if (m_layoutDelegate != null)
                m_layoutDelegate(a, b);
        }

        public void mouseDown(object a, object b)
        {
            if (m_mouseDownDelegate != null)
                m_mouseDownDelegate(a, b);
        }

        public void mouseMove(object a, object b)
        {
            if (m_mouseMoveDelegate != null)
                m_mouseMoveDelegate(a, b);
        }

        public void keyPress(object a, object b)
        {
            if (m_keyPressDelegate != null)
                m_keyPressDelegate(a, b);
        }

        public void resize(object a, object b)
        {
            if (m_resizeDelegate != null)
                m_resizeDelegate(a, b);
        }

        public void mouseEnter(object a, object b)
        {
            if (m_mouseEnterDelegate != null)
                m_mouseEnterDelegate(a, b);
        }

        public void mouseLeave(object a, object b)
        {
            if (m_mouseLeaveDelegate != null)
                m_mouseLeaveDelegate(a, b);
        }

        public void mouseWheel(object a, object b)
        {
            if (m_mouseWheelDelegate != null)
                m_mouseWheelDelegate(a, b);
        }

        /// <summary>
        /// Last of the forwarders; any new notification added to the interface needs a matching
        /// delegate field and a method like this one.
        /// </summary>
        public void mouseUp(object a, object b)
        {
            if (m_mouseUpDelegate != null)
                m_mouseUpDelegate(a, b);
        }

        /// <summary>
        /// Internal, so only code in this assembly can create a sink; the explicit nulls and zero
        /// repeat the field defaults and leave the sink with no handlers attached.
        /// </summary>
        internal _AnywhereBoxEvents_SinkHelper()
        {
            m_dwCookie = 0;
            m_clickDelegate = null;
            m_helpDelegate = null;
            m_moveDelegate = null;
            m_keyUpDelegate = null;
            m_paintDelegate = null;
            m_RequestApplyDelegate = null;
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
