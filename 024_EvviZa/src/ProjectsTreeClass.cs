/*
 * Declares a managed proxy for a creatable COM control class, so .NET host code can create the
 * project-browser window and drive it through COM. Every member is an extern stub with no body,
 * and the runtime supplies the call: it forwards the call to the COM object under the member's
 * dispatch ID and converts arguments as the MarshalAs attributes say (BSTR for strings, IDispatch
 * for object references, VARIANT for Struct-marked objects). The class keeps no fields, so all
 * window and tree state lives in the COM object and each call reads or changes that state
 * directly. Events reach managed handlers through the implemented _ProjectsTreeEvents_Event
 * interface, which is tied to the object's outgoing _ProjectsTreeEvents source.
 */
namespace EvviZa
{
	using System;
	using System.Runtime.CompilerServices;
	using System.Runtime.InteropServices;

	/// <summary>
	/// The Guid is the class ID, so constructing this type with new asks COM to create an instance
	/// of that registered class, and if the class is not registered on the machine, construction
	/// throws a COMException. ClassInterfaceType.None means no class interface is generated, so
	/// callers reach the members through the listed interfaces or through the extern declarations
	/// below. FCanCreate marks the class as creatable and FControl marks it as a control in the
	/// type library. ComSourceInterfaces names _ProjectsTreeEvents as the interface the object
	/// raises its events through.
	/// </summary>
	[Guid("D557CC08-4FA5-4C8E-9FC9-4510EC41A69B")]
	[ComSourceInterfaces(typeof(_ProjectsTreeEvents))]
	[ClassInterface(ClassInterfaceType.None)]
	[TypeLibType(TypeLibTypeFlags.FCanCreate | TypeLibTypeFlags.FControl)]
	[ComImport]
	public class ProjectsTreeClass : _ProjectsTree, ProjectsTree, _ProjectsTreeEvents_Event
	{
        /// <summary>
        /// InternalCall with no body means the runtime implements the call. PreserveSig keeps the
        /// declared signature as the COM signature, rather than treating it as an HRESULT return
        /// with a hidden result parameter. Parameter0 travels as an IDispatch pointer: a COM object
        /// from this or another proxy is passed as is, a managed object goes through its COM
        /// callable wrapper, and null arrives as a null pointer.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[DispId(100)]
		public virtual extern void add([MarshalAs(UnmanagedType.IDispatch), In] object Parameter0);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[DispId(102)]
		public virtual extern void hide();
        /// <summary>
        /// This takes no arguments and returns nothing, so the host learns the window's resulting
        /// visibility only from other getters or from events.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[DispId(103)]
		public virtual extern void show();
        /// <summary>
        /// Both parameters are optional VARIANTs passed by reference. A caller may omit them, and
        /// an omitted one is sent as a missing value (Type.Missing). Because they are marked In and
        /// Out, the COM object may write new values back into the caller's variables, so a variable
        /// read after the call can differ from what was passed.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[DispId(105)]
		[return: MarshalAs(UnmanagedType.Struct)]
		public virtual extern object wait([MarshalAs(UnmanagedType.Struct), In, Out, Optional] ref object Parameter0, [MarshalAs(UnmanagedType.Struct), In, Out, Optional] ref object Parameter1);
        /// <summary>
        /// Three 32-bit integers go in by value and one 32-bit integer comes back. The proxy does
        /// not inspect or alter the numbers, so their meaning and valid range are decided entirely
        /// by the COM object.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[DispId(106)]
		public virtual extern int sendMessage([In] int Parameter0, [In] int Parameter1, [In] int Parameter2);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[DispId(107)]
		public virtual extern bool getRecreatingHandle();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[DispId(108)]
		public virtual extern bool getIsMDIChild();
        /// <summary>
        /// FHidden hides the member from type-library browsers and generated member lists, but this
        /// proxy still declares it, so it can be called like any other member.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[DispId(109)]
		[TypeLibFunc(TypeLibFuncFlags.FHidden)]
		public virtual extern bool getHelpButton();
        /// <summary>
        /// The mode is a plain int with no range check in the proxy. Any value, including negative
        /// or out-of-range ones, is forwarded unchanged, and the COM object alone decides how to
        /// handle it.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[DispId(110)]
		[TypeLibFunc(TypeLibFuncFlags.FHidden)]
		public virtual extern void setPaletteMode([In] int Parameter0);
        /// <summary>
        /// The new parent is passed as an IDispatch reference, and null is sent as a null pointer.
        /// Any reparenting effect on the window is applied inside the COM object.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[DispId(112)]
		public virtual extern void setParent([MarshalAs(UnmanagedType.IDispatch), In] object Parameter0);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[DispId(113)]
		[TypeLibFunc(TypeLibFuncFlags.FHidden)]
		public virtual extern void resetForeColor();
        /// <summary>
        /// Closing is a COM call like any other. It does not release the runtime's reference to the
        /// COM object, so the proxy can still be used to call members afterwards, with results that
        /// depend on the object's state.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[DispId(114)]
		public virtual extern void close();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[DispId(115)]
		public virtual extern bool focus();
        /// <summary>
        /// The result is a COM object reference typed as object. Callers reach its members either
        /// late-bound (for example through dynamic) or by casting to an interface it implements,
        /// and the runtime wrapper keeps that object alive until it is collected or explicitly
        /// released.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[DispId(116)]
		[return: MarshalAs(UnmanagedType.IDispatch)]
		public virtual extern object createWindowGraphics();
        /// <summary>
        /// The project name is converted to a BSTR for the call, and a null string is sent as a
        /// null BSTR. Which project becomes current is decided by the COM object, so the proxy
        /// gives no result showing whether the name matched anything.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[DispId(117)]
		public virtual extern void setCurrentProject([MarshalAs(UnmanagedType.BStr), In] string Parameter0);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[DispId(118)]
		[TypeLibFunc(TypeLibFuncFlags.FHidden)]
		public virtual extern int getStartPosition();
        /// <summary>
        /// Parameter0 is required and Parameter1 is optional, so the call can be made with one
        /// argument. An int argument becomes an integer VARIANT: scale with 2 sends a VT_I4 holding
        /// 2 and a missing marker for the second slot. The returned VARIANT arrives as whatever
        /// managed type matches its content, possibly null.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[DispId(119)]
		[return: MarshalAs(UnmanagedType.Struct)]
		public virtual extern object scale([MarshalAs(UnmanagedType.Struct), In, Out] ref object Parameter0, [MarshalAs(UnmanagedType.Struct), In, Out, Optional] ref object Parameter1);
        /// <summary>
        /// The MDI parent is sent as an IDispatch reference, and null arrives as a null pointer on
        /// the COM side.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[DispId(120)]
		public virtual extern void setMDIParent([MarshalAs(UnmanagedType.IDispatch), In] object Parameter0);
        /// <summary>
        /// Edge coordinates such as this one come back as 32-bit ints straight from the object. The
        /// proxy computes nothing itself, so any relation to getTop, getHeight or the other edges
        /// is the object's.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[DispId(121)]
		public virtual extern int getBottom();
        /// <summary>
        /// Bounds come back as a COM object reference, not as a managed rectangle. Its fields must
        /// be read through that object's own members.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[DispId(122)]
		[return: MarshalAs(UnmanagedType.IDispatch)]
		public virtual extern object getBounds();
        /// <summary>
        /// Hidden from type-library browsers; the palette source is passed as an IDispatch
        /// reference.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[DispId(123)]
		[TypeLibFunc(TypeLibFuncFlags.FHidden)]
		public virtual extern void setPaletteSource([MarshalAs(UnmanagedType.IDispatch), In] object Parameter0);
        /// <summary>
        /// The proxy does not enforce pairing between this call and suspendLayout (dispatch ID
        /// 215). Balancing the two calls is left to the caller and the COM object.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[DispId(124)]
		public virtual extern void resumeLayout();
        /// <summary>
        /// This asks the COM object for its own hash value. The class does not override
        /// GetHashCode, so the managed hash of the proxy is a separate value obtained without this
        /// call.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[DispId(125)]
		public virtual extern int hashCode();
        /// <summary>
        /// The callback object is handed to the COM object as IDispatch. The proxy keeps no list of
        /// registered objects, so the COM object holds all bookkeeping for this registration and
        /// for the matching removeOnCreateHandle.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[DispId(126)]
		public virtual extern void addOnCreateHandle([MarshalAs(UnmanagedType.IDispatch), In] object Parameter0);
        /// <summary>
        /// The region is passed as an IDispatch reference, and its counterpart getRegion (dispatch
        /// ID 217) returns one the same way.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[DispId(127)]
		public virtual extern void setRegion([MarshalAs(UnmanagedType.IDispatch), In] object Parameter0);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[DispId(128)]
		public virtual extern void notifyPaletteChange();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[DispId(129)]
		[TypeLibFunc(TypeLibFuncFlags.FHidden)]
		public virtual extern void setControlBox([In] bool Parameter0);
        /// <summary>
        /// Boolean results in this class come back as managed bool. Under default COM interop
        /// marshaling, VARIANT_BOOL -1 maps to true and 0 to false.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[DispId(131)]
		public virtual extern bool canSelect();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[DispId(132)]
		public virtual extern bool getCapture();
        /// <summary>
        /// The result is a VARIANT, so its managed type is whatever the object puts in it. A
        /// SAFEARRAY of VARIANTs arrives as object[], so callers should check the runtime type
        /// before casting. setControls (dispatch ID 153) sends a VARIANT in the other direction.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[DispId(133)]
		[return: MarshalAs(UnmanagedType.Struct)]
		public virtual extern object getControls();
        /// <summary>
        /// Both the point passed in and the point returned are COM object references, so no managed
        /// point structure is involved. pointToScreen (dispatch ID 233) has the same shape.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[DispId(134)]
		[return: MarshalAs(UnmanagedType.IDispatch)]
		public virtual extern object pointToClient([MarshalAs(UnmanagedType.IDispatch), In] object Parameter0);
        /// <summary>
        /// Parameter0 is required and Parameter1 optional. Both are VARIANTs by reference that the
        /// object may overwrite, and the returned VARIANT is separate from them.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[DispId(135)]
		[return: MarshalAs(UnmanagedType.Struct)]
		public virtual extern object setClientSize([MarshalAs(UnmanagedType.Struct), In, Out] ref object Parameter0, [MarshalAs(UnmanagedType.Struct), In, Out, Optional] ref object Parameter1);
        /// <summary>
        /// The dialog result is a raw int. setDialogResult (dispatch ID 224) writes the same value
        /// space, and the proxy validates neither direction.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[DispId(136)]
		public virtual extern int getDialogResult();
        /// <summary>
        /// A rectangle object goes in and a converted rectangle object comes back, both as
        /// IDispatch references. rectToScreen (dispatch ID 236) follows the same pattern.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[DispId(137)]
		[return: MarshalAs(UnmanagedType.IDispatch)]
		public virtual extern object rectToClient([MarshalAs(UnmanagedType.IDispatch), In] object Parameter0);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[DispId(138)]
		[return: MarshalAs(UnmanagedType.IDispatch)]
		public virtual extern object getMDIClient();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[DispId(139)]
		public virtual extern bool getFocused();
        /// <summary>
        /// The brush is an IDispatch reference. getBrush (dispatch ID 242) returns one, but the
        /// proxy does not guarantee that it is the same reference that was set.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[DispId(140)]
		public virtual extern void setBrush([MarshalAs(UnmanagedType.IDispatch), In] object Parameter0);
        /// <summary>
        /// The control to activate is passed as IDispatch, and null arrives as a null pointer.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[DispId(141)]
		public virtual extern void setActiveControl([MarshalAs(UnmanagedType.IDispatch), In] object Parameter0);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[DispId(142)]
		[TypeLibFunc(TypeLibFuncFlags.FHidden)]
		public virtual extern void setIsMDIContainer([In] bool Parameter0);
        /// <summary>
        /// A control reference comes first, followed by four bools that are matched to the object's
        /// parameters purely by position. Swapping two flags therefore changes behavior without any
        /// compile error, because all four share the same type.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[DispId(143)]
		public virtual extern bool selectNextControl([MarshalAs(UnmanagedType.IDispatch), In] object Parameter0, [In] bool Parameter1, [In] bool Parameter2, [In] bool Parameter3, [In] bool Parameter4);
        /// <summary>
        /// The owner window reference is sent as IDispatch. addOwnedForm and removeOwnedForm
        /// (dispatch IDs 219 and 202) change the same relationship from the owner's side.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[DispId(144)]
		public virtual extern void setOwner([MarshalAs(UnmanagedType.IDispatch), In] object Parameter0);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[DispId(145)]
		[TypeLibFunc(TypeLibFuncFlags.FHidden)]
		public virtual extern bool shouldPersistAutoScrollPosition();
        /// <summary>
        /// The title is sent as a BSTR. A null string arrives as a null BSTR rather than raising an
        /// error in the proxy.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[DispId(146)]
		public virtual extern void setTitle([MarshalAs(UnmanagedType.BStr), In] string Parameter0);
        /// <summary>
        /// Width is a plain int sent by value with no check, so zero or negative values reach the
        /// object unchanged. setSize (dispatch ID 257) sets both dimensions in one call.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[DispId(147)]
		public virtual extern void setWidth([In] int Parameter0);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[DispId(148)]
		[TypeLibFunc(TypeLibFuncFlags.FHidden)]
		[return: MarshalAs(UnmanagedType.IDispatch)]
		public virtual extern object getAutoScrollPosition();
        /// <summary>
        /// References to related windows, such as this one, come back as object and may be null
        /// when there is none.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[DispId(150)]
		[return: MarshalAs(UnmanagedType.IDispatch)]
		public virtual extern object getParentForm();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[DispId(151)]
		[TypeLibFunc(TypeLibFuncFlags.FHidden)]
		public virtual extern void setAutoScale([In] bool Parameter0);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[DispId(152)]
		[TypeLibFunc(TypeLibFuncFlags.FHidden)]
		public virtual extern bool getControlBox();
        /// <summary>
        /// The VARIANT is passed In only, so unlike the ref overloads here nothing is written back
        /// to the caller's argument.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[DispId(153)]
		public virtual extern void setControls([MarshalAs(UnmanagedType.Struct), In] object Parameter0);
        /// <summary>
        /// A single required VARIANT by reference goes in. The object may write to it, and a
        /// separate VARIANT result comes back.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[DispId(154)]
		[return: MarshalAs(UnmanagedType.Struct)]
		public virtual extern object setAutoScaleBaseSize([MarshalAs(UnmanagedType.Struct), In, Out] ref object Parameter0);
        /// <summary>
        /// Same two-VARIANT ref shape as setClientSize: the first argument is required, and the
        /// second may be omitted and is then sent as missing.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[DispId(155)]
		[return: MarshalAs(UnmanagedType.Struct)]
		public virtual extern object setAutoScrollMargin([MarshalAs(UnmanagedType.Struct), In, Out] ref object Parameter0, [MarshalAs(UnmanagedType.Struct), In, Out, Optional] ref object Parameter1);
        /// <summary>
        /// Like every member here, the call returns when the COM method returns. Whether the tree
        /// is fully loaded at that point is decided by the object, not by this proxy.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[DispId(156)]
		public virtual extern void populateTree();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[DispId(157)]
		public virtual extern bool getHandleCreated();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[DispId(158)]
		[TypeLibFunc(TypeLibFuncFlags.FHidden)]
		[return: MarshalAs(UnmanagedType.IDispatch)]
		public virtual extern object getPaletteSource();
        /// <summary>
        /// The client rectangle is returned as a COM object reference. Its coordinates must be read
        /// through that object's members.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[DispId(159)]
		[return: MarshalAs(UnmanagedType.IDispatch)]
		public virtual extern object getClientRect();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[DispId(160)]
		[TypeLibFunc(TypeLibFuncFlags.FHidden)]
		[return: MarshalAs(UnmanagedType.IDispatch)]
		public virtual extern object getClientSize();
        /// <summary>
        /// One required and three optional VARIANTs by reference, sent in order. With ref variables
        /// holding 10, 20, 300 and 200, four VT_I4 VARIANTs are passed, and supplying only the
        /// first sends missing markers for the other three. Any of the four variables may be
        /// overwritten on return.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[DispId(161)]
		[return: MarshalAs(UnmanagedType.Struct)]
		public virtual extern object setDesktopBounds([MarshalAs(UnmanagedType.Struct), In, Out] ref object Parameter0, [MarshalAs(UnmanagedType.Struct), In, Out, Optional] ref object Parameter1, [MarshalAs(UnmanagedType.Struct), In, Out, Optional] ref object Parameter2, [MarshalAs(UnmanagedType.Struct), In, Out, Optional] ref object Parameter3);
        /// <summary>
        /// The handle comes back as a 32-bit int, exactly as the object reports it.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[DispId(162)]
		public virtual extern int getHandle();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[DispId(164)]
		public virtual extern int getHeight();
        /// <summary>
        /// The single optional VARIANT may be omitted, in which case a missing marker is sent. The
        /// result is a VARIANT rather than an IDispatch, unlike createWindowGraphics, so its
        /// managed type can vary.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[DispId(165)]
		[return: MarshalAs(UnmanagedType.Struct)]
		public virtual extern object createGraphics([MarshalAs(UnmanagedType.Struct), In, Out, Optional] ref object Parameter0);
        /// <summary>
        /// A message object is passed as IDispatch, and the bool result is whatever the COM object
        /// returns for it.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[DispId(166)]
		public virtual extern bool preProcessMessage([MarshalAs(UnmanagedType.IDispatch), In] object Parameter0);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[DispId(167)]
		[return: MarshalAs(UnmanagedType.IDispatch)]
		public virtual extern object getTopLevelControl();
        /// <summary>
        /// Another tree-loading entry point that takes no arguments. As with populateTree, the
        /// proxy adds no waiting of its own, so completion depends on the object.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[DispId(168)]
		public virtual extern void populateDBWorksXmlTreeSynchronously();
        /// <summary>
        /// The returned BSTR is copied into a managed string, and the marshaler then frees it; a
        /// null BSTR becomes null. The class does not override ToString, so the managed ToString of
        /// the proxy does not call this.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[DispId(169)]
		[return: MarshalAs(UnmanagedType.BStr)]
		public virtual extern string toString();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[DispId(170)]
		public virtual extern void setControlIndex([In] int Parameter0);
        /// <summary>
        /// The first VARIANT is required and the second optional, both by reference. The result
        /// VARIANT is handed back when the COM call returns, whatever the object does afterwards.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[DispId(171)]
		[return: MarshalAs(UnmanagedType.Struct)]
		public virtual extern object invokeAsync([MarshalAs(UnmanagedType.Struct), In, Out] ref object Parameter0, [MarshalAs(UnmanagedType.Struct), In, Out, Optional] ref object Parameter1);
        /// <summary>
        /// Comparison happens inside the COM object with Parameter0 sent as IDispatch. The class
        /// does not override Equals, so managed equality of proxies is decided separately.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[DispId(172)]
		public virtual extern bool equals([MarshalAs(UnmanagedType.IDispatch), In] object Parameter0);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[DispId(173)]
		[return: MarshalAs(UnmanagedType.IDispatch)]
		public virtual extern object getMergedMenu();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[DispId(174)]
		[return: MarshalAs(UnmanagedType.IDispatch)]
		public virtual extern object getActiveControl();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[DispId(175)]
		public virtual extern bool getAcceptsChildren();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[DispId(176)]
		public virtual extern bool getChildOf([MarshalAs(UnmanagedType.IDispatch), In] object Parameter0);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[DispId(177)]
		[TypeLibFunc(TypeLibFuncFlags.FHidden)]
		public virtual extern int getBorderStyle();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[DispId(178)]
		public virtual extern int getTop();
        /// <summary>
        /// The flag travels by value. Whether the tree shows released projects after this call
        /// depends on how the COM object applies it, for example whether it reloads the tree.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[DispId(179)]
		public virtual extern void showReleasedProjects([In] bool Parameter0);
        /// <summary>
        /// The service key goes in and the service comes back, both as IDispatch references. A null
        /// result is possible and is passed through unchanged.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[DispId(180)]
		[return: MarshalAs(UnmanagedType.IDispatch)]
		public virtual extern object getService([MarshalAs(UnmanagedType.IDispatch), In] object Parameter0);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[DispId(181)]
		[return: MarshalAs(UnmanagedType.IDispatch)]
		public virtual extern object getForm();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[DispId(182)]
		[TypeLibFunc(TypeLibFuncFlags.FHidden)]
		[return: MarshalAs(UnmanagedType.IDispatch)]
		public virtual extern object getIcon();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[DispId(183)]
		public virtual extern int getLeft();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[DispId(184)]
		[TypeLibFunc(TypeLibFuncFlags.FHidden)]
		[return: MarshalAs(UnmanagedType.IDispatch)]
		public virtual extern object getMenu();
        /// <summary>
        /// The name is returned as a managed string copied from a BSTR, and setName (dispatch ID
        /// 256) sends one the other way.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[DispId(185)]
		[return: MarshalAs(UnmanagedType.BStr)]
		public virtual extern string getName();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[DispId(186)]
		[TypeLibFunc(TypeLibFuncFlags.FHidden)]
		[return: MarshalAs(UnmanagedType.IDispatch)]
		public virtual extern object getCancelButton();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[DispId(187)]
		[TypeLibFunc(TypeLibFuncFlags.FHidden)]
		public virtual extern void setShowInTaskbar([In] bool Parameter0);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[DispId(188)]
		[TypeLibFunc(TypeLibFuncFlags.FHidden)]
		[return: MarshalAs(UnmanagedType.IDispatch)]
		public virtual extern object getAcceptButton();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[DispId(189)]
		[return: MarshalAs(UnmanagedType.IDispatch)]
		public virtual extern object getDesktopBounds();
        /// <summary>
        /// Hidden from type-library browsers; the window state is a raw int, and setWindowState
        /// (dispatch ID 205) accepts any int without a check in the proxy.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[DispId(191)]
		[TypeLibFunc(TypeLibFuncFlags.FHidden)]
		public virtual extern int getWindowState();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[DispId(192)]
		[return: MarshalAs(UnmanagedType.Struct)]
		public virtual extern object getTabList();
        /// <summary>
        /// The optional VARIANT may be omitted, in which case a missing marker is sent. What the
        /// object invalidates with or without an argument is decided on the COM side.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[DispId(194)]
		[return: MarshalAs(UnmanagedType.Struct)]
		public virtual extern object invalidate([MarshalAs(UnmanagedType.Struct), In, Out, Optional] ref object Parameter0);
        /// <summary>
        /// The resource key is sent as a BSTR and the resource comes back as an IDispatch
        /// reference, which may be null.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[DispId(195)]
		[return: MarshalAs(UnmanagedType.IDispatch)]
		public virtual extern object getResource([MarshalAs(UnmanagedType.BStr), In] string Parameter0);
        /// <summary>
        /// Same VARIANT-by-reference shape as invokeAsync: the first argument is required and the
        /// second may be omitted. The object's result comes back as a VARIANT.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[DispId(196)]
		[return: MarshalAs(UnmanagedType.Struct)]
		public virtual extern object invoke([MarshalAs(UnmanagedType.Struct), In, Out] ref object Parameter0, [MarshalAs(UnmanagedType.Struct), In, Out, Optional] ref object Parameter1);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[DispId(197)]
		[TypeLibFunc(TypeLibFuncFlags.FHidden)]
		public virtual extern void setBorderStyle([In] int Parameter0);
        /// <summary>
        /// The start control is passed as IDispatch and the bool is passed by value. The next
        /// control comes back as a reference that may be null.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[DispId(198)]
		[return: MarshalAs(UnmanagedType.IDispatch)]
		public virtual extern object getNextControl([MarshalAs(UnmanagedType.IDispatch), In] object Parameter0, [In] bool Parameter1);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[DispId(199)]
		public virtual extern bool checkCloseDialog();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[DispId(200)]
		[return: MarshalAs(UnmanagedType.IDispatch)]
		public virtual extern object getActiveMDIChild();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[DispId(201)]
		[TypeLibFunc(TypeLibFuncFlags.FHidden)]
		public virtual extern bool getIsMDIContainer();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[DispId(202)]
		public virtual extern void removeOwnedForm([MarshalAs(UnmanagedType.IDispatch), In] object Parameter0);
        /// <summary>
        /// This takes no arguments, and bringToFront (dispatch ID 301) is its counterpart.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[DispId(203)]
		public virtual extern void sendToBack();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[DispId(204)]
		[return: MarshalAs(UnmanagedType.IDispatch)]
		public virtual extern object getParent();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[DispId(205)]
		[TypeLibFunc(TypeLibFuncFlags.FHidden)]
		public virtual extern void setWindowState([In] int Parameter0);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[DispId(206)]
		[TypeLibFunc(TypeLibFuncFlags.FHidden)]
		public virtual extern void setKeyPreview([In] bool Parameter0);
        /// <summary>
        /// Two VARIANTs by reference, the second optional. setLocation (dispatch ID 243) takes
        /// plain ints instead, which are never written back to the caller.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[DispId(207)]
		[return: MarshalAs(UnmanagedType.Struct)]
		public virtual extern object setDesktopLocation([MarshalAs(UnmanagedType.Struct), In, Out] ref object Parameter0, [MarshalAs(UnmanagedType.Struct), In, Out, Optional] ref object Parameter1);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[DispId(208)]
		[TypeLibFunc(TypeLibFuncFlags.FHidden)]
		public virtual extern bool shouldPersistBackColor();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[DispId(209)]
		[return: MarshalAs(UnmanagedType.IDispatch)]
		public virtual extern object getDisplayRect();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[DispId(210)]
		[TypeLibFunc(TypeLibFuncFlags.FHidden)]
		public virtual extern bool shouldPersistForeColor();
        /// <summary>
        /// The data object goes in as IDispatch and the allowed effects as an int. The int result
        /// comes straight from the object.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[DispId(211)]
		public virtual extern int doDragDrop([MarshalAs(UnmanagedType.IDispatch), In] object Parameter0, [In] int Parameter1);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[DispId(212)]
		[TypeLibFunc(TypeLibFuncFlags.FHidden)]
		public virtual extern bool getShowInTaskbar();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[DispId(213)]
		[return: MarshalAs(UnmanagedType.IDispatch)]
		public virtual extern object getMDIParent();
        /// <summary>
        /// The destroy callback is passed as IDispatch. As with addOnCreateHandle, the COM object
        /// alone tracks registrations and their removal through removeOnDestroyHandle (dispatch ID
        /// 300).
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[DispId(214)]
		public virtual extern void addOnDestroyHandle([MarshalAs(UnmanagedType.IDispatch), In] object Parameter0);
        /// <summary>
        /// The proxy keeps no count of suspend calls, so it cannot tell whether layout is currently
        /// suspended.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[DispId(215)]
		public virtual extern void suspendLayout();
        /// <summary>
        /// The index is sent as is, with no bounds check against getControlCount (dispatch ID 277)
        /// in the proxy. Out-of-range handling happens inside the COM object.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[DispId(216)]
		[return: MarshalAs(UnmanagedType.IDispatch)]
		public virtual extern object getControl([In] int Parameter0);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[DispId(217)]
		[return: MarshalAs(UnmanagedType.IDispatch)]
		public virtual extern object getRegion();
        /// <summary>
        /// Four VARIANTs by reference, the first required and the rest optional, in the same layout
        /// as setDesktopBounds. Integer arguments become VT_I4 VARIANTs, and the caller's variables
        /// may be overwritten on return.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[DispId(218)]
		[return: MarshalAs(UnmanagedType.Struct)]
		public virtual extern object setBounds([MarshalAs(UnmanagedType.Struct), In, Out] ref object Parameter0, [MarshalAs(UnmanagedType.Struct), In, Out, Optional] ref object Parameter1, [MarshalAs(UnmanagedType.Struct), In, Out, Optional] ref object Parameter2, [MarshalAs(UnmanagedType.Struct), In, Out, Optional] ref object Parameter3);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[DispId(219)]
		public virtual extern void addOwnedForm([MarshalAs(UnmanagedType.IDispatch), In] object Parameter0);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[DispId(220)]
		[TypeLibFunc(TypeLibFuncFlags.FHidden)]
		[return: MarshalAs(UnmanagedType.IDispatch)]
		public virtual extern object getAutoScaleBaseSize();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[DispId(221)]
		[TypeLibFunc(TypeLibFuncFlags.FHidden)]
		[return: MarshalAs(UnmanagedType.IDispatch)]
		public virtual extern object getAutoScrollMargin();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[DispId(222)]
		public virtual extern bool getIsMenuBarContainer();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[DispId(223)]
		public virtual extern void notify();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[DispId(224)]
		public virtual extern void setDialogResult([In] int Parameter0);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[DispId(225)]
		[return: MarshalAs(UnmanagedType.IDispatch)]
		public virtual extern object getChildAtPoint([MarshalAs(UnmanagedType.IDispatch), In] object Parameter0);
        /// <summary>
        /// The MDI children come back as a VARIANT. An array of VARIANTs arrives as object[], so
        /// callers should check the runtime type before indexing.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[DispId(226)]
		[return: MarshalAs(UnmanagedType.Struct)]
		public virtual extern object getMDIChildren();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[DispId(227)]
		public virtual extern bool getDesignMode();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[DispId(229)]
		public virtual extern bool contains([MarshalAs(UnmanagedType.IDispatch), In] object Parameter0);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[DispId(230)]
		[TypeLibFunc(TypeLibFuncFlags.FHidden)]
		public virtual extern bool getKeyPreview();
        /// <summary>
        /// Parameter0 is passed as an IDispatch reference, like the other object-typed setters in
        /// this class.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[DispId(231)]
		public virtual extern void setDBWPar([MarshalAs(UnmanagedType.IDispatch), In] object Parameter0);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[DispId(232)]
		[return: MarshalAs(UnmanagedType.Struct)]
		public virtual extern object getOwnedForms();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[DispId(233)]
		[return: MarshalAs(UnmanagedType.IDispatch)]
		public virtual extern object pointToScreen([MarshalAs(UnmanagedType.IDispatch), In] object Parameter0);
        /// <summary>
        /// A no-argument loading call alongside populateTree and
        /// populateDBWorksXmlTreeSynchronously. The proxy treats all three identically apart from
        /// their dispatch IDs.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[DispId(234)]
		public virtual extern void populateTreeSynchronously();
        /// <summary>
        /// The optional VARIANT may be omitted, in which case a missing marker is sent. The result
        /// is the VARIANT the object returns.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[DispId(235)]
		[return: MarshalAs(UnmanagedType.Struct)]
		public virtual extern object performLayout([MarshalAs(UnmanagedType.Struct), In, Out, Optional] ref object Parameter0);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[DispId(236)]
		[return: MarshalAs(UnmanagedType.IDispatch)]
		public virtual extern object rectToScreen([MarshalAs(UnmanagedType.IDispatch), In] object Parameter0);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[DispId(237)]
		[return: MarshalAs(UnmanagedType.IDispatch)]
		public virtual extern object getPalette();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[DispId(238)]
		public virtual extern bool getCreated();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[DispId(239)]
		[return: MarshalAs(UnmanagedType.IDispatch)]
		public virtual extern object getContainer();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[DispId(240)]
		public virtual extern void setComponentSite([MarshalAs(UnmanagedType.IDispatch), In] object Parameter0);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[DispId(241)]
		[TypeLibFunc(TypeLibFuncFlags.FHidden)]
		public virtual extern bool getAutoScale();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[DispId(242)]
		[return: MarshalAs(UnmanagedType.IDispatch)]
		public virtual extern object getBrush();
        /// <summary>
        /// Two ints by value. Nothing comes back to the caller, unlike setDesktopLocation, whose
        /// VARIANT arguments may be rewritten.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[DispId(243)]
		public virtual extern void setLocation([In] int Parameter0, [In] int Parameter1);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[DispId(244)]
		[return: MarshalAs(UnmanagedType.IDispatch)]
		public virtual extern object getClass();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[DispId(245)]
		public virtual extern bool getModal();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[DispId(246)]
		public virtual extern bool getTopLevel();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[DispId(247)]
		[return: MarshalAs(UnmanagedType.IDispatch)]
		public virtual extern object getOwner();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[DispId(248)]
		public virtual extern int getRight();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[DispId(249)]
		[TypeLibFunc(TypeLibFuncFlags.FHidden)]
		public virtual extern bool shouldPersistFont();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[DispId(250)]
		public virtual extern int getWidth();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[DispId(251)]
		[TypeLibFunc(TypeLibFuncFlags.FHidden)]
		public virtual extern void setTopMost([In] bool Parameter0);
        /// <summary>
        /// Same two-VARIANT ref shape as scale: the second argument may be omitted and both may be
        /// overwritten on return.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[DispId(252)]
		[return: MarshalAs(UnmanagedType.Struct)]
		public virtual extern object setFilter([MarshalAs(UnmanagedType.Struct), In, Out] ref object Parameter0, [MarshalAs(UnmanagedType.Struct), In, Out, Optional] ref object Parameter1);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[DispId(253)]
		[TypeLibFunc(TypeLibFuncFlags.FHidden)]
		public virtual extern void setIcon([MarshalAs(UnmanagedType.IDispatch), In] object Parameter0);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[DispId(254)]
		public virtual extern void setLeft([In] int Parameter0);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[DispId(255)]
		[TypeLibFunc(TypeLibFuncFlags.FHidden)]
		public virtual extern void setMenu([MarshalAs(UnmanagedType.IDispatch), In] object Parameter0);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[DispId(256)]
		public virtual extern void setName([MarshalAs(UnmanagedType.BStr), In] string Parameter0);
        /// <summary>
        /// Both dimensions are plain ints sent by value with no range check, so values such as 0 or
        /// -1 reach the object unchanged.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[DispId(257)]
		public virtual extern void setSize([In] int Parameter0, [In] int Parameter1);
        /// <summary>
        /// The user name is sent as a BSTR. How it affects which projects appear is decided in the
        /// COM object, and the proxy gives no feedback on it.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[DispId(258)]
		public virtual extern void setUser([MarshalAs(UnmanagedType.BStr), In] string Parameter0);
        /// <summary>
        /// The control to remove is passed as IDispatch. add (dispatch ID 100) performs the reverse
        /// operation.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[DispId(259)]
		public virtual extern void remove([MarshalAs(UnmanagedType.IDispatch), In] object Parameter0);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[DispId(260)]
		[TypeLibFunc(TypeLibFuncFlags.FHidden)]
		public virtual extern bool getMinimizeBox();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[DispId(261)]
		public virtual extern void notifyAll();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[DispId(262)]
		public virtual extern void componentChanged();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[DispId(263)]
		public virtual extern void setNewControls([MarshalAs(UnmanagedType.Struct), In] object Parameter0);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[DispId(264)]
		// Explicit: the event of the same name takes the name on this class.
		extern void _ProjectsTree.select();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[DispId(265)]
		public virtual extern void setTop([In] int Parameter0);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[DispId(266)]
		public virtual extern bool getInvokeRequired();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[DispId(267)]
		public virtual extern void setTopLevel([In] bool Parameter0);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[DispId(268)]
		public virtual extern void setHeight([In] int Parameter0);
        /// <summary>
        /// The optional owner VARIANT may be omitted, in which case a missing marker is sent. The
        /// returned VARIANT carries whatever result the object produces once the call returns.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[DispId(269)]
		[return: MarshalAs(UnmanagedType.Struct)]
		public virtual extern object showDialog([MarshalAs(UnmanagedType.Struct), In, Out, Optional] ref object Parameter0);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[DispId(270)]
		public virtual extern void layoutMDI([In] int Parameter0);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[DispId(271)]
		[TypeLibFunc(TypeLibFuncFlags.FHidden)]
		public virtual extern bool getMaximizeBox();
        /// <summary>
        /// Removes a callback registered through addOnCreateHandle. Whether the reference matches
        /// an earlier registration is checked only on the COM side.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[DispId(272)]
		public virtual extern void removeOnCreateHandle([MarshalAs(UnmanagedType.IDispatch), In] object Parameter0);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[DispId(273)]
		[TypeLibFunc(TypeLibFuncFlags.FHidden)]
		public virtual extern void setMinimizeBox([In] bool Parameter0);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[DispId(274)]
		public virtual extern void update();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[DispId(275)]
		[TypeLibFunc(TypeLibFuncFlags.FHidden)]
		public virtual extern void setAutoScroll([In] bool Parameter0);
        /// <summary>
        /// Counterpart of addOnDispose (dispatch ID 295). The proxy keeps no registration list of
        /// its own.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[DispId(276)]
		public virtual extern void removeOnDispose([MarshalAs(UnmanagedType.IDispatch), In] object Parameter0);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[DispId(277)]
		public virtual extern int getControlCount();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[DispId(278)]
		[return: MarshalAs(UnmanagedType.IDispatch)]
		public virtual extern object getComponentSite();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[DispId(279)]
		public virtual extern int getControlIndex();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[DispId(280)]
		[TypeLibFunc(TypeLibFuncFlags.FHidden)]
		public virtual extern void setCancelButton([MarshalAs(UnmanagedType.IDispatch), In] object Parameter0);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[DispId(281)]
		[return: MarshalAs(UnmanagedType.IDispatch)]
		public virtual extern object getDesktopLocation();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[DispId(282)]
		[TypeLibFunc(TypeLibFuncFlags.FHidden)]
		public virtual extern void setAcceptButton([MarshalAs(UnmanagedType.IDispatch), In] object Parameter0);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[DispId(283)]
		[TypeLibFunc(TypeLibFuncFlags.FHidden)]
		public virtual extern void resetFont();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[DispId(284)]
		[TypeLibFunc(TypeLibFuncFlags.FHidden)]
		public virtual extern void setMaximizeBox([In] bool Parameter0);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[DispId(285)]
		[TypeLibFunc(TypeLibFuncFlags.FHidden)]
		public virtual extern void setStartPosition([In] int Parameter0);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[DispId(286)]
		[TypeLibFunc(TypeLibFuncFlags.FHidden)]
		public virtual extern bool getTopMost();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[DispId(287)]
		[TypeLibFunc(TypeLibFuncFlags.FHidden)]
		public virtual extern void setHelpButton([In] bool Parameter0);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[DispId(288)]
		public virtual extern bool canFocus();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[DispId(289)]
		[TypeLibFunc(TypeLibFuncFlags.FHidden)]
		public virtual extern void setAutoScrollPosition([MarshalAs(UnmanagedType.IDispatch), In] object Parameter0);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[DispId(290)]
		[TypeLibFunc(TypeLibFuncFlags.FHidden)]
		public virtual extern void resetBackColor();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[DispId(291)]
		[TypeLibFunc(TypeLibFuncFlags.FHidden)]
		public virtual extern int getPaletteMode();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[DispId(292)]
		public virtual extern bool getDisposing();
        /// <summary>
        /// This calls the object's own dispose over COM. It does not release the runtime's
        /// reference to the COM object, which remains until the wrapper is collected or
        /// Marshal.ReleaseComObject is called.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[DispId(293)]
		public virtual extern void dispose();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[DispId(294)]
		public virtual extern void expandAll();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[DispId(295)]
		public virtual extern void addOnDispose([MarshalAs(UnmanagedType.IDispatch), In] object Parameter0);
        /// <summary>
        /// The project list comes back as a COM object reference, not as a string. Reading the XML
        /// content requires that object's members, reached late-bound or through an interface it
        /// implements.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[DispId(296)]
		[return: MarshalAs(UnmanagedType.IDispatch)]
		public virtual extern object getProjectsXml();
        /// <summary>
        /// This takes no arguments. getCreated and getHandleCreated report related state afterwards
        /// only as the COM object defines it.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[DispId(297)]
		public virtual extern void createControl();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[DispId(298)]
		[TypeLibFunc(TypeLibFuncFlags.FHidden)]
		public virtual extern bool getAutoScroll();
        /// <summary>
        /// The capture flag is sent by value, and getCapture (dispatch ID 132) reads it back from
        /// the object.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[DispId(299)]
		public virtual extern void setCapture([In] bool Parameter0);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[DispId(300)]
		public virtual extern void removeOnDestroyHandle([MarshalAs(UnmanagedType.IDispatch), In] object Parameter0);
        /// <summary>
        /// This is the last member of the class, the counterpart of sendToBack, and like the rest
        /// it is a bodyless call that the runtime forwards to the COM object.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[DispId(301)]
		public virtual extern void bringToFront();

