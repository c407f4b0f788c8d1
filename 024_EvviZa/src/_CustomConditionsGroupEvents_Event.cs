/*
 * The .NET view of the _CustomConditionsGroupEvents source interface: one event per callback,
 * typed by the callback's delegate. ComEventInterface has the runtime hand += and -= on a COM
 * object to _CustomConditionsGroupEvents_EventProvider, which advises one sink per handler on the
 * object's connection point.
 */
namespace EvviZa
{
    using System.Runtime.InteropServices;

    [ComEventInterface(typeof(_CustomConditionsGroupEvents), typeof(_CustomConditionsGroupEvents_EventProvider)), TypeLibType(TypeLibTypeFlags.FHidden), ComVisible(false)]
    public interface _CustomConditionsGroupEvents_Event
    {
        event _CustomConditionsGroupEvents_clickEventHandler click;
        event _CustomConditionsGroupEvents_helpEventHandler help;
        event _CustomConditionsGroupEvents_moveEventHandler move;
        event _CustomConditionsGroupEvents_keyUpEventHandler keyUp;
        event _CustomConditionsGroupEvents_paintEventHandler paint;
        event _CustomConditionsGroupEvents_keyDownEventHandler keyDown;
        event _CustomConditionsGroupEvents_doubleClickEventHandler doubleClick;
        event _CustomConditionsGroupEvents_RequestResizeEventHandler RequestResize;
        event _CustomConditionsGroupEvents_layoutEventHandler layout;
        event _CustomConditionsGroupEvents_RequestUpdateEventHandler RequestUpdate;
        event _CustomConditionsGroupEvents_mouseDownEventHandler mouseDown;
        event _CustomConditionsGroupEvents_mouseMoveEventHandler mouseMove;
        event _CustomConditionsGroupEvents_keyPressEventHandler keyPress;
        event _CustomConditionsGroupEvents_resizeEventHandler resize;
        event _CustomConditionsGroupEvents_mouseEnterEventHandler mouseEnter;
        event _CustomConditionsGroupEvents_mouseLeaveEventHandler mouseLeave;
        event _CustomConditionsGroupEvents_mouseWheelEventHandler mouseWheel;
        event _CustomConditionsGroupEvents_mouseUpEventHandler mouseUp;
    }
}
