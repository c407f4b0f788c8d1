/*
 * Declares the COM event interface of a project-tree control and one .NET delegate type per event,
 * so managed code can receive the control's callbacks. The control raises an event by calling
 * IDispatch.Invoke on a sink with a dispatch id, and the runtime maps that id to the method here
 * that carries the same DispId. Each event passes two late-bound IDispatch objects, which arrive
 * in .NET as COM object wrappers or as null. The delegates repeat the method signature exactly, so
 * a sink method can forward its two arguments to a handler of the matching delegate type without
 * converting them.
 */
namespace EvviZa
{
    using System;
    using System.Diagnostics.CodeAnalysis;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;
    using System.Runtime.InteropServices.ComTypes;
    
    
    /// <summary>
    /// InterfaceType 2 is ComInterfaceType.InterfaceIsIDispatch, so calls arrive only through
    /// IDispatch.Invoke and not through vtable slots; TypeLibType 4096 marks the interface as
    /// dispatchable. The Guid is the interface id that the control's event source matches when a
    /// sink is attached, so it must stay exactly as the control declares it, or no events will
    /// reach the sink.
    /// </summary>
    [ComImport]
    [TypeLibType(((short)(4096)))]
    [Guid("9BB54B48-25F7-46C5-AF53-87971689375C")]
    [InterfaceType(((short)(2)))]
    public interface _ProjectsTreeEvents
    {
        /// <summary>
        /// Calls are matched by DispId and not by the order of declaration, so click can come first
        /// while holding 103. Moving a method is harmless, but changing its number sends that event
        /// to a different method, or to none at all.
        /// </summary>
        [DispId(103)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void click([In] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In] [MarshalAs(UnmanagedType.IDispatch)] object Parameter1);
        
        /// <summary>
        /// Back holds 100, the lowest id here; the ids run without gaps from 100 to 119 across the
        /// twenty methods.
        /// </summary>
        [DispId(100)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void Back([In] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In] [MarshalAs(UnmanagedType.IDispatch)] object Parameter1);
        
        /// <summary>
        /// Like every method here, help takes two IDispatch arguments marked In, so changes a
        /// handler makes to the references themselves are never sent back to the caller.
        /// </summary>
        [DispId(101)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void help([In] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In] [MarshalAs(UnmanagedType.IDispatch)] object Parameter1);
        
        [DispId(102)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void move([In] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In] [MarshalAs(UnmanagedType.IDispatch)] object Parameter1);
        
        [DispId(104)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void keyUp([In] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In] [MarshalAs(UnmanagedType.IDispatch)] object Parameter1);
        
        [DispId(105)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void paint([In] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In] [MarshalAs(UnmanagedType.IDispatch)] object Parameter1);
        
        /// <summary>
        /// UidSelect (106), FinalSelect (110) and select (118) are separate ids, so one selection
        /// in the control may reach a sink as more than one callback, depending on which ids the
        /// control fires.
        /// </summary>
        [DispId(106)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void UidSelect([In] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In] [MarshalAs(UnmanagedType.IDispatch)] object Parameter1);
        
        /// <summary>
        /// keyDown (107), keyPress (113) and keyUp (104) have unrelated ids, so their numbers say
        /// nothing about the order in which they are raised.
        /// </summary>
        [DispId(107)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void keyDown([In] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In] [MarshalAs(UnmanagedType.IDispatch)] object Parameter1);
        
        [DispId(108)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void doubleClick([In] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In] [MarshalAs(UnmanagedType.IDispatch)] object Parameter1);
        
        [DispId(109)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void layout([In] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In] [MarshalAs(UnmanagedType.IDispatch)] object Parameter1);
        
        /// <summary>
        /// FinalSelect is called by id 110 just like the others; its name gives no special ordering
        /// or return value, since every method here returns void.
        /// </summary>
        [DispId(110)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void FinalSelect([In] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In] [MarshalAs(UnmanagedType.IDispatch)] object Parameter1);
        
        /// <summary>
        /// The mouse events mouseDown (111), mouseMove (112), mouseEnter (115), mouseLeave (116),
        /// mouseWheel (117) and mouseUp (119) are spread between other ids, so a new handler must
        /// be matched by number and not by its place in the list.
        /// </summary>
        [DispId(111)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void mouseDown([In] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In] [MarshalAs(UnmanagedType.IDispatch)] object Parameter1);
        
        [DispId(112)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void mouseMove([In] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In] [MarshalAs(UnmanagedType.IDispatch)] object Parameter1);
        
        [DispId(113)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void keyPress([In] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In] [MarshalAs(UnmanagedType.IDispatch)] object Parameter1);
        
        [DispId(114)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void resize([In] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In] [MarshalAs(UnmanagedType.IDispatch)] object Parameter1);
        
        [DispId(115)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void mouseEnter([In] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In] [MarshalAs(UnmanagedType.IDispatch)] object Parameter1);
        
        [DispId(116)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void mouseLeave([In] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In] [MarshalAs(UnmanagedType.IDispatch)] object Parameter1);
        
        /// <summary>
        /// TypeLibFunc 64 is TypeLibFuncFlags.FHidden, which hides mouseWheel from type-library
        /// browsers but does not stop it being dispatched through id 117.
        /// </summary>
        [DispId(117)]
        [TypeLibFunc(((short)(64)))]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void mouseWheel([In] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In] [MarshalAs(UnmanagedType.IDispatch)] object Parameter1);
        
