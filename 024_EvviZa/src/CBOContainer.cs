#pragma warning disable CS1591

namespace EvviZa
{
    using System.Runtime.InteropServices;
    
    
    /// <summary>
    /// ComImport marks the type as defined in COM and only described here. The GUID is its
    /// interface identity, so it must equal the one the COM side uses, or a sink built on this
    /// interface will not be matched. InterfaceIsIDispatch sends calls through IDispatch::Invoke
    /// rather than a vtable, so the declaration order need not follow the DispIds; help is 100 but
    /// is listed second.
    /// </summary>
    [System.Runtime.InteropServices.ComImportAttribute()]
    [System.Runtime.InteropServices.GuidAttribute("5329846E-CACB-446A-9E0B-0AED807CDD18")]
    [System.Runtime.InteropServices.InterfaceTypeAttribute(System.Runtime.InteropServices.ComInterfaceType.InterfaceIsIDispatch)]
    [System.Runtime.InteropServices.TypeLibTypeAttribute(System.Runtime.InteropServices.TypeLibTypeFlags.FDispatchable)]
    public interface _CboContainerEvents {
        
        /// <summary>
        /// The DispId is the number the caller hands to Invoke. Click is 102, so renumbering it
        /// would route click notifications to whichever member then holds 102, or to none.
        /// PreserveSig keeps the void signature exactly as written. Both parameters are marshaled
        /// as IDispatch pointers and arrive as COM wrapper objects, or as null when a null pointer
        /// is passed.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(102)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void click ([In] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In] [MarshalAs(UnmanagedType.IDispatch)] object Parameter1);
        
        /// <summary>
        /// Help holds the lowest ID, 100. Across the interface the IDs run from 100 to 115 with no
        /// gaps or repeats; a duplicate would leave Invoke with two members for one number.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(100)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void help ([In] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In] [MarshalAs(UnmanagedType.IDispatch)] object Parameter1);
        
        /// <summary>
        /// Move is 101. It sits between help (100) and click (102) by ID, even though it is
        /// declared after both.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(101)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void move ([In] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In] [MarshalAs(UnmanagedType.IDispatch)] object Parameter1);
        
        /// <summary>
        /// KeyUp is 103, keyDown is 105 and keyPress is 110, so the three key events are told apart
        /// only by their IDs. No typed key parameter is declared, so any key detail has to be read
        /// from the two dispatch objects.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(103)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void keyUp ([In] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In] [MarshalAs(UnmanagedType.IDispatch)] object Parameter1);
        
        /// <summary>
        /// Paint is 104. Like every member here it returns nothing, so the handler cannot send a
        /// result back through the return value.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(104)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void paint ([In] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In] [MarshalAs(UnmanagedType.IDispatch)] object Parameter1);
        
        /// <summary>
        /// KeyDown is 105. Swapping its ID with keyUp's (103) would silently reverse press and
        /// release for every handler.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(105)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void keyDown ([In] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In] [MarshalAs(UnmanagedType.IDispatch)] object Parameter1);
        
        /// <summary>
        /// DoubleClick is 106, distinct from click's 102, so the two notifications reach different
        /// members. This declaration does not say whether a double click is also preceded by a
        /// click call.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(106)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void doubleClick ([In] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In] [MarshalAs(UnmanagedType.IDispatch)] object Parameter1);
        
        /// <summary>
        /// Layout is 107 and resize is 111. They are separate members even though their signatures
        /// are identical, so the ID alone decides which one runs.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(107)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void layout ([In] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In] [MarshalAs(UnmanagedType.IDispatch)] object Parameter1);
        
        /// <summary>
        /// MouseDown is 108 and its partner mouseUp is 115, declared last. Any position information
        /// must come from the dispatch objects, because no coordinates are declared.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(108)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void mouseDown ([In] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In] [MarshalAs(UnmanagedType.IDispatch)] object Parameter1);
        
        /// <summary>
        /// MouseMove is 109, between mouseDown and keyPress by ID.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(109)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void mouseMove ([In] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In] [MarshalAs(UnmanagedType.IDispatch)] object Parameter1);
        
        /// <summary>
        /// KeyPress is 110, the highest of the three key IDs, even though it is declared after
        /// mouseMove.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(110)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void keyPress ([In] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In] [MarshalAs(UnmanagedType.IDispatch)] object Parameter1);
        
        /// <summary>
        /// Resize is 111; see layout at 107 for how the two are kept apart.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(111)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void resize ([In] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In] [MarshalAs(UnmanagedType.IDispatch)] object Parameter1);
        
        /// <summary>
        /// MouseEnter is 112 and mouseLeave is 113, adjacent IDs for the pointer crossing into and
        /// out of the area.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(112)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void mouseEnter ([In] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In] [MarshalAs(UnmanagedType.IDispatch)] object Parameter1);
        
        [System.Runtime.InteropServices.DispIdAttribute(113)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void mouseLeave ([In] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In] [MarshalAs(UnmanagedType.IDispatch)] object Parameter1);
        
