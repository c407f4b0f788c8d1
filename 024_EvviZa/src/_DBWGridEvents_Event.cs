/*
 * The .NET view of the _DBWGridEvents source interface: one event per callback, typed by the
 * callback's delegate. ComEventInterface has the runtime hand += and -= on a COM object to
 * _DBWGridEvents_EventProvider, which advises one sink per handler on the object's connection
 * point.
 */
namespace EvviZa
{
    using System.Runtime.InteropServices;

    [ComEventInterface(typeof(_DBWGridEvents), typeof(_DBWGridEvents_EventProvider)), TypeLibType(TypeLibTypeFlags.FHidden), ComVisible(false)]
    public interface _DBWGridEvents_Event
    {
        event _DBWGridEvents_clickEventHandler click;
        event _DBWGridEvents_helpEventHandler help;
        event _DBWGridEvents_moveEventHandler move;
        event _DBWGridEvents_keyUpEventHandler keyUp;
        event _DBWGridEvents_paintEventHandler paint;
        event _DBWGridEvents_keyDownEventHandler keyDown;
        event _DBWGridEvents_doubleClickEventHandler doubleClick;
        event _DBWGridEvents_layoutEventHandler layout;
        event _DBWGridEvents_mouseDownEventHandler mouseDown;
        event _DBWGridEvents_mouseMoveEventHandler mouseMove;
        event _DBWGridEvents_RequestOpenEventHandler RequestOpen;
        event _DBWGridEvents_keyPressEventHandler keyPress;
        event _DBWGridEvents_resizeEventHandler resize;
        event _DBWGridEvents_mouseEnterEventHandler mouseEnter;
        event _DBWGridEvents_mouseLeaveEventHandler mouseLeave;
        event _DBWGridEvents_mouseWheelEventHandler mouseWheel;
        event _DBWGridEvents_ChangeRecordEventHandler ChangeRecord;
        event _DBWGridEvents_mouseUpEventHandler mouseUp;
    }
}
