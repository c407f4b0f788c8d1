/*
 * Wraps an external COM preview component so managed code can create it, send it a UID to preview,
 * pass settings and UID values, read its window handle and ask for GIF data for a UID. The
 * interface describes the component's dispatch members. The class is the creatable coclass that
 * implements them. Every call leaves .NET through COM marshalling: strings cross as BSTRs, objects
 * as IDispatch pointers, and ref objects as VARIANTs.
 */
namespace EvviZa
{
	using System;
	using System.Runtime.CompilerServices;
	using System.Runtime.InteropServices;

	/// <summary>
	/// Because this is a dispinterface, each call is routed through IDispatch::Invoke by its
	/// DispId. Member order and names can change, but every DispId must match the component's
	/// member ID.
	/// </summary>
	[ComImport]
	[TypeLibType(TypeLibTypeFlags.FDispatchable)]
	[InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
	[Guid("12DBBD89-7C55-425A-B7CF-0F72E1006CF4")]
	public interface PreviewObj_Dispatch
	{
		/// <summary>
		/// Both arguments are by-reference VARIANTs. Values the component writes into them come
		/// back in the caller's variables, and Optional lets callers leave them out.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[DispId(102)]
		[return: MarshalAs(UnmanagedType.Struct)]
		object wait([In][Out][MarshalAs(UnmanagedType.Struct)][Optional]ref object Parameter0, [In][Out][MarshalAs(UnmanagedType.Struct)][Optional]ref object Parameter1);
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[DispId(103)]
		int hashCode();
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[DispId(105)]
		[return: MarshalAs(UnmanagedType.BStr)]
		string toString();
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[DispId(106)]
		bool equals([In][MarshalAs(UnmanagedType.IDispatch)]object Parameter0);
		/// <summary>
		/// The window handle arrives as a 32-bit int. Wrap it with new IntPtr(value) before passing
		/// it to Win32 or Windows Forms APIs.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[DispId(107)]
		int getHWnd();
		/// <summary>
		/// The marshaller copies the UID into a BSTR for the call and frees it afterwards, so the
		/// component must copy it if it keeps it.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[DispId(108)]
		void previewUID([In][MarshalAs(UnmanagedType.BStr)]string Parameter0);
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[DispId(109)]
		void notify();
		/// <summary>
		/// The argument is passed as an IDispatch pointer. A managed object is exposed to the
		/// component through a COM callable wrapper.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[DispId(110)]
		void setDBWPar([In][MarshalAs(UnmanagedType.IDispatch)]object Parameter0);
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[DispId(111)]
		[return: MarshalAs(UnmanagedType.IDispatch)]
		object getClass();
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[DispId(112)]
		void notifyAll();
		/// <summary>
		/// Unlike wait, the VARIANT here is not Optional, so a variable must always be supplied,
		/// and the component may replace its value.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[DispId(113)]
		void setUID([In][Out][MarshalAs(UnmanagedType.Struct)]ref object Parameter0);
		/// <summary>
		/// The returned BSTR is converted to a .NET string and freed by the marshaller.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[DispId(114)]
		[return: MarshalAs(UnmanagedType.BStr)]
		string getGifForUid([In][MarshalAs(UnmanagedType.BStr)]string Parameter0);
	}

	/// <summary>
	/// The Guid is the CLSID. Calling new PreviewObjClass() makes the runtime create the component
	/// through COM, so it must be registered, and creation fails with a COMException otherwise.
	/// </summary>
	[ComImport]
	[TypeLibType(TypeLibTypeFlags.FCanCreate)]
	[ClassInterface(ClassInterfaceType.None)]
	[Guid("5A9A5EFA-6940-434E-9432-2AFDF1EC1061")]
	public class PreviewObjClass : PreviewObj_Dispatch, PreviewObj
	{
		/// <summary>
		/// These extern members have no managed body. The runtime forwards each call by its DispId,
		/// which must equal the interface's so both paths reach the same component member.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[DispId(102)]
		[return: MarshalAs(UnmanagedType.Struct)]
		public virtual extern object wait([In][Out][MarshalAs(UnmanagedType.Struct)][Optional]ref object Parameter0, [In][Out][MarshalAs(UnmanagedType.Struct)][Optional]ref object Parameter1);

		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[DispId(103)]
		public virtual extern int hashCode();

		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[DispId(105)]
		[return: MarshalAs(UnmanagedType.BStr)]
		public virtual extern string toString();

		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[DispId(106)]
		public virtual extern bool equals([In][MarshalAs(UnmanagedType.IDispatch)]object Parameter0);

		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[DispId(107)]
		public virtual extern int getHWnd();

		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[DispId(108)]
		public virtual extern void previewUID([In][MarshalAs(UnmanagedType.BStr)]string Parameter0);

		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[DispId(109)]
		public virtual extern void notify();

		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[DispId(110)]
		public virtual extern void setDBWPar([In][MarshalAs(UnmanagedType.IDispatch)]object Parameter0);

		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[DispId(111)]
		[return: MarshalAs(UnmanagedType.IDispatch)]
		public virtual extern object getClass();

		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[DispId(112)]
		public virtual extern void notifyAll();

		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[DispId(113)]
		public virtual extern void setUID([In][Out][MarshalAs(UnmanagedType.Struct)]ref object Parameter0);

		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[DispId(114)]
		[return: MarshalAs(UnmanagedType.BStr)]
		public virtual extern string getGifForUid([In][MarshalAs(UnmanagedType.BStr)]string Parameter0);
	}
}
