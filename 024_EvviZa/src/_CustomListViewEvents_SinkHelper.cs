/*
 * Forwards each event call from the list-view component to whichever handler the host application
 * has attached for that event. The sealed sink class implements the _CustomListViewEvents
 * interface with one method per event. Each method looks up its own public delegate field and, if
 * it is set, passes the two arguments through unchanged. If the field is null, the call returns
 * without doing anything. The delegate fields are the only state, and code outside this class
 * fills them after construction.
 */
namespace EvviZa
{
    /// <summary>
    /// ClassInterfaceType.None means no class interface is generated, so COM clients reach this
    /// object only through _CustomListViewEvents. FHidden marks the type as hidden in its type
    /// library.
    /// </summary>
    [System.Runtime.InteropServices.TypeLibType(System.Runtime.InteropServices.TypeLibTypeFlags.FHidden)]
    [System.Runtime.InteropServices.ClassInterface(System.Runtime.InteropServices.ClassInterfaceType.None)]
    public sealed class _CustomListViewEvents_SinkHelper : _CustomListViewEvents
    {
        /// <summary>
        /// The fields are public so that the code which wires up the sink can assign a handler for
        /// each event. The sink never sets them itself beyond nulling them in the constructor. Each
        /// field maps to exactly one interface method, and a field left null means that event is
        /// silently dropped.
        /// </summary>
        public _CustomListViewEvents_clickEventHandler m_clickDelegate;
        public _CustomListViewEvents_helpEventHandler m_helpDelegate;
        public _CustomListViewEvents_moveEventHandler m_moveDelegate;
        public _CustomListViewEvents_keyUpEventHandler m_keyUpDelegate;
        public _CustomListViewEvents_paintEventHandler m_paintDelegate;
        public _CustomListViewEvents_keyDownEventHandler m_keyDownDelegate;
        public _CustomListViewEvents_RightClickEventHandler m_RightClickDelegate;
        public _CustomListViewEvents_doubleClickEventHandler m_doubleClickDelegate;
        public _CustomListViewEvents_layoutEventHandler m_layoutDelegate;
        public _CustomListViewEvents_mouseDownEventHandler m_mouseDownDelegate;
        public _CustomListViewEvents_mouseMoveEventHandler m_mouseMoveDelegate;
        public _CustomListViewEvents_keyPressEventHandler m_keyPressDelegate;
        public _CustomListViewEvents_resizeEventHandler m_resizeDelegate;
        public _CustomListViewEvents_mouseEnterEventHandler m_mouseEnterDelegate;
        public _CustomListViewEvents_mouseLeaveEventHandler m_mouseLeaveDelegate;
        public _CustomListViewEvents_mouseWheelEventHandler m_mouseWheelDelegate;
        public _CustomListViewEvents_SelectItemEventHandler m_SelectItemDelegate;
        public _CustomListViewEvents_mouseUpEventHandler m_mouseUpDelegate;
        /// <summary>
        /// The constructor sets this to zero, and no method in this class reads or changes it
        /// afterwards.
        /// </summary>
        public int m_dwCookie;

        /// <summary>
        /// Every event method follows the same pattern. It reads its delegate field once, skips the
        /// call when the field is null, and otherwise invokes the delegate with the caller's two
        /// objects. No inspection, conversion or copying happens here, so handlers receive exactly
        /// what the component sent.
        /// </summary>
        public void click(object a, object b)
        {
            if (m_clickDelegate != null)
            {
                // When several handlers are combined into one delegate, they run in order, and an
                // exception from any of them propagates back out of this method to the caller.
                m_clickDelegate(a, b);
                return;
            }
        }

        public void help(object a, object b)
        {
            if (m_helpDelegate != null)
            {
                m_helpDelegate(a, b);
                return;
            }
        }

        public void move(object a, object b)
        {
            if (m_moveDelegate != null)
            {
                m_moveDelegate(a, b);
                return;
            }
        }

