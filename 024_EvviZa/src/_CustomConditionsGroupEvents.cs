/*
 * Declares a COM event-source contract. A sink implements this dispatch-only interface, and the
 * embedded component calls it through IDispatch, choosing each member by its DispId and not by its
 * position or name. Every event passes two arguments, marshaled as IDispatch references and marked
 * In, so they flow only from the component to the handler. Next to the interface sits one delegate
 * per event with the same two-argument signature, hidden from COM, so managed code can hold a
 * handler for a single event. The interface and the delegates share no state; they agree only on
 * names and signatures, which must be changed together.
 */
namespace EvviZa {
    using System;
    using System.Runtime.InteropServices;
    using System.Runtime.InteropServices.ComTypes;
    
    /// <summary>
    ///Дисп-интерфейс события фреймовой обертки &lt;B&gt;CustomConditionsGroup&lt;/B&gt;.
    /// </summary>
    [System.Runtime.InteropServices.TypeLibTypeAttribute(((System.Runtime.InteropServices.TypeLibTypeFlags)(4096)))]
    [System.Runtime.InteropServices.GuidAttribute("47E4963E-D9D6-480A-8A2E-9E62B41F136E")]
    [System.Runtime.InteropServices.InterfaceTypeAttribute(System.Runtime.InteropServices.ComInterfaceType.InterfaceIsIDispatch)]
    [System.Runtime.InteropServices.ComImportAttribute()]
    public interface _CustomConditionsGroupEvents {
        
