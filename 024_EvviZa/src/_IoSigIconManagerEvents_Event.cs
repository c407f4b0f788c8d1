/*
 * The .NET view of the _IoSigIconManagerEvents source interface: one event per callback, typed by
 * the callback's delegate. ComEventInterface has the runtime hand += and -= on a COM object to
 * _IoSigIconManagerEvents_EventProvider, which advises one sink per handler on the object's
 * connection point.
 */
namespace EvviZa
{
    using System.Runtime.InteropServices;

    [ComEventInterface(typeof(_IoSigIconManagerEvents), typeof(_IoSigIconManagerEvents_EventProvider)), TypeLibType(TypeLibTypeFlags.FHidden), ComVisible(false)]
    public interface _IoSigIconManagerEvents_Event
    {
        event _IoSigIconManagerEvents_clickEventHandler click;
        event _IoSigIconManagerEvents_helpEventHandler help;
        event _IoSigIconManagerEvents_moveEventHandler move;
        event _IoSigIconManagerEvents_keyUpEventHandler keyUp;
        event _IoSigIconManagerEvents_paintEventHandler paint;
        event _IoSigIconManagerEvents_keyDownEventHandler keyDown;
        event _IoSigIconManagerEvents_doubleClickEventHandler doubleClick;
        event _IoSigIconManagerEvents_layoutEventHandler layout;
        event _IoSigIconManagerEvents_mouseDownEventHandler mouseDown;
        event _IoSigIconManagerEvents_mouseMoveEventHandler mouseMove;
        event _IoSigIconManagerEvents_keyPressEventHandler keyPress;
        event _IoSigIconManagerEvents_resizeEventHandler resize;
        event _IoSigIconManagerEvents_mouseEnterEventHandler mouseEnter;
        event _IoSigIconManagerEvents_mouseLeaveEventHandler mouseLeave;
        event _IoSigIconManagerEvents_mouseWheelEventHandler mouseWheel;
        event _IoSigIconManagerEvents_mouseUpEventHandler mouseUp;
    }
}
