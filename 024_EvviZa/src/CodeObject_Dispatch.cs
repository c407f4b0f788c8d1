/*
 * Declares a late-bound COM contract: casting a component object to it and calling a member makes
 * the runtime forward the call through IDispatch::Invoke, using the DispId on that member. No .NET
 * code runs behind any member; arguments cross as VARIANTs, BSTRs, 32-bit integers or IDispatch
 * pointers, and results come back the same way. Members are matched by DispId rather than by name
 * or position, so each DispId must stay exactly as the component defines it. Objects returned as
 * IDispatch arrive as runtime-callable wrappers whose lifetime the caller owns.
 */
namespace EvviZa
{
	using System.Runtime.CompilerServices;
	using System.Runtime.InteropServices;
	using System;

	/// <summary>
	/// ComImport with this Guid makes a cast to the interface issue QueryInterface for that IID, so
	/// an object that does not implement it fails the cast with InvalidCastException.
	/// InterfaceIsIDispatch means no vtable layout is assumed, so members can be reordered without
	/// effect while each DispId is unchanged.
	/// </summary>
	[ComImport()]
	[TypeLibType(TypeLibTypeFlags.FDispatchable)]
	[InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
	[Guid("9611F80C-5366-4008-B4A8-E431897BC852")]
	public interface CodeObject_Dispatch
	{
		// Methods:
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		[return: MarshalAs(UnmanagedType.Struct)]
		[DispId(100)]
		object wait([Optional] [In,Out] [MarshalAs(UnmanagedType.Struct)] ref object Parameter0, [Optional] [In,Out] [MarshalAs(UnmanagedType.Struct)] ref object Parameter1);

		/// <summary>
		/// The IDispatch result reaches .NET as a plain object wrapper, so its members can only be
		/// reached late-bound, for example through dynamic or Type.InvokeMember. Parameter0 is a
		/// by-ref VARIANT, so the component may overwrite the caller's variable.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		[return: MarshalAs(UnmanagedType.IDispatch)]
		[DispId(101)]
		object getBOMInfoFromDrawing([In,Out] [MarshalAs(UnmanagedType.Struct)] ref object Parameter0);

		/// <summary>
		/// Only Parameter0 is required; an omitted optional argument is sent as Type.Missing
		/// (VT_ERROR with DISP_E_PARAMNOTFOUND), which the component sees as not supplied. The
		/// VARIANT result can hold any type, so callers must test it before casting.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		[return: MarshalAs(UnmanagedType.Struct)]
		[DispId(102)]
		object getPreviewBitmap([In,Out] [MarshalAs(UnmanagedType.Struct)] ref object Parameter0, [Optional] [In,Out] [MarshalAs(UnmanagedType.Struct)] ref object Parameter1, [Optional] [In,Out] [MarshalAs(UnmanagedType.Struct)] ref object Parameter2, [Optional] [In,Out] [MarshalAs(UnmanagedType.Struct)] ref object Parameter3);

		/// <summary>
		/// Takes three by-ref VARIANTs, one fewer than setCustomProperty; the two are separate
		/// members with their own DispIds and cannot be swapped.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		[DispId(103)]
		void setCustomPropertyInDocument([In,Out] [MarshalAs(UnmanagedType.Struct)] ref object Parameter0, [In,Out] [MarshalAs(UnmanagedType.Struct)] ref object Parameter1, [In,Out] [MarshalAs(UnmanagedType.Struct)] ref object Parameter2);

		/// <summary>
		/// Returns nothing and takes no arguments; the call completes only when the component
		/// returns from Invoke, so any UI it shows runs inside that call.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		[DispId(105)]
		void showShellExtensionManager();

		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		[return: MarshalAs(UnmanagedType.Struct)]
		[DispId(106)]
		object getConfigurations([In,Out] [MarshalAs(UnmanagedType.Struct)] ref object Parameter0);

		/// <summary>
		/// Takes its only argument by reference and returns nothing, so any outcome reaches the
		/// caller only through that argument or an exception.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		[DispId(107)]
		void resetBomInfo([In,Out] [MarshalAs(UnmanagedType.Struct)] ref object Parameter0);

		/// <summary>
		/// The string crosses as a BSTR; a null .NET string is sent as a null BSTR.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		[DispId(108)]
		void setQueryInLogView([In] [MarshalAs(UnmanagedType.BStr)] string Parameter0);

		/// <summary>
		/// Separate from object.GetHashCode, since C# names are case-sensitive; calling it always
		/// goes through Invoke.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		[DispId(109)]
		int hashCode();

		/// <summary>
		/// String values and IDispatch objects are handled by separate member sets
		/// (setValueInMemory, getValueFromMemory and removeValueFromMemory versus
		/// setObjectInMemory, getObjectFromMemory and removeObjectFromMemory), and their signatures
		/// ensure only BSTRs pass through the value members and only IDispatch through the object
		/// members.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		[DispId(110)]
		void removeObjectFromMemory([In] [MarshalAs(UnmanagedType.BStr)] string Parameter0);

		/// <summary>
		/// Both arguments are BSTRs passed by value, so nothing is written back to the caller.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		[DispId(111)]
		void setValueInMemory([In] [MarshalAs(UnmanagedType.BStr)] string Parameter0, [In] [MarshalAs(UnmanagedType.BStr)] string Parameter1);

		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		[DispId(112)]
		void manageVisualCues();

		/// <summary>
		/// The returned wrapper keeps a reference to the component's object until the runtime
		/// releases it; Marshal.ReleaseComObject releases it at once.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		[return: MarshalAs(UnmanagedType.IDispatch)]
		[DispId(113)]
		object getProjectsObject();

		/// <summary>
		/// The by-ref VARIANT takes any value the marshaler can turn into a VARIANT, and the
		/// component may replace it.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		[DispId(114)]
		void LogVariantType([In] [MarshalAs(UnmanagedType.BStr)] string Parameter0, [In,Out] [MarshalAs(UnmanagedType.Struct)] ref object Parameter1);

		/// <summary>
		/// Paired by name with setDBWPar; both move an IDispatch reference, not a copy of data.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		[return: MarshalAs(UnmanagedType.IDispatch)]
		[DispId(115)]
		object getDBWPar();

		/// <summary>
		/// Four by-ref VARIANTs, one more than setCustomPropertyInDocument.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		[DispId(116)]
		void setCustomProperty([In,Out] [MarshalAs(UnmanagedType.Struct)] ref object Parameter0, [In,Out] [MarshalAs(UnmanagedType.Struct)] ref object Parameter1, [In,Out] [MarshalAs(UnmanagedType.Struct)] ref object Parameter2, [In,Out] [MarshalAs(UnmanagedType.Struct)] ref object Parameter3);

		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		[return: MarshalAs(UnmanagedType.Struct)]
		[DispId(117)]
		object getTranslatedDispatchArray([In,Out] [MarshalAs(UnmanagedType.Struct)] ref object Parameter0);

		/// <summary>
		/// The VARIANT_BOOL result is converted to a .NET bool: zero becomes false and any other
		/// value true.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		[DispId(119)]
		bool isAccess();

		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		[DispId(120)]
		void runProjectDocuments();

		/// <summary>
		/// Declared with no return value and no arguments, so whatever it produces stays in the
		/// component and the caller receives nothing back.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		[DispId(121)]
		void getXmlForVisualCues();

		/// <summary>
		/// Returns a VARIANT_BOOL converted to bool, like isAccess and isOracle.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		[DispId(122)]
		bool SW2004installedOnThisWs();

		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		[return: MarshalAs(UnmanagedType.Struct)]
		[DispId(124)]
		object getAllExternalReferences([In,Out] [MarshalAs(UnmanagedType.Struct)] ref object Parameter0);

		/// <summary>
		/// Unlike getPreviewBitmap, all four arguments are required and the result is an IDispatch
		/// wrapper rather than a VARIANT; getPreviewJpg has the same shape.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		[return: MarshalAs(UnmanagedType.IDispatch)]
		[DispId(125)]
		object getPreviewGif([In,Out] [MarshalAs(UnmanagedType.Struct)] ref object Parameter0, [In,Out] [MarshalAs(UnmanagedType.Struct)] ref object Parameter1, [In,Out] [MarshalAs(UnmanagedType.Struct)] ref object Parameter2, [In,Out] [MarshalAs(UnmanagedType.Struct)] ref object Parameter3);

		/// <summary>
		/// Two by-ref VARIANTs in, one VARIANT out; getCustomProperty takes three and has its own
		/// DispId.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		[return: MarshalAs(UnmanagedType.Struct)]
		[DispId(126)]
		object getCustomPropertyInDocument([In,Out] [MarshalAs(UnmanagedType.Struct)] ref object Parameter0, [In,Out] [MarshalAs(UnmanagedType.Struct)] ref object Parameter1);

		/// <summary>
		/// Distinct from object.ToString; the BSTR result arrives as a .NET string, or as null if
		/// the component returns a null BSTR.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		[return: MarshalAs(UnmanagedType.BStr)]
		[DispId(127)]
		string toString();

		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		[DispId(128)]
		void showHotKeysManager();

		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		[DispId(129)]
		void showComparisonAsWebPage([In] [MarshalAs(UnmanagedType.BStr)] string Parameter0, [In] [MarshalAs(UnmanagedType.BStr)] string Parameter1);

		/// <summary>
		/// Unrelated to object.Equals; the comparison happens in the component, and the argument
		/// must be something the marshaler can expose as IDispatch.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		[DispId(130)]
		bool equals([In] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0);

		/// <summary>
		/// Takes no arguments; the VARIANT result must be type-checked before use.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		[return: MarshalAs(UnmanagedType.Struct)]
		[DispId(131)]
		object getExtensions();

		/// <summary>
		/// Four required by-ref arguments followed by three optional ones; from C# 4 onward the
		/// optional ones can be left out and are sent as Type.Missing.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		[return: MarshalAs(UnmanagedType.Struct)]
		[DispId(132)]
		object registerBomInDrawing([In,Out] [MarshalAs(UnmanagedType.Struct)] ref object Parameter0, [In,Out] [MarshalAs(UnmanagedType.Struct)] ref object Parameter1, [In,Out] [MarshalAs(UnmanagedType.Struct)] ref object Parameter2, [In,Out] [MarshalAs(UnmanagedType.Struct)] ref object Parameter3, [Optional] [In,Out] [MarshalAs(UnmanagedType.Struct)] ref object Parameter4, [Optional] [In,Out] [MarshalAs(UnmanagedType.Struct)] ref object Parameter5, [Optional] [In,Out] [MarshalAs(UnmanagedType.Struct)] ref object Parameter6);

		/// <summary>
		/// A managed object passed here needs a COM-callable wrapper, so it must be COM-visible; a
		/// COM object passes its own IDispatch.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		[DispId(133)]
		void calculateTSQLBOM([In] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0);

		/// <summary>
		/// Stores a reference, not a copy, so later changes to the object are seen through
		/// getObjectFromMemory.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		[DispId(135)]
		void setObjectInMemory([In] [MarshalAs(UnmanagedType.BStr)] string Parameter0, [In] [MarshalAs(UnmanagedType.IDispatch)] object Parameter1);

		/// <summary>
		/// Distinct from object.GetType; returns a 32-bit VT_I4 value from the component.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		[DispId(136)]
		int getType([In,Out] [MarshalAs(UnmanagedType.Struct)] ref object Parameter0);

		/// <summary>
		/// The string argument is sent as a BSTR; the result is an IDispatch wrapper, not a managed
		/// image type.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		[return: MarshalAs(UnmanagedType.IDispatch)]
		[DispId(138)]
		object extract48x48preview([In] [MarshalAs(UnmanagedType.BStr)] string Parameter0);

		/// <summary>
		/// Three BSTRs in, one BSTR out; all are passed by value, so no argument changes.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		[return: MarshalAs(UnmanagedType.BStr)]
		[DispId(139)]
		string getMasterDrawingLocationForFile([In] [MarshalAs(UnmanagedType.BStr)] string Parameter0, [In] [MarshalAs(UnmanagedType.BStr)] string Parameter1, [In] [MarshalAs(UnmanagedType.BStr)] string Parameter2);

		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		[return: MarshalAs(UnmanagedType.Struct)]
		[DispId(140)]
		object getCustomProperty([In,Out] [MarshalAs(UnmanagedType.Struct)] ref object Parameter0, [In,Out] [MarshalAs(UnmanagedType.Struct)] ref object Parameter1, [In,Out] [MarshalAs(UnmanagedType.Struct)] ref object Parameter2);

		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		[DispId(141)]
		void printVersions([In] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0);

		/// <summary>
		/// The result is a 32-bit signed int, so a value outside Int32 range cannot reach the
		/// caller through this member.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		[DispId(142)]
		int getNumericFromHexString([In] [MarshalAs(UnmanagedType.BStr)] string Parameter0);

		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		[return: MarshalAs(UnmanagedType.BStr)]
		[DispId(143)]
		string getDSNConnectionString([In] [MarshalAs(UnmanagedType.BStr)] string Parameter0);

		/// <summary>
		/// Every argument is optional, so C# 4 and later can call it with no arguments at all; when
		/// the caller omits ref on a COM interop call, any write-back goes to a compiler temporary
		/// and is lost.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		[return: MarshalAs(UnmanagedType.Struct)]
		[DispId(145)]
		object getConnectionString([Optional] [In,Out] [MarshalAs(UnmanagedType.Struct)] ref object Parameter0, [Optional] [In,Out] [MarshalAs(UnmanagedType.Struct)] ref object Parameter1, [Optional] [In,Out] [MarshalAs(UnmanagedType.Struct)] ref object Parameter2);

		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		[return: MarshalAs(UnmanagedType.BStr)]
		[DispId(146)]
		string getSchemaDir();

		/// <summary>
		/// One required and two optional by-ref arguments; the VARIANT result can be any type.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		[return: MarshalAs(UnmanagedType.Struct)]
		[DispId(147)]
		object msgbox([In,Out] [MarshalAs(UnmanagedType.Struct)] ref object Parameter0, [Optional] [In,Out] [MarshalAs(UnmanagedType.Struct)] ref object Parameter1, [Optional] [In,Out] [MarshalAs(UnmanagedType.Struct)] ref object Parameter2);

		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		[DispId(148)]
		void buildTreeForChildrenOf([In] [MarshalAs(UnmanagedType.BStr)] string Parameter0);

		/// <summary>
		/// Unrelated to .NET Monitor.Pulse; the call goes to the component through Invoke like
		/// every other member here.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		[DispId(149)]
		void notify();

		/// <summary>
		/// Returns a VARIANT_BOOL as bool; all three arguments are by-ref and may be changed by the
		/// component.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		[DispId(150)]
		bool ReplaceReference([In,Out] [MarshalAs(UnmanagedType.Struct)] ref object Parameter0, [In,Out] [MarshalAs(UnmanagedType.Struct)] ref object Parameter1, [In,Out] [MarshalAs(UnmanagedType.Struct)] ref object Parameter2);

		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		[DispId(151)]
		void showCategoriesPrintView([In,Out] [MarshalAs(UnmanagedType.Struct)] ref object Parameter0);

		/// <summary>
		/// Counterpart of getDBWPar; a .NET object passed here is exposed through a COM-callable
		/// wrapper, which requires it to be COM-visible.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		[DispId(152)]
		void setDBWPar([In] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0);

		/// <summary>
		/// The result is an IDispatch wrapper, not a .NET XML type, so it can only be used
		/// late-bound.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		[return: MarshalAs(UnmanagedType.IDispatch)]
		[DispId(154)]
		object getCategoriesXmlFor([In,Out] [MarshalAs(UnmanagedType.Struct)] ref object Parameter0);

		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		[DispId(155)]
		bool isOracle();

		/// <summary>
		/// Distinct from object.GetType; it returns a COM object wrapper, not a System.Type.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		[return: MarshalAs(UnmanagedType.IDispatch)]
		[DispId(156)]
		object getClass();

		/// <summary>
		/// Returns a BSTR as a .NET string; a null BSTR arrives as null.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		[return: MarshalAs(UnmanagedType.BStr)]
		[DispId(157)]
		string getValueFromMemory([In] [MarshalAs(UnmanagedType.BStr)] string Parameter0);

		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		[DispId(158)]
		void notifyAll();

		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		[DispId(159)]
		void selectEmbeddedBom();

		/// <summary>
		/// Returns the IDispatch reference stored by setObjectInMemory as a new wrapper object;
		/// reference equality with the managed object originally passed is not guaranteed by this
		/// signature.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		[return: MarshalAs(UnmanagedType.IDispatch)]
		[DispId(160)]
		object getObjectFromMemory([In] [MarshalAs(UnmanagedType.BStr)] string Parameter0);

		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		[DispId(161)]
		bool getCurrentProjectDocumentOnly([In] [MarshalAs(UnmanagedType.BStr)] string Parameter0);

		/// <summary>
		/// Only clears string values; objects are removed through removeObjectFromMemory.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		[DispId(162)]
		void removeValueFromMemory([In] [MarshalAs(UnmanagedType.BStr)] string Parameter0);

		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		[DispId(163)]
		void eliminateSpuriousRecordsFromProjectUser();

		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		[DispId(164)]
		void editLinkedTables();

		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		[DispId(166)]
		void flashWindow();

		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		[DispId(167)]
		void bringToFront([In] [MarshalAs(UnmanagedType.BStr)] string Parameter0);

		/// <summary>
		/// Takes a by-ref VARIANT, while bringToFront takes a BSTR by value.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		[DispId(168)]
		void setForeGroundWindow([In,Out] [MarshalAs(UnmanagedType.Struct)] ref object Parameter0);

		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		[DispId(170)]
		void viewRecord([In] [MarshalAs(UnmanagedType.BStr)] string Parameter0);

		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		[DispId(171)]
		void editRecord([In] [MarshalAs(UnmanagedType.BStr)] string Parameter0);

		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		[DispId(172)]
		void dumpWorkflowXml();

		/// <summary>
		/// Takes no arguments and returns nothing; it does not release any wrappers .NET holds,
		/// which stay alive until released or collected.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		[DispId(173)]
		void freeResources();

		/// <summary>
		/// openFile and saveFile share one signature of three by-ref VARIANTs and a BSTR result,
		/// but have different DispIds.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		[return: MarshalAs(UnmanagedType.BStr)]
		[DispId(174)]
		string openFile([In,Out] [MarshalAs(UnmanagedType.Struct)] ref object Parameter0, [In,Out] [MarshalAs(UnmanagedType.Struct)] ref object Parameter1, [In,Out] [MarshalAs(UnmanagedType.Struct)] ref object Parameter2);

		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		[return: MarshalAs(UnmanagedType.BStr)]
		[DispId(175)]
		string saveFile([In,Out] [MarshalAs(UnmanagedType.Struct)] ref object Parameter0, [In,Out] [MarshalAs(UnmanagedType.Struct)] ref object Parameter1, [In,Out] [MarshalAs(UnmanagedType.Struct)] ref object Parameter2);

		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		[return: MarshalAs(UnmanagedType.BStr)]
		[DispId(176)]
		string getBitmapFile([In] [MarshalAs(UnmanagedType.BStr)] string Parameter0);

		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		[DispId(177)]
		void editBOMFields();

		/// <summary>
		/// The int is passed by value as VT_I4, so only 32 bits reach the component.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		[DispId(178)]
		void logParentWindows([In] int Parameter0);

		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		[return: MarshalAs(UnmanagedType.BStr)]
		[DispId(179)]
		string getMainWindowHeader([In] int Parameter0);

		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		[DispId(181)]
		void editAdvFilterCsv();

		/// <summary>
		/// saveAsEDrawing and saveAsEDrawing1 have identical signatures, so the compiler cannot
		/// catch a call to the wrong one; only the DispId decides which member runs.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		[DispId(182)]
		void saveAsEDrawing([In,Out] [MarshalAs(UnmanagedType.Struct)] ref object Parameter0, [In,Out] [MarshalAs(UnmanagedType.Struct)] ref object Parameter1);

		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		[DispId(183)]
		void saveAsEDrawing1([In,Out] [MarshalAs(UnmanagedType.Struct)] ref object Parameter0, [In,Out] [MarshalAs(UnmanagedType.Struct)] ref object Parameter1);

		/// <summary>
		/// Same argument and result shape as getPreviewGif: four required by-ref VARIANTs and an
		/// IDispatch wrapper back.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		[return: MarshalAs(UnmanagedType.IDispatch)]
		[DispId(184)]
		object getPreviewJpg([In,Out] [MarshalAs(UnmanagedType.Struct)] ref object Parameter0, [In,Out] [MarshalAs(UnmanagedType.Struct)] ref object Parameter1, [In,Out] [MarshalAs(UnmanagedType.Struct)] ref object Parameter2, [In,Out] [MarshalAs(UnmanagedType.Struct)] ref object Parameter3);
	}
}