        /// <summary>
        /// select, with id 118, is a different method from UidSelect and FinalSelect and is reached
        /// only through its own id.
        /// </summary>
        [DispId(118)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void select([In] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In] [MarshalAs(UnmanagedType.IDispatch)] object Parameter1);
        
        /// <summary>
        /// mouseUp holds 119, the highest id here; an added event needs an unused id that also
        /// matches the control's own declaration.
        /// </summary>
        [DispId(119)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void mouseUp([In] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In] [MarshalAs(UnmanagedType.IDispatch)] object Parameter1);
    }
    
    /// <summary>
    /// ComVisible(false) keeps these delegate types out of what COM can see; they exist only for
    /// managed handlers. Each one has the same two IDispatch parameters as its interface method, so
    /// the arguments pass through unchanged.
    /// </summary>
    [ComVisible(false)]
    public delegate void _ProjectsTreeEvents_FinalSelectEventHandler([In] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In] [MarshalAs(UnmanagedType.IDispatch)] object Parameter1);
    
    [ComVisible(false)]
    public delegate void _ProjectsTreeEvents_helpEventHandler([In] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In] [MarshalAs(UnmanagedType.IDispatch)] object Parameter1);
    
    [ComVisible(false)]
    public delegate void _ProjectsTreeEvents_UidSelectEventHandler([In] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In] [MarshalAs(UnmanagedType.IDispatch)] object Parameter1);
    
    /// <summary>
    /// The delegate for Back, matching the method with DispId 100.
    /// </summary>
    [ComVisible(false)]
    public delegate void _ProjectsTreeEvents_BackEventHandler([In] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In] [MarshalAs(UnmanagedType.IDispatch)] object Parameter1);
    
    [ComVisible(false)]
    public delegate void _ProjectsTreeEvents_selectEventHandler([In] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In] [MarshalAs(UnmanagedType.IDispatch)] object Parameter1);
    
    [ComVisible(false)]
    public delegate void _ProjectsTreeEvents_moveEventHandler([In] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In] [MarshalAs(UnmanagedType.IDispatch)] object Parameter1);
    
    /// <summary>
    /// The delegate for click, matching DispId 103; its parameters must stay identical to the
    /// interface method, or a sink could not hand its arguments straight to this handler type.
    /// </summary>
    [ComVisible(false)]
    public delegate void _ProjectsTreeEvents_clickEventHandler([In] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In] [MarshalAs(UnmanagedType.IDispatch)] object Parameter1);
    
    [ComVisible(false)]
    public delegate void _ProjectsTreeEvents_doubleClickEventHandler([In] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In] [MarshalAs(UnmanagedType.IDispatch)] object Parameter1);
    
    [ComVisible(false)]
    public delegate void _ProjectsTreeEvents_keyUpEventHandler([In] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In] [MarshalAs(UnmanagedType.IDispatch)] object Parameter1);
    
    [ComVisible(false)]
    public delegate void _ProjectsTreeEvents_paintEventHandler([In] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In] [MarshalAs(UnmanagedType.IDispatch)] object Parameter1);
    
    [ComVisible(false)]
    public delegate void _ProjectsTreeEvents_layoutEventHandler([In] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In] [MarshalAs(UnmanagedType.IDispatch)] object Parameter1);
    
    [ComVisible(false)]
    public delegate void _ProjectsTreeEvents_mouseEnterEventHandler([In] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In] [MarshalAs(UnmanagedType.IDispatch)] object Parameter1);
    
    [ComVisible(false)]
    public delegate void _ProjectsTreeEvents_mouseLeaveEventHandler([In] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In] [MarshalAs(UnmanagedType.IDispatch)] object Parameter1);
    
    [ComVisible(false)]
    public delegate void _ProjectsTreeEvents_mouseMoveEventHandler([In] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In] [MarshalAs(UnmanagedType.IDispatch)] object Parameter1);
    
    /// <summary>
    /// The delegate for mouseWheel. It can be used like any other here, since the hidden flag on
    /// the interface method affects only how type libraries display it.
    /// </summary>
    [ComVisible(false)]
    public delegate void _ProjectsTreeEvents_mouseWheelEventHandler([In] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In] [MarshalAs(UnmanagedType.IDispatch)] object Parameter1);
    
    [ComVisible(false)]
    public delegate void _ProjectsTreeEvents_keyDownEventHandler([In] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In] [MarshalAs(UnmanagedType.IDispatch)] object Parameter1);
    
    [ComVisible(false)]
    public delegate void _ProjectsTreeEvents_keyPressEventHandler([In] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In] [MarshalAs(UnmanagedType.IDispatch)] object Parameter1);
    
    [ComVisible(false)]
    public delegate void _ProjectsTreeEvents_resizeEventHandler([In] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In] [MarshalAs(UnmanagedType.IDispatch)] object Parameter1);
    
    [ComVisible(false)]
    public delegate void _ProjectsTreeEvents_mouseDownEventHandler([In] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In] [MarshalAs(UnmanagedType.IDispatch)] object Parameter1);
    
    /// <summary>
    /// The delegate for mouseUp, the last of twenty, one for each interface method; an event added
    /// to the interface needs its own matching delegate here.
    /// </summary>
    [ComVisible(false)]
    public delegate void _ProjectsTreeEvents_mouseUpEventHandler([In] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In] [MarshalAs(UnmanagedType.IDispatch)] object Parameter1);
}
