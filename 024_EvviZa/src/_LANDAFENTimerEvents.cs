/*
 * A dispatch-only COM interface that lists the callbacks a timer control raises on a connected
 * sink. Each callback has a DispId from 100 to 116 and takes two IDispatch arguments. The runtime
 * supplies the method bodies and routes each incoming Invoke by DispId. The delegates in the
 * neighbouring files copy each member's signature one for one.
 */
namespace EvviZa {
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;
    
    
    /// <summary>
    /// ComImport marks this as an interface already defined in COM. The Guid is its interface
    /// identifier, so it must stay exactly as the control declares it.
    /// </summary>
    [ComImport()]
    [Guid("A33FFCC4-F67C-4E86-944B-6998EC99B759")]
    [TypeLibType(4096)]
    [InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    public interface _LANDAFENTimerEvents {
        
        /// <summary>
        /// Click is listed first but has DispId 102. Reordering is harmless, but renumbering would
        /// route this event to the wrong member.
        /// </summary>
        [DispId(102)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void click([In] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In] [MarshalAs(UnmanagedType.IDispatch)] object Parameter1);
        
        [DispId(100)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void help([In] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In] [MarshalAs(UnmanagedType.IDispatch)] object Parameter1);
        
        [DispId(101)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void move([In] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In] [MarshalAs(UnmanagedType.IDispatch)] object Parameter1);
        
        [DispId(103)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void keyUp([In] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In] [MarshalAs(UnmanagedType.IDispatch)] object Parameter1);
        
        [DispId(104)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void paint([In] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In] [MarshalAs(UnmanagedType.IDispatch)] object Parameter1);
        
        [DispId(105)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void keyDown([In] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In] [MarshalAs(UnmanagedType.IDispatch)] object Parameter1);
        
        [DispId(106)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void doubleClick([In] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In] [MarshalAs(UnmanagedType.IDispatch)] object Parameter1);
        
        [DispId(107)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void layout([In] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In] [MarshalAs(UnmanagedType.IDispatch)] object Parameter1);
        
        [DispId(108)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void mouseDown([In] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In] [MarshalAs(UnmanagedType.IDispatch)] object Parameter1);
        
        [DispId(109)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void mouseMove([In] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In] [MarshalAs(UnmanagedType.IDispatch)] object Parameter1);
        
        [DispId(110)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void keyPress([In] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In] [MarshalAs(UnmanagedType.IDispatch)] object Parameter1);
        
        [DispId(111)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void resize([In] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In] [MarshalAs(UnmanagedType.IDispatch)] object Parameter1);
        
        [DispId(112)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void mouseEnter([In] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In] [MarshalAs(UnmanagedType.IDispatch)] object Parameter1);
        
        [DispId(113)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void mouseLeave([In] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In] [MarshalAs(UnmanagedType.IDispatch)] object Parameter1);
        
        /// <summary>
        /// Only this member carries a TypeLibFunc flag; keep it with DispId 114.
        /// </summary>
        [TypeLibFunc(64)]
        [DispId(114)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void mouseWheel([In] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In] [MarshalAs(UnmanagedType.IDispatch)] object Parameter1);
        
        [DispId(115)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void mouseUp([In] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In] [MarshalAs(UnmanagedType.IDispatch)] object Parameter1);
        
        /// <summary>
        /// DispId 116 ends an unbroken run from 100, which covers the seventeen callbacks.
        /// </summary>
        [DispId(116)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void TimerOff([In] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In] [MarshalAs(UnmanagedType.IDispatch)] object Parameter1);
    }
}
