/*
 * The .NET view of the _AdvancedFilterEvents source interface: one event per callback, typed by
 * the callback's delegate. ComEventInterface has the runtime hand += and -= on a COM object to
 * _AdvancedFilterEvents_EventProvider, which advises one sink per handler on the object's
 * connection point.
 */
namespace EvviZa
{
    using System.Runtime.InteropServices;

    [ComEventInterface(typeof(_AdvancedFilterEvents), typeof(_AdvancedFilterEvents_EventProvider)), TypeLibType(TypeLibTypeFlags.FHidden), ComVisible(false)]
    public interface _AdvancedFilterEvents_Event
    {
        event _AdvancedFilterEvents_clickEventHandler click;
        event _AdvancedFilterEvents_helpEventHandler help;
        event _AdvancedFilterEvents_moveEventHandler move;
        event _AdvancedFilterEvents_keyUpEventHandler keyUp;
        event _AdvancedFilterEvents_paintEventHandler paint;
        event _AdvancedFilterEvents_keyDownEventHandler keyDown;
        event _AdvancedFilterEvents_doubleClickEventHandler doubleClick;
        event _AdvancedFilterEvents_layoutEventHandler layout;
        event _AdvancedFilterEvents_mouseDownEventHandler mouseDown;
        event _AdvancedFilterEvents_mouseMoveEventHandler mouseMove;
        event _AdvancedFilterEvents_keyPressEventHandler keyPress;
        event _AdvancedFilterEvents_resizeEventHandler resize;
        event _AdvancedFilterEvents_mouseEnterEventHandler mouseEnter;
        event _AdvancedFilterEvents_mouseLeaveEventHandler mouseLeave;
        event _AdvancedFilterEvents_mouseWheelEventHandler mouseWheel;
        event _AdvancedFilterEvents_mouseUpEventHandler mouseUp;
    }
}