        /// <summary>
        /// MouseWheel is 114. FHidden only hides the member from type-library browsing tools; it
        /// keeps its DispId and is still invoked like the others.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(114)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.TypeLibFuncAttribute(System.Runtime.InteropServices.TypeLibFuncFlags.FHidden)]
        void mouseWheel ([In] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In] [MarshalAs(UnmanagedType.IDispatch)] object Parameter1);
        
        /// <summary>
        /// MouseUp is 115, the highest ID. It closes the interface, so a new member would need a
        /// number outside 100 to 115 to avoid a clash.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(115)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void mouseUp ([In] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In] [MarshalAs(UnmanagedType.IDispatch)] object Parameter1);
    }
    
    /// <summary>
    /// ComVisible(false) keeps each delegate out of any type library exported from this assembly,
    /// so only managed code sees them. Each one matches its interface method parameter for
    /// parameter, including the In and IDispatch marshaling, so a method that satisfies one also
    /// fits the interface member of the same name.
    /// </summary>
    [System.Runtime.InteropServices.ComVisibleAttribute(false)]
    public delegate void _CboContainerEvents_clickEventHandler([System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object Parameter0, [System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object Parameter1);
    
    /// <summary>
    /// The doubleClick handler has its own delegate type even though its signature matches click's.
    /// The types stay distinct, so a field of one type cannot be assigned a value of the other
    /// without a conversion.
    /// </summary>
    [System.Runtime.InteropServices.ComVisibleAttribute(false)]
    public delegate void _CboContainerEvents_doubleClickEventHandler([System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object Parameter0, [System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object Parameter1);
    
    [System.Runtime.InteropServices.ComVisibleAttribute(false)]
    public delegate void _CboContainerEvents_helpEventHandler([System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object Parameter0, [System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object Parameter1);
    
    [System.Runtime.InteropServices.ComVisibleAttribute(false)]
    public delegate void _CboContainerEvents_keyDownEventHandler([System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object Parameter0, [System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object Parameter1);
    
    [System.Runtime.InteropServices.ComVisibleAttribute(false)]
    public delegate void _CboContainerEvents_keyPressEventHandler([System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object Parameter0, [System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object Parameter1);
    
    [System.Runtime.InteropServices.ComVisibleAttribute(false)]
    public delegate void _CboContainerEvents_keyUpEventHandler([System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object Parameter0, [System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object Parameter1);
    
    [System.Runtime.InteropServices.ComVisibleAttribute(false)]
    public delegate void _CboContainerEvents_layoutEventHandler([System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object Parameter0, [System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object Parameter1);
    
    /// <summary>
    /// The mouse delegates follow alphabetical order, not the interface's DispId order. Their order
    /// here has no effect, because delegates carry no dispatch number.
    /// </summary>
    [System.Runtime.InteropServices.ComVisibleAttribute(false)]
    public delegate void _CboContainerEvents_mouseDownEventHandler([System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object Parameter0, [System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object Parameter1);
    
    [System.Runtime.InteropServices.ComVisibleAttribute(false)]
    public delegate void _CboContainerEvents_mouseEnterEventHandler([System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object Parameter0, [System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object Parameter1);
    
    [System.Runtime.InteropServices.ComVisibleAttribute(false)]
    public delegate void _CboContainerEvents_mouseLeaveEventHandler([System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object Parameter0, [System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object Parameter1);
    
    [System.Runtime.InteropServices.ComVisibleAttribute(false)]
    public delegate void _CboContainerEvents_mouseMoveEventHandler([System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object Parameter0, [System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object Parameter1);
    
    [System.Runtime.InteropServices.ComVisibleAttribute(false)]
    public delegate void _CboContainerEvents_mouseUpEventHandler([System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object Parameter0, [System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object Parameter1);
    
    /// <summary>
    /// Unlike its interface member, the mouseWheel delegate has no hidden flag, so it is visible to
    /// managed tooling like the rest.
    /// </summary>
    [System.Runtime.InteropServices.ComVisibleAttribute(false)]
    public delegate void _CboContainerEvents_mouseWheelEventHandler([System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object Parameter0, [System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object Parameter1);
    
    [System.Runtime.InteropServices.ComVisibleAttribute(false)]
    public delegate void _CboContainerEvents_moveEventHandler([System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object Parameter0, [System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object Parameter1);
    
    [System.Runtime.InteropServices.ComVisibleAttribute(false)]
    public delegate void _CboContainerEvents_paintEventHandler([System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object Parameter0, [System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object Parameter1);
    
    /// <summary>
    /// Resize is the last of sixteen delegates, one for each interface member. Adding an event
    /// means adding both a DispId member and a matching delegate here.
    /// </summary>
    [System.Runtime.InteropServices.ComVisibleAttribute(false)]
    public delegate void _CboContainerEvents_resizeEventHandler([System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object Parameter0, [System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object Parameter1);

    /// <summary>
    /// The coclass interface of CboContainerClass: it joins _CboContainer and _CboContainerEvents_Event,
    /// and through CoClass code can write new CboContainer() to create a CboContainerClass through COM.
    /// </summary>
    [ComImport, Guid("8BBF4B1E-75A7-482C-9E0E-F330276DEF5C"), CoClass(typeof(CboContainerClass))]
    public interface CboContainer : _CboContainer, _CboContainerEvents_Event
    {
    }
}
#pragma warning restore CS1591