		// The events of _ProjectsTreeEvents, advised through _ProjectsTreeEvents_EventProvider.
		public virtual extern event _ProjectsTreeEvents_clickEventHandler click;
		public virtual extern event _ProjectsTreeEvents_BackEventHandler Back;
		public virtual extern event _ProjectsTreeEvents_helpEventHandler help;
		public virtual extern event _ProjectsTreeEvents_moveEventHandler move;
		public virtual extern event _ProjectsTreeEvents_keyUpEventHandler keyUp;
		public virtual extern event _ProjectsTreeEvents_paintEventHandler paint;
		public virtual extern event _ProjectsTreeEvents_UidSelectEventHandler UidSelect;
		public virtual extern event _ProjectsTreeEvents_keyDownEventHandler keyDown;
		public virtual extern event _ProjectsTreeEvents_doubleClickEventHandler doubleClick;
		public virtual extern event _ProjectsTreeEvents_layoutEventHandler layout;
		public virtual extern event _ProjectsTreeEvents_FinalSelectEventHandler FinalSelect;
		public virtual extern event _ProjectsTreeEvents_mouseDownEventHandler mouseDown;
		public virtual extern event _ProjectsTreeEvents_mouseMoveEventHandler mouseMove;
		public virtual extern event _ProjectsTreeEvents_keyPressEventHandler keyPress;
		public virtual extern event _ProjectsTreeEvents_resizeEventHandler resize;
		public virtual extern event _ProjectsTreeEvents_mouseEnterEventHandler mouseEnter;
		public virtual extern event _ProjectsTreeEvents_mouseLeaveEventHandler mouseLeave;
		public virtual extern event _ProjectsTreeEvents_mouseWheelEventHandler mouseWheel;
		public virtual extern event _ProjectsTreeEvents_selectEventHandler select;
		public virtual extern event _ProjectsTreeEvents_mouseUpEventHandler mouseUp;
	}
}
