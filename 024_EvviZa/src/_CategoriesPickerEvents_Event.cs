/*
 * The .NET view of the _CategoriesPickerEvents source interface: one event per callback, typed by
 * the callback's delegate. ComEventInterface has the runtime hand += and -= on a COM object to
 * _CategoriesPickerEvents_EventProvider, which advises one sink per handler on the object's
 * connection point.
 */
namespace EvviZa
{
    using System.Runtime.InteropServices;

    [ComEventInterface(typeof(_CategoriesPickerEvents), typeof(_CategoriesPickerEvents_EventProvider)), TypeLibType(TypeLibTypeFlags.FHidden), ComVisible(false)]
    public interface _CategoriesPickerEvents_Event
    {
        event _CategoriesPickerEvents_clickEventHandler click;
        event _CategoriesPickerEvents_helpEventHandler help;
        event _CategoriesPickerEvents_moveEventHandler move;
        event _CategoriesPickerEvents_keyUpEventHandler keyUp;
        event _CategoriesPickerEvents_paintEventHandler paint;
        event _CategoriesPickerEvents_keyDownEventHandler keyDown;
        event _CategoriesPickerEvents_doubleClickEventHandler doubleClick;
        event _CategoriesPickerEvents_layoutEventHandler layout;
        event _CategoriesPickerEvents_mouseDownEventHandler mouseDown;
        event _CategoriesPickerEvents_mouseMoveEventHandler mouseMove;
        event _CategoriesPickerEvents_keyPressEventHandler keyPress;
        event _CategoriesPickerEvents_resizeEventHandler resize;
        event _CategoriesPickerEvents_mouseEnterEventHandler mouseEnter;
        event _CategoriesPickerEvents_mouseLeaveEventHandler mouseLeave;
        event _CategoriesPickerEvents_mouseWheelEventHandler mouseWheel;
        event _CategoriesPickerEvents_mouseUpEventHandler mouseUp;
    }
}
