/*
 * Receives the custom-condition control's events through the _CustomConditionEvents interface and
 * passes each one, with its two object arguments unchanged, to the matching public delegate field.
 * Code in the same assembly creates an instance, stores handlers in those fields, and the
 * interface methods then forward each call. The only state is sixteen delegate fields and the
 * integer m_dwCookie, all set to null or 0 by the constructor, so no event reaches a handler until
 * its field is assigned.
 */
namespace EvviZa
{
    using System.Runtime.InteropServices;
    using System.Runtime;

    /// <summary>
    /// FHidden hides this type in the type library, and ClassInterfaceType.None stops a class
    /// interface from being generated, so COM clients reach the object only through
    /// _CustomConditionEvents.
    /// </summary>
    [TypeLibType(((TypeLibTypeFlags) (TypeLibTypeFlags.FHidden))), ClassInterface(ClassInterfaceType.None)]
    public sealed class _CustomConditionEvents_SinkHelper : _CustomConditionEvents
    {
        /// <summary>
        /// Each field is a delegate, so one field can hold several handlers chained with +=, and
        /// they run in order on every call. Clearing a field with null drops its event again.
        /// </summary>
        public _CustomConditionEvents_clickEventHandler m_clickDelegate;
        public _CustomConditionEvents_helpEventHandler m_helpDelegate;
        public _CustomConditionEvents_moveEventHandler m_moveDelegate;
        public _CustomConditionEvents_keyUpEventHandler m_keyUpDelegate;
        public _CustomConditionEvents_paintEventHandler m_paintDelegate;
        public _CustomConditionEvents_keyDownEventHandler m_keyDownDelegate;
        public _CustomConditionEvents_doubleClickEventHandler m_doubleClickDelegate;
        public _CustomConditionEvents_layoutEventHandler m_layoutDelegate;
        public _CustomConditionEvents_mouseDownEventHandler m_mouseDownDelegate;
        public _CustomConditionEvents_mouseMoveEventHandler m_mouseMoveDelegate;
        public _CustomConditionEvents_keyPressEventHandler m_keyPressDelegate;
        public _CustomConditionEvents_resizeEventHandler m_resizeDelegate;
        public _CustomConditionEvents_mouseEnterEventHandler m_mouseEnterDelegate;
        public _CustomConditionEvents_mouseLeaveEventHandler m_mouseLeaveDelegate;
        public _CustomConditionEvents_mouseWheelEventHandler m_mouseWheelDelegate;
        public _CustomConditionEvents_mouseUpEventHandler m_mouseUpDelegate;
        /// <summary>
        /// Set to 0 by the constructor; none of the forwarding methods depend on it.
        /// </summary>
        public int m_dwCookie;

        /// <summary>
        /// When m_clickDelegate is null the call returns normally with no error, so unhandled
        /// events are dropped quietly. An exception thrown by a handler is not caught here and
        /// leaves this method.
        /// </summary>
        public void click(object a, object b)
        {
            if (m_clickDelegate != null)
            {
                m_clickDelegate(a, b);
            }
            return;
        }

        public void help(object a, object b)
        {
            if (m_helpDelegate != null)
            {
                m_helpDelegate(a, b);
            }
            return;
        }

        public void move(object a, object b)
        {
            if (m_moveDelegate != null)
            {
                m_moveDelegate(a, b);
            }
            return;
        }

        /// <summary>
        /// The key and mouse methods below follow the same check-then-invoke pattern, with a and b
        /// passed through as plain objects and not inspected or converted.
        /// </summary>
        public void keyUp(object a, object b)
        {
            if (m_keyUpDelegate != null)
            {
                m_keyUpDelegate(a, b);
            }
            return;
        }

        public void paint(object a, object b)
        {
            if (m_paintDelegate != null)
            {
                m_paintDelegate(a, b);
            }
            return;
        }

        public void keyDown(object a, object b)
        {
            if (m_keyDownDelegate != null)
            {
                m_keyDownDelegate(a, b);
            }
            return;
        }

        public void doubleClick(object a, object b)
        {
            if (m_doubleClickDelegate != null)
            {
                m_doubleClickDelegate(a, b);
            }
            return;
        }

        public void layout(object a, object b)
        {
            if (m_layoutDelegate != null)
            {
                m_layoutDelegate(a, b);
            }
            return;
        }

        public void mouseDown(object a, object b)
        {
            if (m_mouseDownDelegate != null)
            {
                m_mouseDownDelegate(a, b);
            }
            return;
        }

        public void mouseMove(object a, object b)
        {
            if (m_mouseMoveDelegate != null)
            {
                m_mouseMoveDelegate(a, b);
            }
            return;
        }

        public void keyPress(object a, object b)
        {
            if (m_keyPressDelegate != null)
            {
                m_keyPressDelegate(a, b);
            }
            return;
        }

        public void resize(object a, object b)
        {
            if (m_resizeDelegate != null)
            {
                m_resizeDelegate(a, b);
            }
            return;
        }

        public void mouseEnter(object a, object b)
        {
            if (m_mouseEnterDelegate != null)
            {
                m_mouseEnterDelegate(a, b);
            }
            return;
        }

        public void mouseLeave(object a, object b)
        {
            if (m_mouseLeaveDelegate != null)
            {
                m_mouseLeaveDelegate(a, b);
            }
            return;
        }

        public void mouseWheel(object a, object b)
        {
            if (m_mouseWheelDelegate != null)
            {
                m_mouseWheelDelegate(a, b);
            }
            return;
        }

        /// <summary>
        /// mouseUp has no tie to mouseDown here; each handler is looked up and run on its own.
        /// </summary>
        public void mouseUp(object a, object b)
        {
            if (m_mouseUpDelegate != null)
            {
                m_mouseUpDelegate(a, b);
            }
            return;
        }

        /// <summary>
        /// Because the constructor is internal, only code in this assembly can create a sink, so
        /// outside callers cannot make one.
        /// </summary>
        internal _CustomConditionEvents_SinkHelper()
        {
            // Starting every field at null or 0 means each event is ignored until its handler is
            // assigned.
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
            return;
        }
    }
}
