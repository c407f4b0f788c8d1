/*
 * Declares the dispatch event interface through which the COM box reports its events, plus one
 * managed delegate per event with an identical two-argument signature. The box reaches each method
 * by dispatch number through IDispatch, never by vtable slot. A call is therefore matched only by
 * the interface GUID and the method's DispId, not by its name or position. Every event passes two
 * IDispatch objects inbound only and returns nothing. The delegates mirror those signatures
 * exactly, so a handler of the matching delegate type takes the same two objects the interface
 * method receives.
 */
using System;
using System.Runtime.InteropServices;
namespace EvviZa
{

	/// <summary>
	/// ComImport marks this as a mirror of an interface defined on the COM side, and the GUID is
	/// the interface id the runtime uses to match it. Changing the GUID means the box's events no
	/// longer find this interface. InterfaceIsIDispatch sends every call through IDispatch with a
	/// dispatch number, so the order of declaration has no effect: help (100) is declared after
	/// click (102). FDispatchable marks the interface as usable through late binding.
	/// </summary>
	[System.Runtime.InteropServices.ComImport , System.Runtime.InteropServices.TypeLibType(System.Runtime.InteropServices.TypeLibTypeFlags.FDispatchable) , System.Runtime.InteropServices.Guid("7C861272-1783-417C-B581-1832ABE76223") , System.Runtime.InteropServices.InterfaceType(System.Runtime.InteropServices.ComInterfaceType.InterfaceIsIDispatch)]
	public interface _AnywhereBoxEvents
	{
		/// <summary>
		/// DispId 102 is the number the box passes when it raises click. Renaming the method does
		/// not change dispatch, but changing the number sends clicks to another method or to none.
		/// PreserveSig with a void return means no HRESULT is turned into an exception.
		/// InternalCall means there is no managed body, because the runtime supplies the call.
		/// </summary>
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall) , System.Runtime.InteropServices.DispId(102)]
		void click([System.Runtime.InteropServices.In , System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object Parameter0 , [System.Runtime.InteropServices.In , System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object Parameter1);
		/// <summary>
		/// Help has the lowest number, 100, yet is declared second. Sorting these methods by name
		/// or by number changes nothing at run time, as long as each number stays with its method.
		/// </summary>
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall) , System.Runtime.InteropServices.DispId(100)]
		void help([System.Runtime.InteropServices.In , System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object Parameter0 , [System.Runtime.InteropServices.In , System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object Parameter1);
		/// <summary>
		/// MarshalAs IDispatch makes each argument arrive as a runtime wrapper around an IDispatch
		/// pointer, typed here only as object. The In attribute means that reassigning a parameter
		/// inside the handler is not copied back to the box. Neither argument's meaning is defined
		/// by this interface.
		/// </summary>
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall) , System.Runtime.InteropServices.DispId(101)]
		void move([System.Runtime.InteropServices.In , System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object Parameter0 , [System.Runtime.InteropServices.In , System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object Parameter1);
		/// <summary>
		/// The key events are spread over DispIds 103, 106 and 111, which are not adjacent. Each
		/// number must stay paired with its own name when methods are moved or added.
		/// </summary>
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall) , System.Runtime.InteropServices.DispId(103)]
		void keyUp([System.Runtime.InteropServices.In , System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object Parameter0 , [System.Runtime.InteropServices.In , System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object Parameter1);
		/// <summary>
		/// Paint is dispatched as 104. Like every other event here, it shares the same
		/// two-IDispatch parameter list, so the signature alone does not tell events apart.
		/// </summary>
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall) , System.Runtime.InteropServices.DispId(104)]
		void paint([System.Runtime.InteropServices.In , System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object Parameter0 , [System.Runtime.InteropServices.In , System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object Parameter1);
		/// <summary>
		/// RequestApply is dispatched as 105 and returns void. A sink cannot hand a result back to
		/// the box through this signature.
		/// </summary>
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall) , System.Runtime.InteropServices.DispId(105)]
		void RequestApply([System.Runtime.InteropServices.In , System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object Parameter0 , [System.Runtime.InteropServices.In , System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object Parameter1);
		/// <summary>
		/// KeyDown is 106, numbered after paint and RequestApply rather than beside keyUp (103).
		/// </summary>
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall) , System.Runtime.InteropServices.DispId(106)]
		void keyDown([System.Runtime.InteropServices.In , System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object Parameter0 , [System.Runtime.InteropServices.In , System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object Parameter1);
		/// <summary>
		/// DoubleClick has its own number, 107, separate from click's 102. The box therefore raises
		/// a double click through a distinct dispatch call.
		/// </summary>
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall) , System.Runtime.InteropServices.DispId(107)]
		void doubleClick([System.Runtime.InteropServices.In , System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object Parameter0 , [System.Runtime.InteropServices.In , System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object Parameter1);
		/// <summary>
		/// Layout is 108 and is a different number from resize (112). The two are separate events
		/// even though both concern the box's geometry.
		/// </summary>
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall) , System.Runtime.InteropServices.DispId(108)]
		void layout([System.Runtime.InteropServices.In , System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object Parameter0 , [System.Runtime.InteropServices.In , System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object Parameter1);
		/// <summary>
		/// The mouse events use DispIds 109, 110 and 113 to 116, interleaved with keyPress (111)
		/// and resize (112).
		/// </summary>
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall) , System.Runtime.InteropServices.DispId(109)]
		void mouseDown([System.Runtime.InteropServices.In , System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object Parameter0 , [System.Runtime.InteropServices.In , System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object Parameter1);
		/// <summary>
		/// MouseMove is 110. Like every event here, it passes its data only as the two IDispatch
		/// objects, with no coordinate parameters in the signature.
		/// </summary>
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall) , System.Runtime.InteropServices.DispId(110)]
		void mouseMove([System.Runtime.InteropServices.In , System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object Parameter0 , [System.Runtime.InteropServices.In , System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object Parameter1);
		/// <summary>
		/// KeyPress is 111, the last of the three key events by number.
		/// </summary>
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall) , System.Runtime.InteropServices.DispId(111)]
		void keyPress([System.Runtime.InteropServices.In , System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object Parameter0 , [System.Runtime.InteropServices.In , System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object Parameter1);
		/// <summary>
		/// Resize is 112. It follows keyPress by number, not layout.
		/// </summary>
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall) , System.Runtime.InteropServices.DispId(112)]
		void resize([System.Runtime.InteropServices.In , System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object Parameter0 , [System.Runtime.InteropServices.In , System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object Parameter1);
		/// <summary>
		/// MouseEnter is 113, and its counterpart mouseLeave takes the next number, 114.
		/// </summary>
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall) , System.Runtime.InteropServices.DispId(113)]
		void mouseEnter([System.Runtime.InteropServices.In , System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object Parameter0 , [System.Runtime.InteropServices.In , System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object Parameter1);
		/// <summary>
		/// MouseLeave is 114, paired with mouseEnter (113).
		/// </summary>
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall) , System.Runtime.InteropServices.DispId(114)]
		void mouseLeave([System.Runtime.InteropServices.In , System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object Parameter0 , [System.Runtime.InteropServices.In , System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object Parameter1);
		/// <summary>
		/// FHidden hides mouseWheel from type-library browsers and object lists only. The method
		/// still has DispId 115 and is dispatched exactly like the visible events.
		/// </summary>
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall) , System.Runtime.InteropServices.DispId(115) , System.Runtime.InteropServices.TypeLibFunc(System.Runtime.InteropServices.TypeLibFuncFlags.FHidden)]
		void mouseWheel([System.Runtime.InteropServices.In , System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object Parameter0 , [System.Runtime.InteropServices.In , System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object Parameter1);
		/// <summary>
		/// MouseUp holds the highest number, 116. Any added event needs a DispId that is unused
		/// here and that matches the COM side exactly.
		/// </summary>
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall) , System.Runtime.InteropServices.DispId(116)]
		void mouseUp([System.Runtime.InteropServices.In , System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object Parameter0 , [System.Runtime.InteropServices.In , System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object Parameter1);
	}
	/// <summary>
	/// ComVisible(false) keeps this delegate out of anything exported to COM, so it serves managed
	/// subscribers only. Its parameters, including In and MarshalAs IDispatch, match RequestApply
	/// (DispId 105). If that method's signature changes, this delegate must change with it.
	/// </summary>
	[System.Runtime.InteropServices.ComVisible(false)]
	public delegate void _AnywhereBoxEvents_RequestApplyEventHandler([System.Runtime.InteropServices.In , System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object Parameter0 , [System.Runtime.InteropServices.In , System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object Parameter1);

	/// <summary>
	/// Mirrors click (DispId 102) parameter for parameter.
	/// </summary>
	[System.Runtime.InteropServices.ComVisible(false)]
	public delegate void _AnywhereBoxEvents_clickEventHandler([System.Runtime.InteropServices.In , System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object Parameter0 , [System.Runtime.InteropServices.In , System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object Parameter1);

	/// <summary>
	/// Mirrors doubleClick (DispId 107), which is a separate event from click.
	/// </summary>
	[System.Runtime.InteropServices.ComVisible(false)]
	public delegate void _AnywhereBoxEvents_doubleClickEventHandler([System.Runtime.InteropServices.In , System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object Parameter0 , [System.Runtime.InteropServices.In , System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object Parameter1);

	/// <summary>
	/// Mirrors help (DispId 100).
	/// </summary>
	[System.Runtime.InteropServices.ComVisible(false)]
	public delegate void _AnywhereBoxEvents_helpEventHandler([System.Runtime.InteropServices.In , System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object Parameter0 , [System.Runtime.InteropServices.In , System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object Parameter1);

	/// <summary>
	/// Mirrors keyDown (DispId 106).
	/// </summary>
	[System.Runtime.InteropServices.ComVisible(false)]
	public delegate void _AnywhereBoxEvents_keyDownEventHandler([System.Runtime.InteropServices.In , System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object Parameter0 , [System.Runtime.InteropServices.In , System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object Parameter1);

	/// <summary>
	/// Mirrors keyPress (DispId 111).
	/// </summary>
	[System.Runtime.InteropServices.ComVisible(false)]
	public delegate void _AnywhereBoxEvents_keyPressEventHandler([System.Runtime.InteropServices.In , System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object Parameter0 , [System.Runtime.InteropServices.In , System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object Parameter1);

	/// <summary>
	/// Mirrors keyUp (DispId 103).
	/// </summary>
	[System.Runtime.InteropServices.ComVisible(false)]
	public delegate void _AnywhereBoxEvents_keyUpEventHandler([System.Runtime.InteropServices.In , System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object Parameter0 , [System.Runtime.InteropServices.In , System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object Parameter1);

	/// <summary>
	/// Mirrors layout (DispId 108).
	/// </summary>
	[System.Runtime.InteropServices.ComVisible(false)]
	public delegate void _AnywhereBoxEvents_layoutEventHandler([System.Runtime.InteropServices.In , System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object Parameter0 , [System.Runtime.InteropServices.In , System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object Parameter1);

	/// <summary>
	/// Mirrors mouseDown (DispId 109).
	/// </summary>
	[System.Runtime.InteropServices.ComVisible(false)]
	public delegate void _AnywhereBoxEvents_mouseDownEventHandler([System.Runtime.InteropServices.In , System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object Parameter0 , [System.Runtime.InteropServices.In , System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object Parameter1);

	/// <summary>
	/// Mirrors mouseEnter (DispId 113).
	/// </summary>
	[System.Runtime.InteropServices.ComVisible(false)]
	public delegate void _AnywhereBoxEvents_mouseEnterEventHandler([System.Runtime.InteropServices.In , System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object Parameter0 , [System.Runtime.InteropServices.In , System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object Parameter1);

	/// <summary>
	/// Mirrors mouseLeave (DispId 114).
	/// </summary>
	[System.Runtime.InteropServices.ComVisible(false)]
	public delegate void _AnywhereBoxEvents_mouseLeaveEventHandler([System.Runtime.InteropServices.In , System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object Parameter0 , [System.Runtime.InteropServices.In , System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object Parameter1);

	/// <summary>
	/// Mirrors mouseMove (DispId 110).
	/// </summary>
	[System.Runtime.InteropServices.ComVisible(false)]
	public delegate void _AnywhereBoxEvents_mouseMoveEventHandler([System.Runtime.InteropServices.In , System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object Parameter0 , [System.Runtime.InteropServices.In , System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object Parameter1);

	/// <summary>
	/// Mirrors mouseUp (DispId 116).
	/// </summary>
	[System.Runtime.InteropServices.ComVisible(false)]
	public delegate void _AnywhereBoxEvents_mouseUpEventHandler([System.Runtime.InteropServices.In , System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object Parameter0 , [System.Runtime.InteropServices.In , System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object Parameter1);

	/// <summary>
	/// Mirrors mouseWheel (DispId 115). The FHidden flag on the interface method has no counterpart
	/// here, so this delegate stays an ordinary public type.
	/// </summary>
	[System.Runtime.InteropServices.ComVisible(false)]
	public delegate void _AnywhereBoxEvents_mouseWheelEventHandler([System.Runtime.InteropServices.In , System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object Parameter0 , [System.Runtime.InteropServices.In , System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object Parameter1);

	/// <summary>
	/// Mirrors move (DispId 101).
	/// </summary>
	[System.Runtime.InteropServices.ComVisible(false)]
	public delegate void _AnywhereBoxEvents_moveEventHandler([System.Runtime.InteropServices.In , System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object Parameter0 , [System.Runtime.InteropServices.In , System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object Parameter1);

	/// <summary>
	/// Mirrors paint (DispId 104).
	/// </summary>
	[System.Runtime.InteropServices.ComVisible(false)]
	public delegate void _AnywhereBoxEvents_paintEventHandler([System.Runtime.InteropServices.In , System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object Parameter0 , [System.Runtime.InteropServices.In , System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object Parameter1);

	/// <summary>
	/// Mirrors resize (DispId 112). Like the other delegates, its signature must stay identical to
	/// its interface method if either one is edited.
	/// </summary>
	[System.Runtime.InteropServices.ComVisible(false)]
	public delegate void _AnywhereBoxEvents_resizeEventHandler([System.Runtime.InteropServices.In , System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object Parameter0 , [System.Runtime.InteropServices.In , System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object Parameter1);
}
