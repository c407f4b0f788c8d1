/*
 * Relays notifications from the COM project-tree component to managed handlers. The COM side calls
 * one method of the _ProjectsTreeEvents interface per event, and that method reads the matching
 * public delegate field and, if it is set, invokes it with the two arguments exactly as received.
 * Handlers are attached or removed by assigning those fields, which start null, so any event that
 * arrives before an assignment is dropped. The methods share no state with each other, so they can
 * be called in any order and any number of times.
 */
namespace EvviZa
{
    using System;
    using System.Security;
    using System.Runtime.InteropServices;
    using System.Runtime.InteropServices.ComTypes;
    
    
    /// <summary>
    /// FHidden marks the type as hidden in the type library, and ClassInterfaceType.None stops a
    /// class interface being generated, so COM clients reach this object only through the
    /// _ProjectsTreeEvents interface it implements.
    /// </summary>
    [TypeLibType(TypeLibTypeFlags.FHidden)]
    [ClassInterface(ClassInterfaceType.None)]
    public sealed class _ProjectsTreeEvents_SinkHelper : _ProjectsTreeEvents
    {
        
        public int m_dwCookie = 0;
        
        // Delegate variable.
        public _ProjectsTreeEvents_clickEventHandler m_clickDelegate = null;
        
        // Delegate variable.
        public _ProjectsTreeEvents_BackEventHandler m_BackDelegate = null;
        
        // Delegate variable.
        public _ProjectsTreeEvents_helpEventHandler m_helpDelegate = null;
        
        // Delegate variable.
        public _ProjectsTreeEvents_moveEventHandler m_moveDelegate = null;
        
        // Delegate variable.
        public _ProjectsTreeEvents_keyUpEventHandler m_keyUpDelegate = null;
        
        // Delegate variable.
        public _ProjectsTreeEvents_paintEventHandler m_paintDelegate = null;
        
        // Delegate variable.
        public _ProjectsTreeEvents_UidSelectEventHandler m_UidSelectDelegate = null;
        
        // Delegate variable.
        public _ProjectsTreeEvents_keyDownEventHandler m_keyDownDelegate = null;
        
        // Delegate variable.
        public _ProjectsTreeEvents_doubleClickEventHandler m_doubleClickDelegate = null;
        
        // Delegate variable.
        public _ProjectsTreeEvents_layoutEventHandler m_layoutDelegate = null;
        
        // Delegate variable.
        public _ProjectsTreeEvents_FinalSelectEventHandler m_FinalSelectDelegate = null;
        
        // Delegate variable.
        public _ProjectsTreeEvents_mouseDownEventHandler m_mouseDownDelegate = null;
        
        // Delegate variable.
        public _ProjectsTreeEvents_mouseMoveEventHandler m_mouseMoveDelegate = null;
        
        // Delegate variable.
        public _ProjectsTreeEvents_keyPressEventHandler m_keyPressDelegate = null;
        
        // Delegate variable.
        public _ProjectsTreeEvents_resizeEventHandler m_resizeDelegate = null;
        
        // Delegate variable.
        public _ProjectsTreeEvents_mouseEnterEventHandler m_mouseEnterDelegate = null;
        
        // Delegate variable.
        public _ProjectsTreeEvents_mouseLeaveEventHandler m_mouseLeaveDelegate = null;
        
        // Delegate variable.
        public _ProjectsTreeEvents_mouseWheelEventHandler m_mouseWheelDelegate = null;
        
        // Delegate variable.
        public _ProjectsTreeEvents_selectEventHandler m_selectDelegate = null;
        
        // Delegate variable.
        public _ProjectsTreeEvents_mouseUpEventHandler m_mouseUpDelegate = null;
        
        /// <summary>
        /// Internal, so only code in this assembly can create the sink; because every delegate
        /// field starts null, a new instance ignores all events until handlers are assigned.
        /// </summary>
        internal _ProjectsTreeEvents_SinkHelper()
        {
        }
        
        /// <summary>
        /// Each event method follows the same pattern: when its delegate field is null the call
        /// returns with no effect and no error; otherwise the handler runs with a and b passed
        /// through unchanged, with no type check or conversion.
        /// </summary>
        public void click(object a, object b)
        {
            if ((this.m_clickDelegate != null))
            {
                // If several handlers were combined into this delegate, they all run in the order
                // they were added, and an exception thrown by any of them leaves this method and
                // skips the handlers after it.
                this.m_clickDelegate(a, b);
                return;
            }
        }
        
