/*
 * Declares the COM event contract of an embedded imaging control, plus one .NET delegate type for
 * each event it can raise. The control calls into the interface through IDispatch by dispatch
 * identifier and passes every event two IDispatch arguments. The delegates repeat that
 * two-argument shape, so managed handlers can be attached to each event. No state is kept here;
 * the declarations only fix how calls and arguments cross the COM boundary.
 */
namespace EvviZa
{
    using System;
    using System.Diagnostics.CodeAnalysis;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    /// <summary>
    /// The interface is dispatch-only, so the control reaches each member through IDispatch::Invoke
    /// by its DispId rather than by vtable slot. Members may therefore be declared in any order,
    /// but each DispId must stay exactly as the control defines it, or the event reaches the wrong
    /// method or is dropped. The Guid is the interface identifier under which COM matches a sink to
    /// the control's event source.
    /// </summary>
    [ComImport, Guid("1DAD6F7B-4B70-4B1B-B85F-317DCD150EE9"), TypeLibType(TypeLibTypeFlags.FDispatchable), InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    public interface _RevdentrEvents
    {
        /// <summary>
        /// The DispIds run from 100 to 115, one per event, in an order that differs from the
        /// declaration order; click is 0x66, or 102, between move at 0x65 (101) and keyUp at 0x67
        /// (103). PreserveSig keeps the signature as written rather than turning a returned HRESULT
        /// into an exception.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0x66)]
        void click([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In, MarshalAs(UnmanagedType.IDispatch)] object Parameter1);
        /// <summary>
        /// help has DispId 100, written in decimal like keyPress at 110; 0x64 and 0x6e would be the
        /// same values.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(100)]
        void help([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In, MarshalAs(UnmanagedType.IDispatch)] object Parameter1);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0x65)]
        void move([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In, MarshalAs(UnmanagedType.IDispatch)] object Parameter1);
        [DispId(0x67), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void keyUp([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In, MarshalAs(UnmanagedType.IDispatch)] object Parameter1);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0x68)]
        void paint([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In, MarshalAs(UnmanagedType.IDispatch)] object Parameter1);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0x69)]
        void keyDown([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [MarshalAs(UnmanagedType.IDispatch), In] object Parameter1);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0x6a)]
        void doubleClick([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In, MarshalAs(UnmanagedType.IDispatch)] object Parameter1);
        [DispId(0x6b), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void layout([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In, MarshalAs(UnmanagedType.IDispatch)] object Parameter1);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0x6c)]
        void mouseDown([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In, MarshalAs(UnmanagedType.IDispatch)] object Parameter1);
        [DispId(0x6d), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void mouseMove([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [MarshalAs(UnmanagedType.IDispatch), In] object Parameter1);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(110)]
        void keyPress([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In, MarshalAs(UnmanagedType.IDispatch)] object Parameter1);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0x6f)]
        void resize([MarshalAs(UnmanagedType.IDispatch), In] object Parameter0, [MarshalAs(UnmanagedType.IDispatch), In] object Parameter1);
        [DispId(0x70), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void mouseEnter([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [MarshalAs(UnmanagedType.IDispatch), In] object Parameter1);
        [DispId(0x71), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void mouseLeave([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [MarshalAs(UnmanagedType.IDispatch), In] object Parameter1);
        /// <summary>
        /// FHidden only hides mouseWheel from type library browsers. The control can still invoke
        /// it through DispId 0x72 (114), so the member must stay on the interface.
        /// </summary>
        [TypeLibFunc(TypeLibFuncFlags.FHidden), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0x72)]
        void mouseWheel([MarshalAs(UnmanagedType.IDispatch), In] object Parameter0, [In, MarshalAs(UnmanagedType.IDispatch)] object Parameter1);
        /// <summary>
        /// mouseUp at 0x73, or 115, is the highest DispId here, and every value from 100 up to it
        /// is taken exactly once.
        /// </summary>
        [DispId(0x73), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void mouseUp([MarshalAs(UnmanagedType.IDispatch), In] object Parameter0, [MarshalAs(UnmanagedType.IDispatch), In] object Parameter1);
    }

    /// <summary>
    /// ComVisible(false) keeps the delegate types out of any type library exported for COM, so they
    /// serve managed code only. Each one matches its interface method parameter for parameter,
    /// including the IDispatch marshalling, so an implementation of _RevdentrEvents can pass its
    /// two arguments straight to the delegate.
    /// </summary>
    [ComVisible(false)]
    public delegate void _RevdentrEvents_clickEventHandler([MarshalAs(UnmanagedType.IDispatch), In] object Parameter0, [In, MarshalAs(UnmanagedType.IDispatch)] object Parameter1);

    [ComVisible(false)]
    public delegate void _RevdentrEvents_doubleClickEventHandler([MarshalAs(UnmanagedType.IDispatch), In] object Parameter0, [MarshalAs(UnmanagedType.IDispatch), In] object Parameter1);

    [ComVisible(false)]
    public delegate void _RevdentrEvents_helpEventHandler([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In, MarshalAs(UnmanagedType.IDispatch)] object Parameter1);

    [ComVisible(false)]
    public delegate void _RevdentrEvents_keyDownEventHandler([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In, MarshalAs(UnmanagedType.IDispatch)] object Parameter1);

    [ComVisible(false)]
    public delegate void _RevdentrEvents_keyPressEventHandler([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In, MarshalAs(UnmanagedType.IDispatch)] object Parameter1);

    [ComVisible(false)]
    public delegate void _RevdentrEvents_keyUpEventHandler([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [MarshalAs(UnmanagedType.IDispatch), In] object Parameter1);

    [ComVisible(false)]
    public delegate void _RevdentrEvents_layoutEventHandler([MarshalAs(UnmanagedType.IDispatch), In] object Parameter0, [In, MarshalAs(UnmanagedType.IDispatch)] object Parameter1);

    [ComVisible(false)]
    public delegate void _RevdentrEvents_mouseDownEventHandler([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [MarshalAs(UnmanagedType.IDispatch), In] object Parameter1);

    [ComVisible(false)]
    public delegate void _RevdentrEvents_mouseEnterEventHandler([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [MarshalAs(UnmanagedType.IDispatch), In] object Parameter1);

    [ComVisible(false)]
    public delegate void _RevdentrEvents_mouseLeaveEventHandler([MarshalAs(UnmanagedType.IDispatch), In] object Parameter0, [MarshalAs(UnmanagedType.IDispatch), In] object Parameter1);

    [ComVisible(false)]
    public delegate void _RevdentrEvents_mouseMoveEventHandler([MarshalAs(UnmanagedType.IDispatch), In] object Parameter0, [In, MarshalAs(UnmanagedType.IDispatch)] object Parameter1);

    [ComVisible(false)]
    public delegate void _RevdentrEvents_mouseUpEventHandler([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [MarshalAs(UnmanagedType.IDispatch), In] object Parameter1);

    [ComVisible(false)]
    public delegate void _RevdentrEvents_mouseWheelEventHandler([MarshalAs(UnmanagedType.IDispatch), In] object Parameter0, [In, MarshalAs(UnmanagedType.IDispatch)] object Parameter1);

    [ComVisible(false)]
    public delegate void _RevdentrEvents_moveEventHandler([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [MarshalAs(UnmanagedType.IDispatch), In] object Parameter1);

    [ComVisible(false)]
    public delegate void _RevdentrEvents_paintEventHandler([MarshalAs(UnmanagedType.IDispatch), In] object Parameter0, [MarshalAs(UnmanagedType.IDispatch), In] object Parameter1);

    /// <summary>
    /// The delegates are declared in alphabetical order of event name while the interface is not,
    /// and neither order matters: the interface binds by DispId and each delegate by its type.
    /// </summary>
    [ComVisible(false)]
    public delegate void _RevdentrEvents_resizeEventHandler([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In, MarshalAs(UnmanagedType.IDispatch)] object Parameter1);
}
