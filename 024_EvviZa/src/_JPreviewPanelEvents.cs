/*
 * Declares the dispatch event interface that a COM preview panel calls on the .NET side for each
 * user action, such as clicks, keys, mouse input, painting, layout, resizing and help. The runtime
 * identifies the interface by its GUID. Because the interface is IDispatch-only, each incoming
 * call arrives through IDispatch::Invoke and is matched to a method by its DispId, not by its
 * position. Every event carries the same pair of IDispatch arguments. The delegates in _JPreviewPanelEvents.Delegates.cs
 * mirror these methods one for one.
 */
namespace EvviZa
{
    using System;
    using System.Runtime.InteropServices;
    using System.Runtime.CompilerServices;

    /// <summary>
    /// The GUID is the interface's COM identity and must equal the IID the control uses for this
    /// event source. Changing it makes this a different COM type, even though the methods stay the
    /// same.
    /// </summary>
    [ComImport, Guid("27ED24B0-F005-496A-9856-4DC560A17586"), InterfaceType(ComInterfaceType.InterfaceIsIDispatch), TypeLibType(TypeLibTypeFlags.FDispatchable)]
    public interface _JPreviewPanelEvents
    {
        /// <summary>
        /// On a dispatch interface, the DispId selects the method and declaration order does not.
        /// That is why click (102) can come before help (100). If a number is edited, incoming
        /// calls with that id reach a different method or none.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(102)]
        void click([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In, MarshalAs(UnmanagedType.IDispatch)] object Parameter1);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(100)]
        void help([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In, MarshalAs(UnmanagedType.IDispatch)] object Parameter1);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(101)]
        void move([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In, MarshalAs(UnmanagedType.IDispatch)] object Parameter1);
        /// <summary>
        /// keyUp (103), keyDown (105) and keyPress (110) are three separate events with their own
        /// ids. A handler that needs all keyboard input must attach to each of them.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(103)]
        void keyUp([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In, MarshalAs(UnmanagedType.IDispatch)] object Parameter1);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(104)]
        void paint([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In, MarshalAs(UnmanagedType.IDispatch)] object Parameter1);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(105)]
        void keyDown([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In, MarshalAs(UnmanagedType.IDispatch)] object Parameter1);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(106)]
        void doubleClick([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In, MarshalAs(UnmanagedType.IDispatch)] object Parameter1);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(107)]
        void layout([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In, MarshalAs(UnmanagedType.IDispatch)] object Parameter1);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(108)]
        void mouseDown([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In, MarshalAs(UnmanagedType.IDispatch)] object Parameter1);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(109)]
        void mouseMove([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In, MarshalAs(UnmanagedType.IDispatch)] object Parameter1);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(110)]
        void keyPress([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In, MarshalAs(UnmanagedType.IDispatch)] object Parameter1);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(111)]
        void resize([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In, MarshalAs(UnmanagedType.IDispatch)] object Parameter1);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(112)]
        void mouseEnter([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In, MarshalAs(UnmanagedType.IDispatch)] object Parameter1);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(113)]
        void mouseLeave([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In, MarshalAs(UnmanagedType.IDispatch)] object Parameter1);
        /// <summary>
        /// FHidden only hides mouseWheel from type-library browsers. Its DispId 114 is dispatched
        /// exactly like the others.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(114), TypeLibFunc(TypeLibFuncFlags.FHidden)]
        void mouseWheel([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In, MarshalAs(UnmanagedType.IDispatch)] object Parameter1);
        /// <summary>
        /// mouseUp takes 115, the top of the range 100 to 115. Each method has exactly one id and
        /// none repeat, so a new event needs an unused number.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(115)]
        void mouseUp([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In, MarshalAs(UnmanagedType.IDispatch)] object Parameter1);
    }
}
