/*
 * The .NET view of the _IoSigPreviousChoicesEvents source interface: one event per callback, typed
 * by the callback's delegate. ComEventInterface has the runtime hand += and -= on a COM object to
 * _IoSigPreviousChoicesEvents_EventProvider, which advises one sink per handler on the object's
 * connection point.
 */
namespace EvviZa
{
    using System.Runtime.InteropServices;

    [ComEventInterface(typeof(_IoSigPreviousChoicesEvents), typeof(_IoSigPreviousChoicesEvents_EventProvider)), TypeLibType(TypeLibTypeFlags.FHidden), ComVisible(false)]
    public interface _IoSigPreviousChoicesEvents_Event
    {
        event _IoSigPreviousChoicesEvents_clickEventHandler click;
        event _IoSigPreviousChoicesEvents_helpEventHandler help;
        event _IoSigPreviousChoicesEvents_moveEventHandler move;
        event _IoSigPreviousChoicesEvents_keyUpEventHandler keyUp;
        event _IoSigPreviousChoicesEvents_PageLoadedEventHandler PageLoaded;
        event _IoSigPreviousChoicesEvents_paintEventHandler paint;
        event _IoSigPreviousChoicesEvents_CategoryClickEventHandler CategoryClick;
        event _IoSigPreviousChoicesEvents_keyDownEventHandler keyDown;
        event _IoSigPreviousChoicesEvents_doubleClickEventHandler doubleClick;
        event _IoSigPreviousChoicesEvents_RequestResizeEventHandler RequestResize;
        event _IoSigPreviousChoicesEvents_layoutEventHandler layout;
        event _IoSigPreviousChoicesEvents_mouseDownEventHandler mouseDown;
        event _IoSigPreviousChoicesEvents_mouseMoveEventHandler mouseMove;
        event _IoSigPreviousChoicesEvents_keyPressEventHandler keyPress;
        event _IoSigPreviousChoicesEvents_resizeEventHandler resize;
        event _IoSigPreviousChoicesEvents_mouseEnterEventHandler mouseEnter;
        event _IoSigPreviousChoicesEvents_mouseLeaveEventHandler mouseLeave;
        event _IoSigPreviousChoicesEvents_mouseWheelEventHandler mouseWheel;
        event _IoSigPreviousChoicesEvents_mouseUpEventHandler mouseUp;
    }
}
