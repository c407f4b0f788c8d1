/*
 * The .NET view of the _ProjectsTreeEvents source interface: one event per callback, typed by the
 * callback's delegate. ComEventInterface has the runtime hand += and -= on a COM object to
 * _ProjectsTreeEvents_EventProvider, which advises one sink per handler on the object's connection
 * point.
 */
namespace EvviZa
{
    using System.Runtime.InteropServices;

    [ComEventInterface(typeof(_ProjectsTreeEvents), typeof(_ProjectsTreeEvents_EventProvider)), TypeLibType(TypeLibTypeFlags.FHidden), ComVisible(false)]
    public interface _ProjectsTreeEvents_Event
    {
        event _ProjectsTreeEvents_clickEventHandler click;
        event _ProjectsTreeEvents_BackEventHandler Back;
        event _ProjectsTreeEvents_helpEventHandler help;
        event _ProjectsTreeEvents_moveEventHandler move;
        event _ProjectsTreeEvents_keyUpEventHandler keyUp;
        event _ProjectsTreeEvents_paintEventHandler paint;
        event _ProjectsTreeEvents_UidSelectEventHandler UidSelect;
        event _ProjectsTreeEvents_keyDownEventHandler keyDown;
        event _ProjectsTreeEvents_doubleClickEventHandler doubleClick;
        event _ProjectsTreeEvents_layoutEventHandler layout;
        event _ProjectsTreeEvents_FinalSelectEventHandler FinalSelect;
        event _ProjectsTreeEvents_mouseDownEventHandler mouseDown;
        event _ProjectsTreeEvents_mouseMoveEventHandler mouseMove;
        event _ProjectsTreeEvents_keyPressEventHandler keyPress;
        event _ProjectsTreeEvents_resizeEventHandler resize;
        event _ProjectsTreeEvents_mouseEnterEventHandler mouseEnter;
        event _ProjectsTreeEvents_mouseLeaveEventHandler mouseLeave;
        event _ProjectsTreeEvents_mouseWheelEventHandler mouseWheel;
        event _ProjectsTreeEvents_selectEventHandler select;
        event _ProjectsTreeEvents_mouseUpEventHandler mouseUp;
    }
}
