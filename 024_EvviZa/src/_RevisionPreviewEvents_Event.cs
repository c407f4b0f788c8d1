/*
 * The .NET view of the _RevisionPreviewEvents source interface: one event per callback, typed by
 * the callback's delegate. ComEventInterface has the runtime hand += and -= on a COM object to
 * _RevisionPreviewEvents_EventProvider, which advises one sink per handler on the object's
 * connection point.
 */
namespace EvviZa
{
    using System.Runtime.InteropServices;

    [ComEventInterface(typeof(_RevisionPreviewEvents), typeof(_RevisionPreviewEvents_EventProvider)), TypeLibType(TypeLibTypeFlags.FHidden), ComVisible(false)]
    public interface _RevisionPreviewEvents_Event
    {
        event _RevisionPreviewEvents_clickEventHandler click;
        event _RevisionPreviewEvents_helpEventHandler help;
        event _RevisionPreviewEvents_moveEventHandler move;
        event _RevisionPreviewEvents_keyUpEventHandler keyUp;
        event _RevisionPreviewEvents_paintEventHandler paint;
        event _RevisionPreviewEvents_keyDownEventHandler keyDown;
        event _RevisionPreviewEvents_doubleClickEventHandler doubleClick;
        event _RevisionPreviewEvents_layoutEventHandler layout;
        event _RevisionPreviewEvents_mouseDownEventHandler mouseDown;
        event _RevisionPreviewEvents_mouseMoveEventHandler mouseMove;
        event _RevisionPreviewEvents_keyPressEventHandler keyPress;
        event _RevisionPreviewEvents_resizeEventHandler resize;
        event _RevisionPreviewEvents_mouseEnterEventHandler mouseEnter;
        event _RevisionPreviewEvents_mouseLeaveEventHandler mouseLeave;
        event _RevisionPreviewEvents_mouseWheelEventHandler mouseWheel;
        event _RevisionPreviewEvents_mouseUpEventHandler mouseUp;
    }
}
