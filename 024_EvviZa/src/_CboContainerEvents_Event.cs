/*
 * The .NET view of the _CboContainerEvents source interface: one event per callback, typed by the
 * callback's delegate. ComEventInterface has the runtime hand += and -= on a COM object to
 * _CboContainerEvents_EventProvider, which advises one sink per handler on the object's connection
 * point.
 */
namespace EvviZa
{
    using System.Runtime.InteropServices;

    [ComEventInterface(typeof(_CboContainerEvents), typeof(_CboContainerEvents_EventProvider)), TypeLibType(TypeLibTypeFlags.FHidden), ComVisible(false)]
    public interface _CboContainerEvents_Event
    {
        event _CboContainerEvents_clickEventHandler click;
        event _CboContainerEvents_helpEventHandler help;
        event _CboContainerEvents_moveEventHandler move;
        event _CboContainerEvents_keyUpEventHandler keyUp;
        event _CboContainerEvents_paintEventHandler paint;
        event _CboContainerEvents_keyDownEventHandler keyDown;
        event _CboContainerEvents_doubleClickEventHandler doubleClick;
        event _CboContainerEvents_layoutEventHandler layout;
        event _CboContainerEvents_mouseDownEventHandler mouseDown;
        event _CboContainerEvents_mouseMoveEventHandler mouseMove;
        event _CboContainerEvents_keyPressEventHandler keyPress;
        event _CboContainerEvents_resizeEventHandler resize;
        event _CboContainerEvents_mouseEnterEventHandler mouseEnter;
        event _CboContainerEvents_mouseLeaveEventHandler mouseLeave;
        event _CboContainerEvents_mouseWheelEventHandler mouseWheel;
        event _CboContainerEvents_mouseUpEventHandler mouseUp;
    }
}
