/*
 * The .NET view of the _FilterConditionEvents source interface: one event per callback, typed by
 * the callback's delegate. ComEventInterface has the runtime hand += and -= on a COM object to
 * _FilterConditionEvents_EventProvider, which advises one sink per handler on the object's
 * connection point.
 */
namespace EvviZa
{
    using System.Runtime.InteropServices;

    [ComEventInterface(typeof(_FilterConditionEvents), typeof(_FilterConditionEvents_EventProvider)), TypeLibType(TypeLibTypeFlags.FHidden), ComVisible(false)]
    public interface _FilterConditionEvents_Event
    {
        event _FilterConditionEvents_clickEventHandler click;
        event _FilterConditionEvents_helpEventHandler help;
        event _FilterConditionEvents_moveEventHandler move;
        event _FilterConditionEvents_keyUpEventHandler keyUp;
        event _FilterConditionEvents_paintEventHandler paint;
        event _FilterConditionEvents_keyDownEventHandler keyDown;
        event _FilterConditionEvents_doubleClickEventHandler doubleClick;
        event _FilterConditionEvents_layoutEventHandler layout;
        event _FilterConditionEvents_mouseDownEventHandler mouseDown;
        event _FilterConditionEvents_mouseMoveEventHandler mouseMove;
        event _FilterConditionEvents_keyPressEventHandler keyPress;
        event _FilterConditionEvents_removeEventHandler remove;
        event _FilterConditionEvents_resizeEventHandler resize;
        event _FilterConditionEvents_mouseEnterEventHandler mouseEnter;
        event _FilterConditionEvents_mouseLeaveEventHandler mouseLeave;
        event _FilterConditionEvents_mouseWheelEventHandler mouseWheel;
        event _FilterConditionEvents_mouseUpEventHandler mouseUp;
    }
}
