/*
 * Declares the dispatch event interface through which a COM data grid reports its events, along
 * with one .NET delegate per event that has the same two-argument signature. The grid calls a sink
 * object through IDispatch, and each call names a DispId, so the DispId number picks the method
 * and its place in the list does not. A sink that implements the interface can pass each call's
 * two IDispatch arguments unchanged to a handler of the matching delegate type. No state is shared
 * and no call order is imposed; every event, from mouse input to record changes, has the same
 * shape.
 */
namespace EvviZa {
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    /// <summary>
    /// The Guid must equal the event interface identifier the control advertises, because a
    /// connection point is matched by that identifier. ComImport marks the interface as defined by
    /// COM, so its methods have no managed bodies. InterfaceIsIDispatch means calls arrive through
    /// IDispatch::Invoke rather than through a vtable.
    /// </summary>
    [Guid("516BD012-795B-4354-9F01-18E2346BA2C7")]
    [ComImport()]
    [InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    [TypeLibType((short)4096)]
    public interface _DBWGridEvents {
        
        /// <summary>
        /// DispId 101 is declared before 100, which has no effect on a dispatch interface. Changing
        /// any DispId value, though, would send that event to the wrong method or drop it.
        /// PreserveSig tells the runtime to use the declared void signature as it stands.
        /// </summary>
        [DispId(101)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void move([In()] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In()] [MarshalAs(UnmanagedType.IDispatch)] object Parameter1);
        
        [DispId(100)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void help([In()] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In()] [MarshalAs(UnmanagedType.IDispatch)] object Parameter1);
        
        /// <summary>
        /// Each event carries two arguments marshaled as IDispatch, so managed code receives them
        /// as COM objects typed object. Their members have to be reached through late binding or a
        /// cast to an interface they implement.
        /// </summary>
        [DispId(102)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void click([In()] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In()] [MarshalAs(UnmanagedType.IDispatch)] object Parameter1);
        
        [DispId(103)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void keyUp([In()] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In()] [MarshalAs(UnmanagedType.IDispatch)] object Parameter1);
        
        [DispId(104)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void paint([In()] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In()] [MarshalAs(UnmanagedType.IDispatch)] object Parameter1);
        
        [DispId(105)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void keyDown([In()] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In()] [MarshalAs(UnmanagedType.IDispatch)] object Parameter1);
        
        [DispId(106)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void doubleClick([In()] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In()] [MarshalAs(UnmanagedType.IDispatch)] object Parameter1);
        
        [DispId(107)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void layout([In()] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In()] [MarshalAs(UnmanagedType.IDispatch)] object Parameter1);
        
        [DispId(108)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void mouseDown([In()] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In()] [MarshalAs(UnmanagedType.IDispatch)] object Parameter1);
        
        [DispId(109)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void mouseMove([In()] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In()] [MarshalAs(UnmanagedType.IDispatch)] object Parameter1);
        
        [DispId(110)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void RequestOpen([In()] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In()] [MarshalAs(UnmanagedType.IDispatch)] object Parameter1);
        
        [DispId(111)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void keyPress([In()] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In()] [MarshalAs(UnmanagedType.IDispatch)] object Parameter1);
        
        [DispId(112)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void resize([In()] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In()] [MarshalAs(UnmanagedType.IDispatch)] object Parameter1);
        
        [DispId(113)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void mouseEnter([In()] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In()] [MarshalAs(UnmanagedType.IDispatch)] object Parameter1);
        
        [DispId(114)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void mouseLeave([In()] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In()] [MarshalAs(UnmanagedType.IDispatch)] object Parameter1);
        
        /// <summary>
        /// mouseWheel carries an extra TypeLibFunc flag taken from the type library; the call is
        /// still matched to this method by DispId 115 alone.
        /// </summary>
        [TypeLibFunc((short)64)]
        [DispId(115)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void mouseWheel([In()] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In()] [MarshalAs(UnmanagedType.IDispatch)] object Parameter1);
        
        [DispId(116)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void ChangeRecord([In()] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In()] [MarshalAs(UnmanagedType.IDispatch)] object Parameter1);
        
        /// <summary>
        /// mouseUp has the highest DispId, 117, and each value from 100 through 117 is used exactly
        /// once. A new event must take a value the control itself raises and must not reuse one of
        /// these.
        /// </summary>
        [DispId(117)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void mouseUp([In()] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In()] [MarshalAs(UnmanagedType.IDispatch)] object Parameter1);
    }

    /// <summary>
    /// ComVisible(false) keeps the delegate out of the COM view of the assembly. Its parameters
    /// copy those of the move method exactly, so a sink can pass its two arguments straight
    /// through. Each delegate below pairs with the interface method named in the middle of its
    /// name.
    /// </summary>
    [ComVisible(false)]
    public delegate void _DBWGridEvents_moveEventHandler([In()] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In()] [MarshalAs(UnmanagedType.IDispatch)] object Parameter1);

