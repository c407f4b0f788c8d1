/*
 * The .NET view of the _LANDAFENTimerEvents source interface: one event per callback, typed by the
 * callback's delegate. ComEventInterface has the runtime hand += and -= on a COM object to
 * _DBWTimerEvents_EventProvider, which advises one sink per handler on the object's connection
 * point.
 */
namespace EvviZa
{
    using System.Runtime.InteropServices;

    [ComEventInterface(typeof(_LANDAFENTimerEvents), typeof(_DBWTimerEvents_EventProvider)), TypeLibType(TypeLibTypeFlags.FHidden), ComVisible(false)]
    public interface _LANDAFENTimerEvents_Event
    {
        event _LANDAFENTimerEvents_clickEventHandler click;
        event _LANDAFENTimerEvents_helpEventHandler help;
        event _LANDAFENTimerEvents_moveEventHandler move;
        event _LANDAFENTimerEvents_keyUpEventHandler keyUp;
        event _LANDAFENTimerEvents_paintEventHandler paint;
        event _LANDAFENTimerEvents_keyDownEventHandler keyDown;
        event _LANDAFENTimerEvents_doubleClickEventHandler doubleClick;
        event _LANDAFENTimerEvents_layoutEventHandler layout;
        event _LANDAFENTimerEvents_mouseDownEventHandler mouseDown;
        event _LANDAFENTimerEvents_mouseMoveEventHandler mouseMove;
        event _LANDAFENTimerEvents_keyPressEventHandler keyPress;
        event _LANDAFENTimerEvents_resizeEventHandler resize;
        event _LANDAFENTimerEvents_mouseEnterEventHandler mouseEnter;
        event _LANDAFENTimerEvents_mouseLeaveEventHandler mouseLeave;
        event _LANDAFENTimerEvents_mouseWheelEventHandler mouseWheel;
        event _LANDAFENTimerEvents_mouseUpEventHandler mouseUp;
        event _LANDAFENTimerEvents_TimerOffEventHandler TimerOff;
    }
}
