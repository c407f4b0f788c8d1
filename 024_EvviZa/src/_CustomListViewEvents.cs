/*
 * The outgoing dispatch interface of the custom list view, which the connection point of
 * _CustomListViewEvents_EventProvider serves, and one delegate per callback. The IID is the one
 * the provider asks the container for; the callbacks are those the sink helper forwards, in its
 * order, and the DispIds follow the numbering of the other controls' event interfaces (help 100,
 * move 101, click 102, then the rest in order).
 */
namespace EvviZa
{
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    /// <summary>
    /// Only the GUID and the DispIds tie this interface to the control. With InterfaceIsIDispatch,
    /// every call goes through IDispatch Invoke by DispId, so the order of the methods here does
    /// not matter, but each number must match the control's own.
    /// </summary>
    [ComImport, Guid("4FCFBBE2-E03C-41D3-AB6B-E39A00BEA7D1"), TypeLibType(TypeLibTypeFlags.FDispatchable), InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    public interface _CustomListViewEvents
    {
        /// <summary>
        /// click is declared first but carries 102. Since each DispId is explicit, moving a method
        /// changes nothing, while editing a number sends that callback to a different method.
        /// </summary>
        [DispId(102)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void click([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In, MarshalAs(UnmanagedType.IDispatch)] object Parameter1);

        /// <summary>
        /// Every callback has the same shape: two input-only arguments, each marshaled as an
        /// IDispatch pointer, and a void return, so nothing goes back to the control.
        /// </summary>
        [DispId(100)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void help([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In, MarshalAs(UnmanagedType.IDispatch)] object Parameter1);

        [DispId(101)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void move([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In, MarshalAs(UnmanagedType.IDispatch)] object Parameter1);

        /// <summary>
        /// From keyUp at 103, the numbers rise by one in declaration order up to mouseUp at 117,
        /// with no gaps.
        /// </summary>
        [DispId(103)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void keyUp([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In, MarshalAs(UnmanagedType.IDispatch)] object Parameter1);

        /// <summary>
        /// The MethodImpl flags mark the body as supplied by the runtime, which is why the method
        /// has no C# implementation. The same pair repeats on every callback.
        /// </summary>
        [DispId(104)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void paint([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In, MarshalAs(UnmanagedType.IDispatch)] object Parameter1);

        [DispId(105)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void keyDown([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In, MarshalAs(UnmanagedType.IDispatch)] object Parameter1);

        /// <summary>
        /// RightClick at 106 and SelectItem at 116 are interleaved with the common callbacks rather
        /// than placed after them. Their numbers therefore cannot be derived by appending to a list
        /// of the shared events.
        /// </summary>
        [DispId(106)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void RightClick([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In, MarshalAs(UnmanagedType.IDispatch)] object Parameter1);

        [DispId(107)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void doubleClick([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In, MarshalAs(UnmanagedType.IDispatch)] object Parameter1);

        [DispId(108)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void layout([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In, MarshalAs(UnmanagedType.IDispatch)] object Parameter1);

        /// <summary>
        /// mouseDown, mouseMove and mouseUp are separate callbacks with separate DispIds (109, 110,
        /// 117), so each needs its own handler.
        /// </summary>
        [DispId(109)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void mouseDown([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In, MarshalAs(UnmanagedType.IDispatch)] object Parameter1);

        [DispId(110)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void mouseMove([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In, MarshalAs(UnmanagedType.IDispatch)] object Parameter1);

        [DispId(111)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void keyPress([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In, MarshalAs(UnmanagedType.IDispatch)] object Parameter1);

        [DispId(112)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void resize([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In, MarshalAs(UnmanagedType.IDispatch)] object Parameter1);

        [DispId(113)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void mouseEnter([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In, MarshalAs(UnmanagedType.IDispatch)] object Parameter1);

        [DispId(114)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void mouseLeave([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In, MarshalAs(UnmanagedType.IDispatch)] object Parameter1);

        [DispId(115)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void mouseWheel([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In, MarshalAs(UnmanagedType.IDispatch)] object Parameter1);

        /// <summary>
        /// SelectItem at 116 sits just before mouseUp at 117, the highest DispId in this interface.
        /// </summary>
        [DispId(116)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void SelectItem([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In, MarshalAs(UnmanagedType.IDispatch)] object Parameter1);

        [DispId(117)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void mouseUp([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In, MarshalAs(UnmanagedType.IDispatch)] object Parameter1);
    }

    /// <summary>
    /// ComVisible(false) keeps the delegate types out of what COM sees; they exist only to type the
    /// events of _CustomListViewEvents_Event for .NET handlers.
    /// </summary>
    [ComVisible(false)]
    public delegate void _CustomListViewEvents_clickEventHandler([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In, MarshalAs(UnmanagedType.IDispatch)] object Parameter1);

    /// <summary>
    /// Each delegate repeats its callback's parameter list, MarshalAs attributes included, so both
    /// received objects can be passed straight to a handler without conversion.
    /// </summary>
    [ComVisible(false)]
    public delegate void _CustomListViewEvents_helpEventHandler([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In, MarshalAs(UnmanagedType.IDispatch)] object Parameter1);

    [ComVisible(false)]
    public delegate void _CustomListViewEvents_moveEventHandler([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In, MarshalAs(UnmanagedType.IDispatch)] object Parameter1);

    [ComVisible(false)]
    public delegate void _CustomListViewEvents_keyUpEventHandler([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In, MarshalAs(UnmanagedType.IDispatch)] object Parameter1);

    [ComVisible(false)]
    public delegate void _CustomListViewEvents_paintEventHandler([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In, MarshalAs(UnmanagedType.IDispatch)] object Parameter1);

    [ComVisible(false)]
    public delegate void _CustomListViewEvents_keyDownEventHandler([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In, MarshalAs(UnmanagedType.IDispatch)] object Parameter1);

    /// <summary>
    /// The RightClick delegate types the RightClick event of _CustomListViewEvents_Event. Like the
    /// others, it takes both arguments exactly as the callback declares them.
    /// </summary>
    [ComVisible(false)]
    public delegate void _CustomListViewEvents_RightClickEventHandler([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In, MarshalAs(UnmanagedType.IDispatch)] object Parameter1);

    [ComVisible(false)]
    public delegate void _CustomListViewEvents_doubleClickEventHandler([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In, MarshalAs(UnmanagedType.IDispatch)] object Parameter1);

    [ComVisible(false)]
    public delegate void _CustomListViewEvents_layoutEventHandler([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In, MarshalAs(UnmanagedType.IDispatch)] object Parameter1);

    /// <summary>
    /// The mouse delegates share one signature, yet each is a distinct type. A handler written for
    /// mouseDown cannot be attached to mouseMove without creating a new delegate of that type.
    /// </summary>
    [ComVisible(false)]
    public delegate void _CustomListViewEvents_mouseDownEventHandler([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In, MarshalAs(UnmanagedType.IDispatch)] object Parameter1);

    [ComVisible(false)]
    public delegate void _CustomListViewEvents_mouseMoveEventHandler([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In, MarshalAs(UnmanagedType.IDispatch)] object Parameter1);

    [ComVisible(false)]
    public delegate void _CustomListViewEvents_keyPressEventHandler([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In, MarshalAs(UnmanagedType.IDispatch)] object Parameter1);

    [ComVisible(false)]
    public delegate void _CustomListViewEvents_resizeEventHandler([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In, MarshalAs(UnmanagedType.IDispatch)] object Parameter1);

    [ComVisible(false)]
    public delegate void _CustomListViewEvents_mouseEnterEventHandler([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In, MarshalAs(UnmanagedType.IDispatch)] object Parameter1);

    [ComVisible(false)]
    public delegate void _CustomListViewEvents_mouseLeaveEventHandler([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In, MarshalAs(UnmanagedType.IDispatch)] object Parameter1);

    [ComVisible(false)]
    public delegate void _CustomListViewEvents_mouseWheelEventHandler([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In, MarshalAs(UnmanagedType.IDispatch)] object Parameter1);

    /// <summary>
    /// The SelectItem delegate types the SelectItem event, the second callback found only on the
    /// list view.
    /// </summary>
    [ComVisible(false)]
    public delegate void _CustomListViewEvents_SelectItemEventHandler([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In, MarshalAs(UnmanagedType.IDispatch)] object Parameter1);

    /// <summary>
    /// mouseUp closes the list: eighteen delegates, one for each method of _CustomListViewEvents.
    /// </summary>
    [ComVisible(false)]
    public delegate void _CustomListViewEvents_mouseUpEventHandler([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In, MarshalAs(UnmanagedType.IDispatch)] object Parameter1);
}
