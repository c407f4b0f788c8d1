/*
 * The .NET view of the _IoSigButtonsBarEvents source interface: one event per callback, typed by
 * the callback's delegate. ComEventInterface has the runtime hand += and -= on a COM object to
 * _IoSigButtonsBarEvents_EventProvider, which advises one sink per handler on the object's
 * connection point.
 */
namespace EvviZa
{
    using System.Runtime.InteropServices;

    [ComEventInterface(typeof(_IoSigButtonsBarEvents), typeof(_IoSigButtonsBarEvents_EventProvider)), TypeLibType(TypeLibTypeFlags.FHidden), ComVisible(false)]
    public interface _IoSigButtonsBarEvents_Event
    {
        event _IoSigButtonsBarEvents_clickEventHandler click;
        event _IoSigButtonsBarEvents_OkEventHandler Ok;
        event _IoSigButtonsBarEvents_BackEventHandler Back;
        event _IoSigButtonsBarEvents_helpEventHandler help;
        event _IoSigButtonsBarEvents_moveEventHandler move;
        event _IoSigButtonsBarEvents_keyUpEventHandler keyUp;
        event _IoSigButtonsBarEvents_paintEventHandler paint;
        event _IoSigButtonsBarEvents_keyDownEventHandler keyDown;
        event _IoSigButtonsBarEvents_CancelEventHandler Cancel;
        event _IoSigButtonsBarEvents_doubleClickEventHandler doubleClick;
        event _IoSigButtonsBarEvents_layoutEventHandler layout;
        event _IoSigButtonsBarEvents_mouseDownEventHandler mouseDown;
        event _IoSigButtonsBarEvents_mouseMoveEventHandler mouseMove;
        event _IoSigButtonsBarEvents_keyPressEventHandler keyPress;
        event _IoSigButtonsBarEvents_resizeEventHandler resize;
        event _IoSigButtonsBarEvents_mouseEnterEventHandler mouseEnter;
        event _IoSigButtonsBarEvents_mouseLeaveEventHandler mouseLeave;
        event _IoSigButtonsBarEvents_mouseWheelEventHandler mouseWheel;
        event _IoSigButtonsBarEvents_mouseUpEventHandler mouseUp;
    }
}
