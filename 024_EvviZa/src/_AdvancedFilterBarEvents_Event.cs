/*
 * The .NET view of the _AdvancedFilterBarEvents source interface: one event per callback, typed by
 * the callback's delegate. ComEventInterface has the runtime hand += and -= on a COM object to
 * _AdvancedFilterBarEvents_EventProvider, which advises one sink per handler on the object's
 * connection point.
 */
namespace EvviZa
{
    using System.Runtime.InteropServices;

    [ComEventInterface(typeof(_AdvancedFilterBarEvents), typeof(_AdvancedFilterBarEvents_EventProvider)), TypeLibType(TypeLibTypeFlags.FHidden), ComVisible(false)]
    public interface _AdvancedFilterBarEvents_Event
    {
        event _AdvancedFilterBarEvents_clickEventHandler click;
        event _AdvancedFilterBarEvents_helpEventHandler help;
        event _AdvancedFilterBarEvents_moveEventHandler move;
        event _AdvancedFilterBarEvents_keyUpEventHandler keyUp;
        event _AdvancedFilterBarEvents_paintEventHandler paint;
        event _AdvancedFilterBarEvents_keyDownEventHandler keyDown;
        event _AdvancedFilterBarEvents_doubleClickEventHandler doubleClick;
        event _AdvancedFilterBarEvents_layoutEventHandler layout;
        event _AdvancedFilterBarEvents_mouseDownEventHandler mouseDown;
        event _AdvancedFilterBarEvents_mouseMoveEventHandler mouseMove;
        event _AdvancedFilterBarEvents_keyPressEventHandler keyPress;
        event _AdvancedFilterBarEvents_resizeEventHandler resize;
        event _AdvancedFilterBarEvents_mouseEnterEventHandler mouseEnter;
        event _AdvancedFilterBarEvents_mouseLeaveEventHandler mouseLeave;
        event _AdvancedFilterBarEvents_mouseWheelEventHandler mouseWheel;
        event _AdvancedFilterBarEvents_mouseUpEventHandler mouseUp;
    }
}
