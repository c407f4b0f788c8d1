/*
 * The .NET view of the _RevdentrEvents source interface: one event per callback, typed by the
 * callback's delegate. ComEventInterface has the runtime hand += and -= on a COM object to
 * _RevdentrEvents_EventProvider, which advises one sink per handler on the object's connection
 * point.
 */
namespace EvviZa
{
    using System.Runtime.InteropServices;

    [ComEventInterface(typeof(_RevdentrEvents), typeof(_RevdentrEvents_EventProvider)), TypeLibType(TypeLibTypeFlags.FHidden), ComVisible(false)]
    public interface _RevdentrEvents_Event
    {
        event _RevdentrEvents_clickEventHandler click;
        event _RevdentrEvents_doubleClickEventHandler doubleClick;
        event _RevdentrEvents_helpEventHandler help;
        event _RevdentrEvents_keyDownEventHandler keyDown;
        event _RevdentrEvents_keyPressEventHandler keyPress;
        event _RevdentrEvents_keyUpEventHandler keyUp;
        event _RevdentrEvents_layoutEventHandler layout;
        event _RevdentrEvents_moveEventHandler move;
        event _RevdentrEvents_mouseDownEventHandler mouseDown;
        event _RevdentrEvents_mouseEnterEventHandler mouseEnter;
        event _RevdentrEvents_mouseLeaveEventHandler mouseLeave;
        event _RevdentrEvents_mouseMoveEventHandler mouseMove;
        event _RevdentrEvents_mouseUpEventHandler mouseUp;
        event _RevdentrEvents_mouseWheelEventHandler mouseWheel;
        event _RevdentrEvents_paintEventHandler paint;
        event _RevdentrEvents_resizeEventHandler resize;
    }
}
