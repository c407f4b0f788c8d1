/*
 * Declares the dispatch-only event interface that a .NET sink implements to receive the native
 * signature button bar's notifications. The component raises each event through IDispatch::Invoke
 * with a dispatch ID from 100 to 118. The runtime matches that ID to the member carrying the same
 * DispId and passes the component's two dispatch arguments as plain objects. No state is held and
 * no call order is imposed; every member body comes from the runtime.
 */
namespace EvviZa
{
    using System;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;
    using System.Security;
    using System.Security.Permissions;

    /// <summary>
    /// InterfaceIsIDispatch means members are reached only by DispId, never by vtable slot, so the
    /// declaration order below has no effect. The GUID is what identifies the interface to COM, so
    /// changing it makes the runtime treat it as an unrelated interface.
    /// </summary>
    [ComImport, Guid("63F4396D-1FD3-4DF6-901D-AEBDF1DD2DCF"), TypeLibType(TypeLibTypeFlags.FDispatchable), InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    public interface _IoSigButtonsBarEvents
    {
        /// <summary>
        /// 0x68 is 104. The IDs run from 100 (Ok) to 118 (mouseUp) and each is used once, so
        /// renumbering a member sends its event to a different method or to none. PreserveSig
        /// passes returns through without HRESULT-to-exception translation, and InternalCall leaves
        /// the body to the runtime.
        /// </summary>
        [DispId(0x68), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void click([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In, MarshalAs(UnmanagedType.IDispatch)] object Parameter1);
        /// <summary>
        /// Ok holds 100, the lowest ID in the range; Back, help and move follow as 101, 102 and
        /// 103.
        /// </summary>
        [DispId(100), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void Ok([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In, MarshalAs(UnmanagedType.IDispatch)] object Parameter1);
        [DispId(0x65), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void Back([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In, MarshalAs(UnmanagedType.IDispatch)] object Parameter1);
        [DispId(0x66), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void help([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In, MarshalAs(UnmanagedType.IDispatch)] object Parameter1);
        /// <summary>
        /// move (103) sits among the button events by number, ahead of click at 104.
        /// </summary>
        [DispId(0x67), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void move([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In, MarshalAs(UnmanagedType.IDispatch)] object Parameter1);
        [DispId(0x69), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void keyUp([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In, MarshalAs(UnmanagedType.IDispatch)] object Parameter1);
        [DispId(0x6a), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void paint([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In, MarshalAs(UnmanagedType.IDispatch)] object Parameter1);
        [DispId(0x6b), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void keyDown([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In, MarshalAs(UnmanagedType.IDispatch)] object Parameter1);
        /// <summary>
        /// Cancel is 0x6c, that is 108, so it falls between keyDown (107) and doubleClick (109)
        /// rather than next to Ok and Back.
        /// </summary>
        [DispId(0x6c), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void Cancel([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In, MarshalAs(UnmanagedType.IDispatch)] object Parameter1);
        [DispId(0x6d), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void doubleClick([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In, MarshalAs(UnmanagedType.IDispatch)] object Parameter1);
        /// <summary>
        /// Written in decimal, 110 equals 0x6e and fills the gap between doubleClick (0x6d) and
        /// mouseDown (0x6f).
        /// </summary>
        [DispId(110), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void layout([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In, MarshalAs(UnmanagedType.IDispatch)] object Parameter1);
        [DispId(0x6f), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void mouseDown([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In, MarshalAs(UnmanagedType.IDispatch)] object Parameter1);
        [DispId(0x70), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void mouseMove([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In, MarshalAs(UnmanagedType.IDispatch)] object Parameter1);
        [DispId(0x71), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void keyPress([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In, MarshalAs(UnmanagedType.IDispatch)] object Parameter1);
        /// <summary>
        /// resize is 0x72, that is 114, and is separate from layout at 110.
        /// </summary>
        [DispId(0x72), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void resize([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In, MarshalAs(UnmanagedType.IDispatch)] object Parameter1);
        [DispId(0x73), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void mouseEnter([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In, MarshalAs(UnmanagedType.IDispatch)] object Parameter1);
        [DispId(0x74), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void mouseLeave([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In, MarshalAs(UnmanagedType.IDispatch)] object Parameter1);
        /// <summary>
        /// FHidden only hides mouseWheel (117) from type-library browsers; Invoke still dispatches
        /// to it by DispId like any other member.
        /// </summary>
        [DispId(0x75), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), TypeLibFunc(TypeLibFuncFlags.FHidden)]
        void mouseWheel([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In, MarshalAs(UnmanagedType.IDispatch)] object Parameter1);
        /// <summary>
        /// mouseUp at 0x76, that is 118, is the highest ID, which closes the range at 19 members.
        /// </summary>
        [DispId(0x76), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void mouseUp([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In, MarshalAs(UnmanagedType.IDispatch)] object Parameter1);
    }
}