    [ComVisible(false)]
    public delegate void _DBWGridEvents_helpEventHandler([In()] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In()] [MarshalAs(UnmanagedType.IDispatch)] object Parameter1);

    [ComVisible(false)]
    public delegate void _DBWGridEvents_clickEventHandler([In()] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In()] [MarshalAs(UnmanagedType.IDispatch)] object Parameter1);

    [ComVisible(false)]
    public delegate void _DBWGridEvents_keyUpEventHandler([In()] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In()] [MarshalAs(UnmanagedType.IDispatch)] object Parameter1);

    [ComVisible(false)]
    public delegate void _DBWGridEvents_paintEventHandler([In()] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In()] [MarshalAs(UnmanagedType.IDispatch)] object Parameter1);

    [ComVisible(false)]
    public delegate void _DBWGridEvents_keyDownEventHandler([In()] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In()] [MarshalAs(UnmanagedType.IDispatch)] object Parameter1);

    [ComVisible(false)]
    public delegate void _DBWGridEvents_doubleClickEventHandler([In()] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In()] [MarshalAs(UnmanagedType.IDispatch)] object Parameter1);

    [ComVisible(false)]
    public delegate void _DBWGridEvents_layoutEventHandler([In()] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In()] [MarshalAs(UnmanagedType.IDispatch)] object Parameter1);

    [ComVisible(false)]
    public delegate void _DBWGridEvents_mouseDownEventHandler([In()] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In()] [MarshalAs(UnmanagedType.IDispatch)] object Parameter1);

    [ComVisible(false)]
    public delegate void _DBWGridEvents_mouseMoveEventHandler([In()] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In()] [MarshalAs(UnmanagedType.IDispatch)] object Parameter1);

    [ComVisible(false)]
    public delegate void _DBWGridEvents_RequestOpenEventHandler([In()] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In()] [MarshalAs(UnmanagedType.IDispatch)] object Parameter1);

    [ComVisible(false)]
    public delegate void _DBWGridEvents_keyPressEventHandler([In()] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In()] [MarshalAs(UnmanagedType.IDispatch)] object Parameter1);

    [ComVisible(false)]
    public delegate void _DBWGridEvents_resizeEventHandler([In()] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In()] [MarshalAs(UnmanagedType.IDispatch)] object Parameter1);

    [ComVisible(false)]
    public delegate void _DBWGridEvents_mouseEnterEventHandler([In()] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In()] [MarshalAs(UnmanagedType.IDispatch)] object Parameter1);

    [ComVisible(false)]
    public delegate void _DBWGridEvents_mouseLeaveEventHandler([In()] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In()] [MarshalAs(UnmanagedType.IDispatch)] object Parameter1);

    [ComVisible(false)]
    public delegate void _DBWGridEvents_mouseWheelEventHandler([In()] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In()] [MarshalAs(UnmanagedType.IDispatch)] object Parameter1);

    /// <summary>
    /// A ChangeRecord handler receives the same two objects the control passed to ChangeRecord.
    /// Because the delegate returns void, nothing can be reported back to the grid through it.
    /// </summary>
    [ComVisible(false)]
    public delegate void _DBWGridEvents_ChangeRecordEventHandler([In()] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In()] [MarshalAs(UnmanagedType.IDispatch)] object Parameter1);

    /// <summary>
    /// This delegate completes the set of eighteen, one for each interface method. An event added
    /// to the interface needs a matching delegate here to keep that pairing.
    /// </summary>
    [ComVisible(false)]
    public delegate void _DBWGridEvents_mouseUpEventHandler([In()] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In()] [MarshalAs(UnmanagedType.IDispatch)] object Parameter1);
}
