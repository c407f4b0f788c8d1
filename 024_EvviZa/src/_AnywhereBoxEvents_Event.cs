/*
 * The .NET view of the _AnywhereBoxEvents source interface: one event per callback, typed by the
 * callback's delegate. ComEventInterface has the runtime hand += and -= on a COM object to
 * _AnywhereBoxEvents_EventProvider, which advises one sink per handler on the object's connection
 * point.
 */
namespace EvviZa
{
    using System.Runtime.InteropServices;

    [ComEventInterface(typeof(_AnywhereBoxEvents), typeof(_AnywhereBoxEvents_EventProvider)), TypeLibType(TypeLibTypeFlags.FHidden), ComVisible(false)]
    public interface _AnywhereBoxEvents_Event
    {
        event _AnywhereBoxEvents_clickEventHandler click;
        event _AnywhereBoxEvents_helpEventHandler help;
        event _AnywhereBoxEvents_moveEventHandler move;
        event _AnywhereBoxEvents_keyUpEventHandler keyUp;
        event _AnywhereBoxEvents_paintEventHandler paint;
        event _AnywhereBoxEvents_RequestApplyEventHandler RequestApply;
        event _AnywhereBoxEvents_keyDownEventHandler keyDown;
        event _AnywhereBoxEvents_doubleClickEventHandler doubleClick;
        event _AnywhereBoxEvents_layoutEventHandler layout;
        event _AnywhereBoxEvents_mouseDownEventHandler mouseDown;
        event _AnywhereBoxEvents_mouseMoveEventHandler mouseMove;
        event _AnywhereBoxEvents_keyPressEventHandler keyPress;
        event _AnywhereBoxEvents_resizeEventHandler resize;
        event _AnywhereBoxEvents_mouseEnterEventHandler mouseEnter;
        event _AnywhereBoxEvents_mouseLeaveEventHandler mouseLeave;
        event _AnywhereBoxEvents_mouseWheelEventHandler mouseWheel;
        event _AnywhereBoxEvents_mouseUpEventHandler mouseUp;
    }
}