        public void keyUp(object a, object b)
        {
            if (m_keyUpDelegate != null)
            {
                m_keyUpDelegate(a, b);
                return;
            }
        }

        public void paint(object a, object b)
        {
            if (m_paintDelegate != null)
            {
                m_paintDelegate(a, b);
                return;
            }
        }

        public void keyDown(object a, object b)
        {
            if (m_keyDownDelegate != null)
            {
                m_keyDownDelegate(a, b);
                return;
            }
        }

        /// <summary>
        /// This works like click, but reads m_RightClickDelegate. A null field drops right-clicks
        /// without any error.
        /// </summary>
        public void RightClick(object a, object b)
        {
            if (m_RightClickDelegate != null)
            {
                m_RightClickDelegate(a, b);
                return;
            }
        }

        public void doubleClick(object a, object b)
        {
            if (m_doubleClickDelegate != null)
            {
                m_doubleClickDelegate(a, b);
                return;
            }
        }

        public void layout(object a, object b)
        {
            if (m_layoutDelegate != null)
            {
                m_layoutDelegate(a, b);
                return;
            }
        }

        public void mouseDown(object a, object b)
        {
            if (m_mouseDownDelegate != null)
            {
                m_mouseDownDelegate(a, b);
                return;
            }
        }

        public void mouseMove(object a, object b)
        {
            if (m_mouseMoveDelegate != null)
            {
                m_mouseMoveDelegate(a, b);
                return;
            }
        }

        public void keyPress(object a, object b)
        {
            if (m_keyPressDelegate != null)
            {
                m_keyPressDelegate(a, b);
                return;
            }
        }

        public void resize(object a, object b)
        {
            if (m_resizeDelegate != null)
            {
                m_resizeDelegate(a, b);
                return;
            }
        }

        public void mouseEnter(object a, object b)
        {
            if (m_mouseEnterDelegate != null)
            {
                m_mouseEnterDelegate(a, b);
                return;
            }
        }

        public void mouseLeave(object a, object b)
        {
            if (m_mouseLeaveDelegate != null)
            {
                m_mouseLeaveDelegate(a, b);
                return;
            }
        }

        public void mouseWheel(object a, object b)
        {
            if (m_mouseWheelDelegate != null)
            {
                m_mouseWheelDelegate(a, b);
                return;
            }
        }

        /// <summary>
        /// Item selection is relayed the same way. Both arguments reach m_SelectItemDelegate
        /// unmodified, and nothing happens when no handler is attached.
        /// </summary>
        public void SelectItem(object a, object b)
        {
            if (m_SelectItemDelegate != null)
            {
                m_SelectItemDelegate(a, b);
                return;
            }
        }

        /// <summary>
        /// This is the last event method. It uses the same null check and pass-through, with
        /// m_mouseUpDelegate.
        /// </summary>
        public void mouseUp(object a, object b)
        {
            if (m_mouseUpDelegate != null)
            {
                m_mouseUpDelegate(a, b);
                return;
            }
        }

        /// <summary>
        /// The constructor is internal, so only code in this assembly can create a sink. It starts
        /// with every delegate null and m_dwCookie at zero, so no event reaches a handler until one
        /// is assigned.
        /// </summary>
        internal _CustomListViewEvents_SinkHelper()
        {
            m_dwCookie = 0;
            m_clickDelegate = null;
            m_helpDelegate = null;
            m_moveDelegate = null;
            m_keyUpDelegate = null;
            m_paintDelegate = null;
            m_keyDownDelegate = null;
            m_RightClickDelegate = null;
            m_doubleClickDelegate = null;
            m_layoutDelegate = null;
            m_mouseDownDelegate = null;
            m_mouseMoveDelegate = null;
            m_keyPressDelegate = null;
            m_resizeDelegate = null;
            m_mouseEnterDelegate = null;
            m_mouseLeaveDelegate = null;
            m_mouseWheelDelegate = null;
            m_SelectItemDelegate = null;
            m_mouseUpDelegate = null;
            return;
        }
    }
}
