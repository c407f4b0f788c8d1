/*
 * The .NET view of the _CustomListViewEvents source interface: one event per callback, typed by
 * the callback's delegate. ComEventInterface has the runtime hand += and -= on a COM object to
 * _CustomListViewEvents_EventProvider, which advises one sink per handler on the object's
 * connection point.
 */
namespace EvviZa
{
    using System.Runtime.InteropServices;

    [ComEventInterface(typeof(_CustomListViewEvents), typeof(_CustomListViewEvents_EventProvider)), TypeLibType(TypeLibTypeFlags.FHidden), ComVisible(false)]
    public interface _CustomListViewEvents_Event
    {
        event _CustomListViewEvents_clickEventHandler click;
        event _CustomListViewEvents_helpEventHandler help;
        event _CustomListViewEvents_moveEventHandler move;
        event _CustomListViewEvents_keyUpEventHandler keyUp;
        event _CustomListViewEvents_paintEventHandler paint;
        event _CustomListViewEvents_keyDownEventHandler keyDown;
        event _CustomListViewEvents_RightClickEventHandler RightClick;
        event _CustomListViewEvents_doubleClickEventHandler doubleClick;
        event _CustomListViewEvents_layoutEventHandler layout;
        event _CustomListViewEvents_mouseDownEventHandler mouseDown;
        event _CustomListViewEvents_mouseMoveEventHandler mouseMove;
        event _CustomListViewEvents_keyPressEventHandler keyPress;
        event _CustomListViewEvents_resizeEventHandler resize;
        event _CustomListViewEvents_mouseEnterEventHandler mouseEnter;
        event _CustomListViewEvents_mouseLeaveEventHandler mouseLeave;
        event _CustomListViewEvents_mouseWheelEventHandler mouseWheel;
        event _CustomListViewEvents_SelectItemEventHandler SelectItem;
        event _CustomListViewEvents_mouseUpEventHandler mouseUp;
    }
}
