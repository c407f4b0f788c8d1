/*
 * Receives preview-component events through the _RevisionPreviewEvents interface and passes each
 * one on to a delegate the host has stored in the matching public field. Each of the sixteen event
 * methods checks its own field. If the field is null, the event is dropped. Otherwise the delegate
 * is called with both arguments unchanged. The only shared state is these fields plus m_dwCookie,
 * and a new instance starts with all of them empty, so the host must assign delegates before any
 * event reaches its code.
 */
using Microsoft.Win32;
using System.Runtime.InteropServices;
namespace EvviZa
{
    /// <summary>
    /// With ClassInterfaceType.None, no class interface is generated, so COM clients see only the
    /// implemented event interface. FHidden marks the type as hidden in type-library browsers.
    /// </summary>
    [System.Runtime.InteropServices.TypeLibType(System.Runtime.InteropServices.TypeLibTypeFlags.FHidden)]
    [System.Runtime.InteropServices.ClassInterface(System.Runtime.InteropServices.ClassInterfaceType.None)]
    public sealed class _RevisionPreviewEvents_SinkHelper : _RevisionPreviewEvents
    {
        /// <summary>
        /// Each field is public and holds at most one delegate for one event. Assigning a field
        /// replaces its previous value, and a null field silences that event.
        /// </summary>
        public _RevisionPreviewEvents_clickEventHandler m_clickDelegate;
        public _RevisionPreviewEvents_helpEventHandler m_helpDelegate;
        public _RevisionPreviewEvents_moveEventHandler m_moveDelegate;
        public _RevisionPreviewEvents_keyUpEventHandler m_keyUpDelegate;
        public _RevisionPreviewEvents_paintEventHandler m_paintDelegate;
        public _RevisionPreviewEvents_keyDownEventHandler m_keyDownDelegate;
        public _RevisionPreviewEvents_doubleClickEventHandler m_doubleClickDelegate;
        public _RevisionPreviewEvents_layoutEventHandler m_layoutDelegate;
        public _RevisionPreviewEvents_mouseDownEventHandler m_mouseDownDelegate;
        public _RevisionPreviewEvents_mouseMoveEventHandler m_mouseMoveDelegate;
        public _RevisionPreviewEvents_keyPressEventHandler m_keyPressDelegate;
        public _RevisionPreviewEvents_resizeEventHandler m_resizeDelegate;
        public _RevisionPreviewEvents_mouseEnterEventHandler m_mouseEnterDelegate;
        public _RevisionPreviewEvents_mouseLeaveEventHandler m_mouseLeaveDelegate;
        public _RevisionPreviewEvents_mouseWheelEventHandler m_mouseWheelDelegate;
        public _RevisionPreviewEvents_mouseUpEventHandler m_mouseUpDelegate;
        /// <summary>
        /// This value is public and starts at 0. Nothing in this class reads or changes it after
        /// construction.
        /// </summary>
        public int m_dwCookie;
        /// <summary>
        /// Every handler method below follows this pattern. For example, while m_clickDelegate is
        /// null a click returns at once with no effect. If the delegate combines several handlers,
        /// each one runs in order, and an exception thrown by a handler propagates back to the
        /// caller of click.
        /// </summary>
        public void click(object a, object b)
        {
            if (m_clickDelegate == null)
                return;
            m_clickDelegate(a, b);
        }
        public void help(object a, object b)
        {
            if (m_helpDelegate == null)
                return;
            m_helpDelegate(a, b);
        }
        public void move(object a, object b)
        {
            if (m_moveDelegate == null)
                return;
            m_moveDelegate(a, b);
        }
        public void keyUp(object a, object b)
        {
            if (m_keyUpDelegate == null)
                return;
            m_keyUpDelegate(a, b);
        }
        public void paint(object a, object b)
        {
            if (m_paintDelegate == null)
                return;
            m_paintDelegate(a, b);
        }
        public void keyDown(object a, object b)
        {
            if (m_keyDownDelegate == null)
                return;
            m_keyDownDelegate(a, b);
        }
        /// <summary>
        /// A double click is a separate event from click, so a host that sets only m_clickDelegate
        /// receives nothing from this method.
        /// </summary>
        public void doubleClick(object a, object b)
        {
            if (m_doubleClickDelegate == null)
                return;
            m_doubleClickDelegate(a, b);
        }
        public void layout(object a, object b)
        {
            if (m_layoutDelegate == null)
                return;
            m_layoutDelegate(a, b);
        }
        public void mouseDown(object a, object b)
        {
            if (m_mouseDownDelegate == null)
                return;
            m_mouseDownDelegate(a, b);
        }
        public void mouseMove(object a, object b)
        {
            if (m_mouseMoveDelegate == null)
                return;
            m_mouseMoveDelegate(a, b);
        }
        public void keyPress(object a, object b)
        {
            if (m_keyPressDelegate == null)
                return;
            m_keyPressDelegate(a, b);
        }
        public void resize(object a, object b)
        {
            if (m_resizeDelegate == null)
                return;
            m_resizeDelegate(a, b);
        }
        public void mouseEnter(object a, object b)
        {
            if (m_mouseEnterDelegate == null)
                return;
            m_mouseEnterDelegate(a, b);
        }
        public void mouseLeave(object a, object b)
        {
            if (m_mouseLeaveDelegate == null)
                return;
            m_mouseLeaveDelegate(a, b);
        }
        /// <summary>
        /// Like every other method here, both arguments are passed through untouched, without
        /// checks or conversion.
        /// </summary>
        public void mouseWheel(object a, object b)
        {
            if (m_mouseWheelDelegate == null)
                return;
            m_mouseWheelDelegate(a, b);
        }
        public void mouseUp(object a, object b)
        {
            if (m_mouseUpDelegate == null)
                return;
            m_mouseUpDelegate(a, b);
        }

        /// <summary>
        /// The constructor is internal, so only code in this assembly can create a sink. These
        /// assignments repeat the runtime's defaults, leaving every event silent until a delegate
        /// is assigned.
        /// </summary>
        internal _RevisionPreviewEvents_SinkHelper()
        {
            m_dwCookie = 0;
            m_clickDelegate = null;
            m_helpDelegate = null;
            m_moveDelegate = null;
            m_keyUpDelegate = null;
            m_paintDelegate = null;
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
