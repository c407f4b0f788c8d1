/*
 * The .NET view of the _JPreviewPanelEvents source interface: one event per callback, typed by the
 * callback's delegate. ComEventInterface has the runtime hand += and -= on a COM object to
 * _JPreviewPanelEvents_EventProvider, which advises one sink per handler on the object's
 * connection point.
 */
namespace EvviZa
{
    using System.Runtime.InteropServices;

    [ComEventInterface(typeof(_JPreviewPanelEvents), typeof(_JPreviewPanelEvents_EventProvider)), TypeLibType(TypeLibTypeFlags.FHidden), ComVisible(false)]
    public interface _JPreviewPanelEvents_Event
    {
        event _JPreviewPanelEvents_clickEventHandler click;
        event _JPreviewPanelEvents_helpEventHandler help;
        event _JPreviewPanelEvents_moveEventHandler move;
        event _JPreviewPanelEvents_keyUpEventHandler keyUp;
        event _JPreviewPanelEvents_paintEventHandler paint;
        event _JPreviewPanelEvents_keyDownEventHandler keyDown;
        event _JPreviewPanelEvents_doubleClickEventHandler doubleClick;
        event _JPreviewPanelEvents_layoutEventHandler layout;
        event _JPreviewPanelEvents_mouseDownEventHandler mouseDown;
        event _JPreviewPanelEvents_mouseMoveEventHandler mouseMove;
        event _JPreviewPanelEvents_keyPressEventHandler keyPress;
        event _JPreviewPanelEvents_resizeEventHandler resize;
        event _JPreviewPanelEvents_mouseEnterEventHandler mouseEnter;
        event _JPreviewPanelEvents_mouseLeaveEventHandler mouseLeave;
        event _JPreviewPanelEvents_mouseWheelEventHandler mouseWheel;
        event _JPreviewPanelEvents_mouseUpEventHandler mouseUp;
    }
}
