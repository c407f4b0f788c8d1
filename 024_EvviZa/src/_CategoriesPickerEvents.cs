/*
 * Declares the dispatch-only event interface that a COM category-picker control uses to report
 * user actions, plus one managed delegate for each of its sixteen events. The interface is matched
 * to the control by its GUID. Each incoming call is routed by DispId, not by method name or
 * declaration order. All events share one shape: two arguments marshalled as IDispatch references
 * and no return value. The delegates copy that shape, so each handler has a signature that matches
 * the interface method it mirrors.
 */
namespace EvviZa
{
    using System;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    /// <summary>
    /// Because the interface is IDispatch-only, the control calls IDispatch::Invoke with a DispId
    /// rather than using vtable slots. That is why the members can be listed out of numeric order,
    /// with help at 100 after click at 102. Changing the GUID or any DispId would route events to
    /// the wrong member or drop them.
    /// </summary>
    [ComImport, Guid("9FFC1F01-77B4-40BA-B59F-00D9619E2C5F"), TypeLibType(TypeLibTypeFlags.FDispatchable), InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    public interface _CategoriesPickerEvents
    {
        /// <summary>
        /// InternalCall marks a member whose body is supplied by the runtime, which is why none of
        /// these declarations has one. PreserveSig keeps the signature exactly as written, with
        /// void and no HRESULT rewriting. Both arguments arrive as untyped COM object references
        /// and are passed on without being inspected.
        /// </summary>
        [PreserveSig, DispId(0x66), MethodImpl(MethodImplOptions.InternalCall)]
        void click([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In, MarshalAs(UnmanagedType.IDispatch)] object Parameter1);
        /// <summary>
        /// DispId 100 is 0x64, the lowest number in the set. The sixteen events use every value
        /// from 0x64 through 0x73 (100 to 115) with no gaps, so a new event needs a number outside
        /// that range.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), PreserveSig, DispId(100)]
        void help([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In, MarshalAs(UnmanagedType.IDispatch)] object Parameter1);
        [PreserveSig, DispId(0x65), MethodImpl(MethodImplOptions.InternalCall)]
        void move([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In, MarshalAs(UnmanagedType.IDispatch)] object Parameter1);
        [PreserveSig, DispId(0x67), MethodImpl(MethodImplOptions.InternalCall)]
        void keyUp([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In, MarshalAs(UnmanagedType.IDispatch)] object Parameter1);
        /// <summary>
        /// The paint event uses 0x68. Its attributes are in a different order from its neighbours',
        /// but attribute order has no effect on marshalling or dispatch.
        /// </summary>
        [DispId(0x68), MethodImpl(MethodImplOptions.InternalCall), PreserveSig]
        void paint([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In, MarshalAs(UnmanagedType.IDispatch)] object Parameter1);
        [PreserveSig, DispId(0x69), MethodImpl(MethodImplOptions.InternalCall)]
        void keyDown([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In, MarshalAs(UnmanagedType.IDispatch)] object Parameter1);
        [PreserveSig, MethodImpl(MethodImplOptions.InternalCall), DispId(0x6a)]
        void doubleClick([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In, MarshalAs(UnmanagedType.IDispatch)] object Parameter1);
        [DispId(0x6b), MethodImpl(MethodImplOptions.InternalCall), PreserveSig]
        void layout([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In, MarshalAs(UnmanagedType.IDispatch)] object Parameter1);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x6c), PreserveSig]
        void mouseDown([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In, MarshalAs(UnmanagedType.IDispatch)] object Parameter1);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x6d), PreserveSig]
        void mouseMove([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In, MarshalAs(UnmanagedType.IDispatch)] object Parameter1);
        /// <summary>
        /// This DispId is written in decimal: 110 equals 0x6e, which fits between mouseMove at 0x6d
        /// and resize at 0x6f.
        /// </summary>
        [PreserveSig, MethodImpl(MethodImplOptions.InternalCall), DispId(110)]
        void keyPress([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In, MarshalAs(UnmanagedType.IDispatch)] object Parameter1);
        [PreserveSig, DispId(0x6f), MethodImpl(MethodImplOptions.InternalCall)]
        void resize([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In, MarshalAs(UnmanagedType.IDispatch)] object Parameter1);
        [PreserveSig, DispId(0x70), MethodImpl(MethodImplOptions.InternalCall)]
        void mouseEnter([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In, MarshalAs(UnmanagedType.IDispatch)] object Parameter1);
        [PreserveSig, MethodImpl(MethodImplOptions.InternalCall), DispId(0x71)]
        void mouseLeave([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In, MarshalAs(UnmanagedType.IDispatch)] object Parameter1);
        /// <summary>
        /// FHidden only hides this event from type-library browsers. The control can still invoke
        /// DispId 0x72, and it reaches this member like any other event.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), PreserveSig, DispId(0x72), TypeLibFunc(TypeLibFuncFlags.FHidden)]
        void mouseWheel([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In, MarshalAs(UnmanagedType.IDispatch)] object Parameter1);
        [MethodImpl(MethodImplOptions.InternalCall), PreserveSig, DispId(0x73)]
        void mouseUp([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In, MarshalAs(UnmanagedType.IDispatch)] object Parameter1);
    }

    /// <summary>
    /// Each delegate is marked ComVisible(false), so it stays out of any type library exported from
    /// this assembly. Its parameter list repeats the IDispatch marshalling of the matching
    /// interface method, so arguments can be forwarded unchanged.
    /// </summary>
    [ComVisible(false)]
    public delegate void _CategoriesPickerEvents_clickEventHandler([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In, MarshalAs(UnmanagedType.IDispatch)] object Parameter1);

    [ComVisible(false)]
    public delegate void _CategoriesPickerEvents_doubleClickEventHandler([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In, MarshalAs(UnmanagedType.IDispatch)] object Parameter1);

    [ComVisible(false)]
    public delegate void _CategoriesPickerEvents_helpEventHandler([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In, MarshalAs(UnmanagedType.IDispatch)] object Parameter1);

    [ComVisible(false)]
    public delegate void _CategoriesPickerEvents_keyDownEventHandler([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In, MarshalAs(UnmanagedType.IDispatch)] object Parameter1);

    [ComVisible(false)]
    public delegate void _CategoriesPickerEvents_keyPressEventHandler([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In, MarshalAs(UnmanagedType.IDispatch)] object Parameter1);

    [ComVisible(false)]
    public delegate void _CategoriesPickerEvents_keyUpEventHandler([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In, MarshalAs(UnmanagedType.IDispatch)] object Parameter1);

    [ComVisible(false)]
    public delegate void _CategoriesPickerEvents_layoutEventHandler([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In, MarshalAs(UnmanagedType.IDispatch)] object Parameter1);

    [ComVisible(false)]
    public delegate void _CategoriesPickerEvents_mouseDownEventHandler([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In, MarshalAs(UnmanagedType.IDispatch)] object Parameter1);

    [ComVisible(false)]
    public delegate void _CategoriesPickerEvents_mouseEnterEventHandler([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In, MarshalAs(UnmanagedType.IDispatch)] object Parameter1);

    [ComVisible(false)]
    public delegate void _CategoriesPickerEvents_mouseLeaveEventHandler([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In, MarshalAs(UnmanagedType.IDispatch)] object Parameter1);

    [ComVisible(false)]
    public delegate void _CategoriesPickerEvents_mouseMoveEventHandler([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In, MarshalAs(UnmanagedType.IDispatch)] object Parameter1);

    [ComVisible(false)]
    public delegate void _CategoriesPickerEvents_mouseUpEventHandler([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In, MarshalAs(UnmanagedType.IDispatch)] object Parameter1);

    /// <summary>
    /// This delegate exists for mouseWheel even though that interface member is hidden. Hiding
    /// affects only browsing, so the event still needs a matching handler type.
    /// </summary>
    [ComVisible(false)]
    public delegate void _CategoriesPickerEvents_mouseWheelEventHandler([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In, MarshalAs(UnmanagedType.IDispatch)] object Parameter1);

    [ComVisible(false)]
    public delegate void _CategoriesPickerEvents_moveEventHandler([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In, MarshalAs(UnmanagedType.IDispatch)] object Parameter1);

    [ComVisible(false)]
    public delegate void _CategoriesPickerEvents_paintEventHandler([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In, MarshalAs(UnmanagedType.IDispatch)] object Parameter1);

    /// <summary>
    /// Resize is the last handler type. Adding an event means adding both an interface member with
    /// a unique DispId and a delegate with the same two-parameter signature.
    /// </summary>
    [ComVisible(false)]
    public delegate void _CategoriesPickerEvents_resizeEventHandler([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In, MarshalAs(UnmanagedType.IDispatch)] object Parameter1);
}
