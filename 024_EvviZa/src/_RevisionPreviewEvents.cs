/*
 * Declares the dispatch contract a native revision-preview component uses to raise sixteen events,
 * each carrying two IDispatch arguments. It also declares one managed delegate type per event with
 * the identical signature. The native side calls through IDispatch::Invoke, so each call is routed
 * by its DispId rather than by where it is declared. A handler written against a delegate
 * therefore receives exactly the two objects its matching interface method gets. No state is kept
 * anywhere; every member is a declaration only.
 */
using System;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;
namespace EvviZa
{
	/// <summary>
	/// ComImport with this Guid tells the runtime the interface is defined by COM and identified by
	/// that IID. InterfaceIsIDispatch makes it a pure dispinterface, so only DispIds matter for
	/// routing. FDispatchable records that it is callable through IDispatch.
	/// </summary>
	[ComImport]
	[Guid("BEF31B3C-165E-49FA-B62D-F341652659FE")]
	[InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
	[TypeLibType(TypeLibTypeFlags.FDispatchable)]
	public interface _RevisionPreviewEvents
	{
		/// <summary>
		/// DispIds run contiguously from 100 to 115 but are not declared in that order: click is
		/// 102, while help, declared next, is 100. Reordering members is harmless. Changing a
		/// DispId breaks the match with the component's numbering, and that event would then reach
		/// the wrong method or none.
		/// </summary>
		[DispId(102)]
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		void click([In][MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In][MarshalAs(UnmanagedType.IDispatch)] object Parameter1);

		/// <summary>
		/// PreserveSig keeps each signature exactly as declared, with no HRESULT-to-exception
		/// rewriting. InternalCall marks the method as having no managed body. Both flags appear on
		/// every member and should stay consistent.
		/// </summary>
		[DispId(100)]
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		void help([In][MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In][MarshalAs(UnmanagedType.IDispatch)] object Parameter1);

		/// <summary>
		/// Both parameters are marshalled as IDispatch pointers and surface as plain object.
		/// Because of [In], reassigning either one inside an implementation has no effect on the
		/// caller.
		/// </summary>
		[DispId(101)]
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		void move([In][MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In][MarshalAs(UnmanagedType.IDispatch)] object Parameter1);

		[DispId(103)]
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		void keyUp([In][MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In][MarshalAs(UnmanagedType.IDispatch)] object Parameter1);

		[DispId(104)]
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		void paint([In][MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In][MarshalAs(UnmanagedType.IDispatch)] object Parameter1);

		[DispId(105)]
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		void keyDown([In][MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In][MarshalAs(UnmanagedType.IDispatch)] object Parameter1);

		[DispId(106)]
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		void doubleClick([In][MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In][MarshalAs(UnmanagedType.IDispatch)] object Parameter1);

		[DispId(107)]
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		void layout([In][MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In][MarshalAs(UnmanagedType.IDispatch)] object Parameter1);

		[DispId(108)]
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		void mouseDown([In][MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In][MarshalAs(UnmanagedType.IDispatch)] object Parameter1);

		[DispId(109)]
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		void mouseMove([In][MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In][MarshalAs(UnmanagedType.IDispatch)] object Parameter1);

		[DispId(110)]
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		void keyPress([In][MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In][MarshalAs(UnmanagedType.IDispatch)] object Parameter1);

		[DispId(111)]
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		void resize([In][MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In][MarshalAs(UnmanagedType.IDispatch)] object Parameter1);

		[DispId(112)]
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		void mouseEnter([In][MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In][MarshalAs(UnmanagedType.IDispatch)] object Parameter1);

		[DispId(113)]
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		void mouseLeave([In][MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In][MarshalAs(UnmanagedType.IDispatch)] object Parameter1);

		/// <summary>
		/// FHidden hides mouseWheel only from type-library browsers. It keeps DispId 114 and is
		/// dispatched like every other member.
		/// </summary>
		[TypeLibFunc(TypeLibFuncFlags.FHidden)]
		[DispId(114)]
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		void mouseWheel([In][MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In][MarshalAs(UnmanagedType.IDispatch)] object Parameter1);

		/// <summary>
		/// mouseUp holds the highest DispId, 115. A new event needs the DispId the native component
		/// actually raises, not simply the next free number.
		/// </summary>
		[DispId(115)]
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		void mouseUp([In][MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In][MarshalAs(UnmanagedType.IDispatch)] object Parameter1);
	}
	/// <summary>
	/// ComVisible(false) keeps these delegates out of anything exported to COM, so they serve
	/// managed callers only. Each one's two IDispatch parameters mirror the interface method with
	/// the same suffix.
	/// </summary>
	[ComVisible(false)]
	public delegate void _RevisionPreviewEvents_clickEventHandler([In][MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In][MarshalAs(UnmanagedType.IDispatch)] object Parameter1);

	[ComVisible(false)]
	public delegate void _RevisionPreviewEvents_doubleClickEventHandler([In][MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In][MarshalAs(UnmanagedType.IDispatch)] object Parameter1);

	[ComVisible(false)]
	public delegate void _RevisionPreviewEvents_helpEventHandler([In][MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In][MarshalAs(UnmanagedType.IDispatch)] object Parameter1);

	[ComVisible(false)]
	public delegate void _RevisionPreviewEvents_keyDownEventHandler([In][MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In][MarshalAs(UnmanagedType.IDispatch)] object Parameter1);

	[ComVisible(false)]
	public delegate void _RevisionPreviewEvents_keyPressEventHandler([In][MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In][MarshalAs(UnmanagedType.IDispatch)] object Parameter1);

	[ComVisible(false)]
	public delegate void _RevisionPreviewEvents_keyUpEventHandler([In][MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In][MarshalAs(UnmanagedType.IDispatch)] object Parameter1);

	[ComVisible(false)]
	public delegate void _RevisionPreviewEvents_layoutEventHandler([In][MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In][MarshalAs(UnmanagedType.IDispatch)] object Parameter1);

	[ComVisible(false)]
	public delegate void _RevisionPreviewEvents_mouseDownEventHandler([In][MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In][MarshalAs(UnmanagedType.IDispatch)] object Parameter1);

	[ComVisible(false)]
	public delegate void _RevisionPreviewEvents_mouseEnterEventHandler([In][MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In][MarshalAs(UnmanagedType.IDispatch)] object Parameter1);

	[ComVisible(false)]
	public delegate void _RevisionPreviewEvents_mouseLeaveEventHandler([In][MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In][MarshalAs(UnmanagedType.IDispatch)] object Parameter1);

	[ComVisible(false)]
	public delegate void _RevisionPreviewEvents_mouseMoveEventHandler([In][MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In][MarshalAs(UnmanagedType.IDispatch)] object Parameter1);

	[ComVisible(false)]
	public delegate void _RevisionPreviewEvents_mouseUpEventHandler([In][MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In][MarshalAs(UnmanagedType.IDispatch)] object Parameter1);

	/// <summary>
	/// This delegate stays public to managed code even though the matching interface method is
	/// hidden in the type library.
	/// </summary>
	[ComVisible(false)]
	public delegate void _RevisionPreviewEvents_mouseWheelEventHandler([In][MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In][MarshalAs(UnmanagedType.IDispatch)] object Parameter1);

	[ComVisible(false)]
	public delegate void _RevisionPreviewEvents_moveEventHandler([In][MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In][MarshalAs(UnmanagedType.IDispatch)] object Parameter1);

	[ComVisible(false)]
	public delegate void _RevisionPreviewEvents_paintEventHandler([In][MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In][MarshalAs(UnmanagedType.IDispatch)] object Parameter1);

	/// <summary>
	/// The delegates are listed alphabetically, unlike the interface members. Pair them by name,
	/// not by position.
	/// </summary>
	[ComVisible(false)]
	public delegate void _RevisionPreviewEvents_resizeEventHandler([In][MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In][MarshalAs(UnmanagedType.IDispatch)] object Parameter1);
}
