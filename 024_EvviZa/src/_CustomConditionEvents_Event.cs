/*
 * The .NET view of the _CustomConditionEvents source interface: one event per callback, typed by
 * the callback's delegate. ComEventInterface has the runtime hand += and -= on a COM object to
 * _CustomConditionEvents_EventProvider, which advises one sink per handler on the object's
 * connection point.
 */
namespace EvviZa
{
    using System.Runtime.InteropServices;

    [ComEventInterface(typeof(_CustomConditionEvents), typeof(_CustomConditionEvents_EventProvider)), TypeLibType(TypeLibTypeFlags.FHidden), ComVisible(false)]
    public interface _CustomConditionEvents_Event
    {
        event _CustomConditionEvents_clickEventHandler click;
        event _CustomConditionEvents_helpEventHandler help;
        event _CustomConditionEvents_moveEventHandler move;
        event _CustomConditionEvents_keyUpEventHandler keyUp;
        event _CustomConditionEvents_paintEventHandler paint;
        event _CustomConditionEvents_keyDownEventHandler keyDown;
        event _CustomConditionEvents_doubleClickEventHandler doubleClick;
        event _CustomConditionEvents_layoutEventHandler layout;
        event _CustomConditionEvents_mouseDownEventHandler mouseDown;
        event _CustomConditionEvents_mouseMoveEventHandler mouseMove;
        event _CustomConditionEvents_keyPressEventHandler keyPress;
        event _CustomConditionEvents_resizeEventHandler resize;
        event _CustomConditionEvents_mouseEnterEventHandler mouseEnter;
        event _CustomConditionEvents_mouseLeaveEventHandler mouseLeave;
        event _CustomConditionEvents_mouseWheelEventHandler mouseWheel;
        event _CustomConditionEvents_mouseUpEventHandler mouseUp;
    }
}