        /// <summary>
        /// click has DispId 102 even though it is declared first. The component invokes members by
        /// these numbers, so reordering the methods is harmless. Changing a DispId, however, sends
        /// the event to a different method, or to none at all.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(102)]
        void click([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object Parameter0, [System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object Parameter1);
        
        /// <summary>
        /// help has DispId 100, the lowest in the interface. The numbers run from 100 to 117 with
        /// no gaps, each used once, so a new event would need a number that is still unused.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(100)]
        void help([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object Parameter0, [System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object Parameter1);
        
        /// <summary>
        /// move has DispId 101. The two parameters are filled in order, so swapping Parameter0 and
        /// Parameter1 here or in the matching delegate would swap what a handler receives.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(101)]
        void move([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object Parameter0, [System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object Parameter1);
        
        /// <summary>
        /// keyUp has DispId 103, while keyDown has 105 and keyPress has 112. The keyboard events
        /// are not numbered together, so their DispIds say nothing about the order in which they
        /// fire.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(103)]
        void keyUp([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object Parameter0, [System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object Parameter1);
        
        /// <summary>
        /// paint has DispId 104. Because both parameters are In, assigning a new object to either
        /// one inside a handler is not passed back to the component; only calls made on the
        /// received objects can reach it.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(104)]
        void paint([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object Parameter0, [System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object Parameter1);
        
        /// <summary>
        /// keyDown has DispId 105 and the same two IDispatch arguments as every other event; the
        /// interface gives no event its own argument types.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(105)]
        void keyDown([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object Parameter0, [System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object Parameter1);
        
        /// <summary>
        /// doubleClick has DispId 106, separate from click at 102, so a sink sees two distinct
        /// calls and must tell them apart by method, not by arguments.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(106)]
        void doubleClick([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object Parameter0, [System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object Parameter1);
        
        /// <summary>
        /// RequestResize has DispId 107. Its capitalized name differs in style from most members
        /// but has no effect on dispatch. Its delegate copies the name, so renaming one side means
        /// renaming the other to keep the pair matched.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(107)]
        void RequestResize([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object Parameter0, [System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object Parameter1);
        
        /// <summary>
        /// layout has DispId 108. Like every member it returns void, so a handler cannot return a
        /// value to the component through this call.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(108)]
        void layout([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object Parameter0, [System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object Parameter1);
        
        /// <summary>
        /// RequestUpdate has DispId 109 and, like RequestResize, keeps the capitalized naming that
        /// its delegate copies.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(109)]
        void RequestUpdate([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object Parameter0, [System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object Parameter1);
        
        /// <summary>
        /// mouseDown has DispId 110. The mouse events take 110, 111 and then 114 to 117, with
        /// keyPress and resize at 112 and 113 in between.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(110)]
        void mouseDown([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object Parameter0, [System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object Parameter1);
        
        /// <summary>
        /// mouseMove has DispId 111; its signature and marshaling are the same as every other
        /// member.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(111)]
        void mouseMove([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object Parameter0, [System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object Parameter1);
        
        /// <summary>
        /// keyPress has DispId 112, placed among the mouse numbers, which again shows that DispIds
        /// do not follow event category.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(112)]
        void keyPress([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object Parameter0, [System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object Parameter1);
        
        /// <summary>
        /// resize has DispId 113, a different member from RequestResize at 107, so the two arrive
        /// through separate calls and separate delegates.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(113)]
        void resize([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object Parameter0, [System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object Parameter1);
        
        /// <summary>
        /// mouseEnter has DispId 114 and pairs with mouseLeave at 115.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(114)]
        void mouseEnter([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object Parameter0, [System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object Parameter1);
        
        /// <summary>
        /// mouseLeave has DispId 115 and, like mouseEnter, takes the same two IDispatch arguments.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(115)]
        void mouseLeave([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object Parameter0, [System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object Parameter1);
        
        /// <summary>
        /// mouseWheel is the only member with a TypeLibFunc attribute. That flag sits beside DispId
        /// 116, and the DispId alone selects this member when the event is invoked.
        /// </summary>
        [System.Runtime.InteropServices.TypeLibFuncAttribute(((System.Runtime.InteropServices.TypeLibFuncFlags)(64)))]
        [System.Runtime.InteropServices.DispIdAttribute(116)]
        void mouseWheel([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object Parameter0, [System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object Parameter1);
        
        /// <summary>
        /// mouseUp has DispId 117, the highest number, which closes the range that starts at 100.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(117)]
        void mouseUp([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object Parameter0, [System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object Parameter1);
    }
    
    /// <summary>
    /// Marking the delegate ComVisible false keeps it out of COM exports. Its signature, including
    /// the In and IDispatch marshaling, matches RequestResize exactly, so any method that fits the
    /// interface member also fits this delegate.
    /// </summary>
    [System.Runtime.InteropServices.ComVisibleAttribute(false)]
    public delegate void _CustomConditionsGroupEvents_RequestResizeEventHandler([System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object Parameter0, [System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object Parameter1);
    
    /// <summary>
    /// Matches the RequestUpdate member exactly and is hidden from COM like every delegate here.
    /// </summary>
    [System.Runtime.InteropServices.ComVisibleAttribute(false)]
    public delegate void _CustomConditionsGroupEvents_RequestUpdateEventHandler([System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object Parameter0, [System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object Parameter1);
    
    /// <summary>
    /// Matches click. The delegates are declared alphabetically by event name, not in DispId order.
    /// </summary>
    [System.Runtime.InteropServices.ComVisibleAttribute(false)]
    public delegate void _CustomConditionsGroupEvents_clickEventHandler([System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object Parameter0, [System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object Parameter1);
    
    /// <summary>
    /// Matches doubleClick. A handler for it is separate from a handler for click.
    /// </summary>
    [System.Runtime.InteropServices.ComVisibleAttribute(false)]
    public delegate void _CustomConditionsGroupEvents_doubleClickEventHandler([System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object Parameter0, [System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object Parameter1);
    
    /// <summary>
    /// Matches help, the event with DispId 100.
    /// </summary>
    [System.Runtime.InteropServices.ComVisibleAttribute(false)]
    public delegate void _CustomConditionsGroupEvents_helpEventHandler([System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object Parameter0, [System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object Parameter1);
    
    /// <summary>
    /// Matches keyDown, with the same two In IDispatch parameters.
    /// </summary>
    [System.Runtime.InteropServices.ComVisibleAttribute(false)]
    public delegate void _CustomConditionsGroupEvents_keyDownEventHandler([System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object Parameter0, [System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object Parameter1);
    
    /// <summary>
    /// Matches keyPress and has no key-specific parameter types.
    /// </summary>
    [System.Runtime.InteropServices.ComVisibleAttribute(false)]
    public delegate void _CustomConditionsGroupEvents_keyPressEventHandler([System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object Parameter0, [System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object Parameter1);
    
    /// <summary>
    /// Matches keyUp, with the same parameter order as the interface member.
    /// </summary>
    [System.Runtime.InteropServices.ComVisibleAttribute(false)]
    public delegate void _CustomConditionsGroupEvents_keyUpEventHandler([System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object Parameter0, [System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object Parameter1);
    
    /// <summary>
    /// Matches layout and returns void like the interface member.
    /// </summary>
    [System.Runtime.InteropServices.ComVisibleAttribute(false)]
    public delegate void _CustomConditionsGroupEvents_layoutEventHandler([System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object Parameter0, [System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object Parameter1);
    
    /// <summary>
    /// Matches mouseDown, one of the six mouse-event delegates.
    /// </summary>
    [System.Runtime.InteropServices.ComVisibleAttribute(false)]
    public delegate void _CustomConditionsGroupEvents_mouseDownEventHandler([System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object Parameter0, [System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object Parameter1);
    
    /// <summary>
    /// Matches mouseEnter.
    /// </summary>
    [System.Runtime.InteropServices.ComVisibleAttribute(false)]
    public delegate void _CustomConditionsGroupEvents_mouseEnterEventHandler([System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object Parameter0, [System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object Parameter1);
    
    /// <summary>
    /// Matches mouseLeave.
    /// </summary>
    [System.Runtime.InteropServices.ComVisibleAttribute(false)]
    public delegate void _CustomConditionsGroupEvents_mouseLeaveEventHandler([System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object Parameter0, [System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object Parameter1);
    
    /// <summary>
    /// Matches mouseMove.
    /// </summary>
    [System.Runtime.InteropServices.ComVisibleAttribute(false)]
    public delegate void _CustomConditionsGroupEvents_mouseMoveEventHandler([System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object Parameter0, [System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object Parameter1);
    
    /// <summary>
    /// Matches mouseUp, the event with the highest DispId.
    /// </summary>
    [System.Runtime.InteropServices.ComVisibleAttribute(false)]
    public delegate void _CustomConditionsGroupEvents_mouseUpEventHandler([System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object Parameter0, [System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object Parameter1);
    
    /// <param name="Parameter0">Object Parameter0</param>
    /// <param name="Parameter1">Object Parameter1</param>
    [System.Runtime.InteropServices.ComVisibleAttribute(false)]
    public delegate void _CustomConditionsGroupEvents_mouseWheelEventHandler([System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object Parameter0, [System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object Parameter1);
    
    /// <summary>
    /// Matches move, with DispId 101. It is a separate event from the mouseMove delegate.
    /// </summary>
    [System.Runtime.InteropServices.ComVisibleAttribute(false)]
    public delegate void _CustomConditionsGroupEvents_moveEventHandler([System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object Parameter0, [System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object Parameter1);
    
    /// <summary>
    /// Matches paint. Replacing either parameter inside a handler has no effect on the component.
    /// </summary>
    [System.Runtime.InteropServices.ComVisibleAttribute(false)]
    public delegate void _CustomConditionsGroupEvents_paintEventHandler([System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object Parameter0, [System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object Parameter1);
    
    /// <summary>
    /// Matches resize, not RequestResize, which has its own delegate above.
    /// </summary>
    [System.Runtime.InteropServices.ComVisibleAttribute(false)]
    public delegate void _CustomConditionsGroupEvents_resizeEventHandler([System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object Parameter0, [System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object Parameter1);
}
