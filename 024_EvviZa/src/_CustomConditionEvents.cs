/*
 * Declares the dispatch-only event interface through which the COM component calls into .NET, with
 * one method per user-interface event. A .NET sink that implements it is reached through
 * IDispatch::Invoke, so the runtime finds each method by its DispId rather than by its position.
 * Both arguments of every event arrive as IDispatch object references. The handler delegate types
 * in this namespace share this exact two-argument signature.
 */
using System.Runtime.InteropServices;
using System.Runtime.CompilerServices;

namespace EvviZa
{
	/// <summary>
	/// The Guid must equal the interface ID that the component advertises for its outgoing events,
	/// and ComImport marks the type as defined by that component, so neither value may be changed
	/// independently.
	/// </summary>
	[TypeLibType(TypeLibTypeFlags.FDispatchable)]
	[Guid("CF7891F1-D49A-4506-BCEC-2FDC44D625A7")]
	[InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
	[ComImport]
	public interface _CustomConditionEvents
	{
		/// <summary>
		/// Source order differs from DispId order (click is 102, help is 100). Only the DispId
		/// decides which method a call reaches, so reordering members does nothing, but renumbering
		/// one sends its event to the wrong handler.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[DispId(102)]
		void click([In][MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In][MarshalAs(UnmanagedType.IDispatch)] object Parameter1);

		/// <summary>
		/// PreserveSig keeps the signature exactly as declared, without HRESULT rewriting, and
		/// InternalCall marks the body as supplied by the runtime rather than by C# code.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[DispId(100)]
		void help([In][MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In][MarshalAs(UnmanagedType.IDispatch)] object Parameter1);

		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[DispId(101)]
		void move([In][MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In][MarshalAs(UnmanagedType.IDispatch)] object Parameter1);

		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[DispId(103)]
		void keyUp([In][MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In][MarshalAs(UnmanagedType.IDispatch)] object Parameter1);

		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[DispId(104)]
		void paint([In][MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In][MarshalAs(UnmanagedType.IDispatch)] object Parameter1);

		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[DispId(105)]
		void keyDown([In][MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In][MarshalAs(UnmanagedType.IDispatch)] object Parameter1);

		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[DispId(106)]
		void doubleClick([In][MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In][MarshalAs(UnmanagedType.IDispatch)] object Parameter1);

		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[DispId(107)]
		void layout([In][MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In][MarshalAs(UnmanagedType.IDispatch)] object Parameter1);

		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[DispId(108)]
		void mouseDown([In][MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In][MarshalAs(UnmanagedType.IDispatch)] object Parameter1);

		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[DispId(109)]
		void mouseMove([In][MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In][MarshalAs(UnmanagedType.IDispatch)] object Parameter1);

		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[DispId(110)]
		void keyPress([In][MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In][MarshalAs(UnmanagedType.IDispatch)] object Parameter1);

		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[DispId(111)]
		void resize([In][MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In][MarshalAs(UnmanagedType.IDispatch)] object Parameter1);

		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[DispId(112)]
		void mouseEnter([In][MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In][MarshalAs(UnmanagedType.IDispatch)] object Parameter1);

		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[DispId(113)]
		void mouseLeave([In][MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In][MarshalAs(UnmanagedType.IDispatch)] object Parameter1);

		/// <summary>
		/// FHidden only hides mouseWheel from type-library browsers; calls still reach it through
		/// DispId 114 like any other event.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[TypeLibFunc(TypeLibFuncFlags.FHidden)]
		[DispId(114)]
		void mouseWheel([In][MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In][MarshalAs(UnmanagedType.IDispatch)] object Parameter1);

		/// <summary>
		/// DispId 115 is the highest. The sixteen events use 100 through 115 with no gaps.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[DispId(115)]
		void mouseUp([In][MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In][MarshalAs(UnmanagedType.IDispatch)] object Parameter1);
	}
}