        /// <summary>
        /// Back is routed only to m_BackDelegate; a handler assigned for one event never fires for
        /// another, because every method reads its own field.
        /// </summary>
        public void Back(object a, object b)
        {
            if ((this.m_BackDelegate != null))
            {
                this.m_BackDelegate(a, b);
                return;
            }
        }
        
        public void help(object a, object b)
        {
            if ((this.m_helpDelegate != null))
            {
                this.m_helpDelegate(a, b);
                return;
            }
        }
        
        public void move(object a, object b)
        {
            if ((this.m_moveDelegate != null))
            {
                this.m_moveDelegate(a, b);
                return;
            }
        }
        
        public void keyUp(object a, object b)
        {
            if ((this.m_keyUpDelegate != null))
            {
                this.m_keyUpDelegate(a, b);
                return;
            }
        }
        
        /// <summary>
        /// The handler runs synchronously on the calling thread, so a slow paint handler holds up
        /// the caller until it returns.
        /// </summary>
        public void paint(object a, object b)
        {
            if ((this.m_paintDelegate != null))
            {
                this.m_paintDelegate(a, b);
                return;
            }
        }
        
        /// <summary>
        /// UidSelect, select and FinalSelect are three separate notifications with separate fields,
        /// so setting m_selectDelegate alone does not deliver UidSelect or FinalSelect calls.
        /// </summary>
        public void UidSelect(object a, object b)
        {
            if ((this.m_UidSelectDelegate != null))
            {
                this.m_UidSelectDelegate(a, b);
                return;
            }
        }
        
        public void keyDown(object a, object b)
        {
            if ((this.m_keyDownDelegate != null))
            {
                this.m_keyDownDelegate(a, b);
                return;
            }
        }
        
        public void doubleClick(object a, object b)
        {
            if ((this.m_doubleClickDelegate != null))
            {
                this.m_doubleClickDelegate(a, b);
                return;
            }
        }
        
        public void layout(object a, object b)
        {
            if ((this.m_layoutDelegate != null))
            {
                this.m_layoutDelegate(a, b);
                return;
            }
        }
        
        public void FinalSelect(object a, object b)
        {
            if ((this.m_FinalSelectDelegate != null))
            {
                this.m_FinalSelectDelegate(a, b);
                return;
            }
        }
        
        public void mouseDown(object a, object b)
        {
            if ((this.m_mouseDownDelegate != null))
            {
                this.m_mouseDownDelegate(a, b);
                return;
            }
        }
        
        /// <summary>
        /// mouseMove can arrive often; while m_mouseMoveDelegate is null, each call costs only the
        /// null check.
        /// </summary>
        public void mouseMove(object a, object b)
        {
            if ((this.m_mouseMoveDelegate != null))
            {
                this.m_mouseMoveDelegate(a, b);
                return;
            }
        }
        
        public void keyPress(object a, object b)
        {
            if ((this.m_keyPressDelegate != null))
            {
                this.m_keyPressDelegate(a, b);
                return;
            }
        }
        
        public void resize(object a, object b)
        {
            if ((this.m_resizeDelegate != null))
            {
                this.m_resizeDelegate(a, b);
                return;
            }
        }
        
        public void mouseEnter(object a, object b)
        {
            if ((this.m_mouseEnterDelegate != null))
            {
                this.m_mouseEnterDelegate(a, b);
                return;
            }
        }
        
        public void mouseLeave(object a, object b)
        {
            if ((this.m_mouseLeaveDelegate != null))
            {
                this.m_mouseLeaveDelegate(a, b);
                return;
            }
        }
        
        public void mouseWheel(object a, object b)
        {
            if ((this.m_mouseWheelDelegate != null))
            {
                this.m_mouseWheelDelegate(a, b);
                return;
            }
        }
        
        public void select(object a, object b)
        {
            if ((this.m_selectDelegate != null))
            {
                this.m_selectDelegate(a, b);
                return;
            }
        }
        
        /// <summary>
        /// The delegate is read from its field on every call rather than cached, so replacing a
        /// field while events are arriving changes which handler the next call uses.
        /// </summary>
        public void mouseUp(object a, object b)
        {
            if ((this.m_mouseUpDelegate != null))
            {
                this.m_mouseUpDelegate(a, b);
                // Nothing follows the if, so this return and the null case end the call the same
                // way, and no value is reported back to the caller in either case.
                return;
            }
        }
    }
}
