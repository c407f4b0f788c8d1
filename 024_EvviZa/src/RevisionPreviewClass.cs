/*
 * Exposes a COM component as a managed class whose every member is an extern stub with no managed
 * body. A host creates the object with new, the runtime activates the registered coclass for the
 * class GUID, and each call is forwarded through COM interop. On the way, arguments are marshalled
 * to BSTRs, VARIANTs, IDispatch pointers or plain integers and booleans. No managed state is kept
 * here: every window property read or written, and the text passed to displayPreview, lives in the
 * native object, so one instance must be kept and reused for calls to act on the same window.
 * Events flow the other way, from the component through the source interface named on the class.
 * Whether a member needs the window to exist first is left to the component, and getCreated and
 * getHandleCreated let a caller check before acting.
 */
using System;using System.Runtime.InteropServices;using System.Runtime.CompilerServices;
namespace EvviZa
{
/// <summary>
/// ComImport makes the runtime treat this class as a proxy for an unmanaged coclass rather than a
/// type with managed bodies. Construction activates the coclass through COM using the Guid below,
/// so new throws a COMException when that class is not registered on the machine.
/// </summary>
[ComImport]
[ClassInterface((short)0)]
[ComSourceInterfaces("EvviZa._RevisionPreviewEvents\0\0")]
[TypeLibType((short)34)]
[Guid("C0E95A7E-8710-4095-AAE7-79CEDCE29780")]
public class RevisionPreviewClass : _RevisionPreview, RevisionPreview, _RevisionPreviewEvents_Event
{
/// <summary>
/// InternalCall leaves the body to the runtime, which routes the call to the COM object, and
/// PreserveSig keeps the signature as written. DispId 100 is the number a late-bound IDispatch
/// caller uses to reach this member. The argument crosses as an IDispatch pointer, so it must be an
/// object the marshaller can expose through IDispatch; null passes a null pointer.
/// </summary>
[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
[DispId(100)]
public virtual extern void @add([MarshalAs(UnmanagedType.IDispatch)][In] object Parameter0);
/// <summary>
/// Takes and returns nothing, so the only effect is whatever state change the component makes on
/// its own side.
/// </summary>
[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
[DispId(102)]
public virtual extern void hide();
[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
[DispId(103)]
public virtual extern void show();
/// <summary>
/// Both parameters are optional VARIANTs passed by reference with In and Out, so C# callers must
/// supply variables even when omitting a value. To leave one out, pass a variable holding
/// Type.Missing, which COM receives as a parameter-not-found error variant. Anything the component
/// writes into either variant is copied back into the caller's variable, and the result arrives as
/// a VARIANT unboxed to object.
/// </summary>
[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
[DispId(105)]
[return: MarshalAs(UnmanagedType.Struct)]
public virtual extern object wait([MarshalAs(UnmanagedType.Struct), In, Out, Optional]ref object Parameter0, [MarshalAs(UnmanagedType.Struct), In, Out, Optional]ref object Parameter1);
/// <summary>
/// All three arguments and the result cross as 32-bit signed integers by value, so nothing the
/// component writes flows back into them. A value above int.MaxValue must be cast with unchecked;
/// for example, 0x80000000 becomes -2147483648.
/// </summary>
[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
[DispId(106)]
public virtual extern int sendMessage([In] int Parameter0, [In] int Parameter1, [In] int Parameter2);
/// <summary>
/// A bool result on a COM interop member defaults to VARIANT_BOOL marshalling, where VARIANT_TRUE
/// (-1) arrives as true and 0 as false. The same holds for every bool result and bool parameter
/// below.
/// </summary>
[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
[DispId(107)]
public virtual extern bool getRecreatingHandle();
[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
[DispId(108)]
public virtual extern bool getIsMDIChild();
/// <summary>
/// TypeLibFunc 0x40 is TypeLibFuncFlags.FHidden, which hides this member from type-library
/// browsers. It stays callable from C# and through its DispId exactly like the unflagged members;
/// the same applies to every member carrying this flag.
/// </summary>
[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
[TypeLibFunc((short)0x40)]
[DispId(109)]
public virtual extern bool getHelpButton();
/// <summary>
/// The int goes by value, and the component decides which values it accepts.
/// </summary>
[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
[TypeLibFunc((short)0x40)]
[DispId(110)]
public virtual extern void setPaletteMode([In] int Parameter0);
/// <summary>
/// As with add, the argument crosses as an IDispatch pointer, so the component sees only what the
/// passed object exposes through IDispatch.
/// </summary>
[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
[DispId(112)]
public virtual extern void setParent([MarshalAs(UnmanagedType.IDispatch)][In] object Parameter0);
[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
[TypeLibFunc((short)0x40)]
[DispId(113)]
public virtual extern void resetForeColor();
[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
[DispId(114)]
public virtual extern void close();
[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
[DispId(115)]
public virtual extern bool focus();
/// <summary>
/// The returned IDispatch is wrapped in a runtime callable wrapper that holds a COM reference until
/// it is collected or released with Marshal.ReleaseComObject. A caller wanting prompt release of
/// the native object must do so explicitly, and the same holds for every object-returning getter
/// here.
/// </summary>
[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
[DispId(116)]
[return: MarshalAs(UnmanagedType.IDispatch)]
public virtual extern object createWindowGraphics();
[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
[TypeLibFunc((short)0x40)]
[DispId(117)]
public virtual extern int getStartPosition();
/// <summary>
/// The first VARIANT has no Optional flag and must carry a value, while the second may be
/// Type.Missing. Example: object a = 2, b = Type.Missing; scale(ref a, ref b) sends a VT_I4 holding
/// 2 and a missing marker, and both variables may hold new values afterwards.
/// </summary>
[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
[DispId(118)]
[return: MarshalAs(UnmanagedType.Struct)]
public virtual extern object scale([MarshalAs(UnmanagedType.Struct), In, Out]ref object Parameter0, [MarshalAs(UnmanagedType.Struct), In, Out, Optional]ref object Parameter1);
[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
[DispId(119)]
public virtual extern void setMDIParent([MarshalAs(UnmanagedType.IDispatch)][In] object Parameter0);
[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
[DispId(120)]
public virtual extern int getBottom();
[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
[DispId(121)]
[return: MarshalAs(UnmanagedType.IDispatch)]
public virtual extern object getBounds();
[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
[TypeLibFunc((short)0x40)]
[DispId(122)]
public virtual extern void setPaletteSource([MarshalAs(UnmanagedType.IDispatch)][In] object Parameter0);
[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
[DispId(123)]
public virtual extern void resumeLayout();
/// <summary>
/// C# names are case-sensitive, so this is a separate member from GetHashCode. Dictionaries and
/// other hashing code call the inherited GetHashCode and never reach the component through this
/// method.
/// </summary>
[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
[DispId(124)]
public virtual extern int hashCode();
[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
[DispId(125)]
public virtual extern void addOnCreateHandle([MarshalAs(UnmanagedType.IDispatch)][In] object Parameter0);
/// <summary>
/// Like the other setters taking an object, this one passes a COM reference to the component, which
/// may hold it beyond the call.
/// </summary>
[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
[DispId(126)]
public virtual extern void setRegion([MarshalAs(UnmanagedType.IDispatch)][In] object Parameter0);
[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
[DispId(127)]
public virtual extern void notifyPaletteChange();
[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
[TypeLibFunc((short)0x40)]
[DispId(128)]
public virtual extern void setControlBox([In] bool Parameter0);
[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
[DispId(130)]
public virtual extern bool canSelect();
[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
[DispId(131)]
public virtual extern bool getCapture();
[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
[DispId(132)]
[return: MarshalAs(UnmanagedType.Struct)]
public virtual extern object getControls();
[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
[DispId(133)]
[return: MarshalAs(UnmanagedType.IDispatch)]
public virtual extern object pointToClient([MarshalAs(UnmanagedType.IDispatch)][In] object Parameter0);
/// <summary>
/// Same shape as scale: one required and one optional VARIANT, both copied back after the call,
/// with the result returned as a VARIANT.
/// </summary>
[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
[DispId(134)]
[return: MarshalAs(UnmanagedType.Struct)]
public virtual extern object setClientSize([MarshalAs(UnmanagedType.Struct), In, Out]ref object Parameter0, [MarshalAs(UnmanagedType.Struct), In, Out, Optional]ref object Parameter1);
[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
[DispId(135)]
public virtual extern int getDialogResult();
[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
[DispId(136)]
[return: MarshalAs(UnmanagedType.IDispatch)]
public virtual extern object rectToClient([MarshalAs(UnmanagedType.IDispatch)][In] object Parameter0);
[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
[DispId(137)]
[return: MarshalAs(UnmanagedType.IDispatch)]
public virtual extern object getMDIClient();
[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
[DispId(138)]
public virtual extern bool getFocused();
[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
[DispId(139)]
public virtual extern void setBrush([MarshalAs(UnmanagedType.IDispatch)][In] object Parameter0);
[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
[DispId(140)]
public virtual extern void setActiveControl([MarshalAs(UnmanagedType.IDispatch)][In] object Parameter0);
[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
[TypeLibFunc((short)0x40)]
[DispId(141)]
public virtual extern void setIsMDIContainer([In] bool Parameter0);
/// <summary>
/// One IDispatch and four booleans go by value in the order written. Because every parameter is
/// named ParameterN, position is the only thing that tells the booleans apart: swapping two of them
/// still compiles but sends a different request.
/// </summary>
[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
[DispId(142)]
public virtual extern bool selectNextControl([MarshalAs(UnmanagedType.IDispatch)][In] object Parameter0, [In] bool Parameter1, [In] bool Parameter2, [In] bool Parameter3, [In] bool Parameter4);
[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
[DispId(143)]
public virtual extern void setOwner([MarshalAs(UnmanagedType.IDispatch)][In] object Parameter0);
[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
[TypeLibFunc((short)0x40)]
[DispId(144)]
public virtual extern bool shouldPersistAutoScrollPosition();
/// <summary>
/// The width arrives as a plain int by value; a negative or out-of-range value is passed through
/// unchanged for the component to handle.
/// </summary>
[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
[DispId(145)]
public virtual extern void setWidth([In] int Parameter0);
[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
[TypeLibFunc((short)0x40)]
[DispId(146)]
[return: MarshalAs(UnmanagedType.IDispatch)]
public virtual extern object getAutoScrollPosition();
[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
[DispId(148)]
[return: MarshalAs(UnmanagedType.IDispatch)]
public virtual extern object getParentForm();
[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
[TypeLibFunc((short)0x40)]
[DispId(149)]
public virtual extern void setAutoScale([In] bool Parameter0);
[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
[TypeLibFunc((short)0x40)]
[DispId(150)]
public virtual extern bool getControlBox();
/// <summary>
/// Unlike the ref setters, this VARIANT goes by value and In only, so changes the component makes
/// are never seen by the caller. A managed array passed here is marshalled as a SAFEARRAY inside
/// the variant.
/// </summary>
[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
[DispId(151)]
public virtual extern void setControls([MarshalAs(UnmanagedType.Struct), In]object Parameter0);
/// <summary>
/// A single required VARIANT by reference; a variable passed here may be overwritten by the
/// copy-back after the call.
/// </summary>
[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
[DispId(152)]
[return: MarshalAs(UnmanagedType.Struct)]
public virtual extern object setAutoScaleBaseSize([MarshalAs(UnmanagedType.Struct), In, Out]ref object Parameter0);
/// <summary>
/// Two VARIANTs by reference, the second optional, with the result returned as a VARIANT, like
/// setClientSize.
/// </summary>
[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
[DispId(153)]
[return: MarshalAs(UnmanagedType.Struct)]
public virtual extern object setAutoScrollMargin([MarshalAs(UnmanagedType.Struct), In, Out]ref object Parameter0, [MarshalAs(UnmanagedType.Struct), In, Out, Optional]ref object Parameter1);
[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
[DispId(154)]
public virtual extern bool getHandleCreated();
[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
[TypeLibFunc((short)0x40)]
[DispId(155)]
[return: MarshalAs(UnmanagedType.IDispatch)]
public virtual extern object getPaletteSource();
[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
[DispId(156)]
[return: MarshalAs(UnmanagedType.IDispatch)]
public virtual extern object getClientRect();
[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
[TypeLibFunc((short)0x40)]
[DispId(157)]
[return: MarshalAs(UnmanagedType.IDispatch)]
public virtual extern object getClientSize();
/// <summary>
/// Four VARIANTs by reference: the first is required and the other three may be Type.Missing.
/// Example: object x = 0, y = 0, w = 640, h = 480 passed as ref x, ref y, ref w, ref h. Because
/// each is In and Out, a caller reusing these variables for a later call should reset them, since
/// the copy-back may have changed them.
/// </summary>
[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
[DispId(158)]
[return: MarshalAs(UnmanagedType.Struct)]
public virtual extern object setDesktopBounds([MarshalAs(UnmanagedType.Struct), In, Out]ref object Parameter0, [MarshalAs(UnmanagedType.Struct), In, Out, Optional]ref object Parameter1, [MarshalAs(UnmanagedType.Struct), In, Out, Optional]ref object Parameter2, [MarshalAs(UnmanagedType.Struct), In, Out, Optional]ref object Parameter3);
/// <summary>
/// The value arrives as a plain int; APIs that take an IntPtr need new IntPtr(value) before it can
/// be passed on.
/// </summary>
[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
[DispId(159)]
public virtual extern int getHandle();
[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
[DispId(161)]
public virtual extern int getHeight();
/// <summary>
/// A single optional VARIANT by reference; pass a variable holding Type.Missing to omit it. The
/// result is a VARIANT whose runtime type depends on what the component returns.
/// </summary>
[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
[DispId(162)]
[return: MarshalAs(UnmanagedType.Struct)]
public virtual extern object createGraphics([MarshalAs(UnmanagedType.Struct), In, Out, Optional]ref object Parameter0);
[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
[DispId(163)]
public virtual extern bool preProcessMessage([MarshalAs(UnmanagedType.IDispatch)][In] object Parameter0);
[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
[DispId(164)]
[return: MarshalAs(UnmanagedType.IDispatch)]
public virtual extern object getTopLevelControl();
/// <summary>
/// The returned BSTR is converted to a managed string and freed by the marshaller. Being lowercase,
/// this member is distinct from ToString, so string formatting and interpolation of this object
/// never reach it.
/// </summary>
[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
[DispId(165)]
[return: MarshalAs(UnmanagedType.BStr)]
public virtual extern string toString();
[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
[DispId(166)]
public virtual extern void setControlIndex([In] int Parameter0);
/// <summary>
/// Same VARIANT by-reference shape as invoke: one required value, one optional, both copied back,
/// and a VARIANT result.
/// </summary>
[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
[DispId(167)]
[return: MarshalAs(UnmanagedType.Struct)]
public virtual extern object invokeAsync([MarshalAs(UnmanagedType.Struct), In, Out]ref object Parameter0, [MarshalAs(UnmanagedType.Struct), In, Out, Optional]ref object Parameter1);
/// <summary>
/// Distinct from Equals because of case. Equals and == on this object compare managed references
/// and never call this member.
/// </summary>
[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
[DispId(168)]
public virtual extern bool equals([MarshalAs(UnmanagedType.IDispatch)][In] object Parameter0);
[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
[DispId(169)]
[return: MarshalAs(UnmanagedType.IDispatch)]
public virtual extern object getMergedMenu();
[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
[DispId(170)]
[return: MarshalAs(UnmanagedType.IDispatch)]
public virtual extern object getActiveControl();
[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
[DispId(171)]
public virtual extern bool getAcceptsChildren();
/// <summary>
/// Takes an IDispatch argument and returns a VARIANT_BOOL converted to bool, like contains further
/// down.
/// </summary>
[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
[DispId(172)]
public virtual extern bool getChildOf([MarshalAs(UnmanagedType.IDispatch)][In] object Parameter0);
[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
[TypeLibFunc((short)0x40)]
[DispId(173)]
public virtual extern int getBorderStyle();
[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
[DispId(174)]
public virtual extern int getTop();
/// <summary>
/// Both the argument and the result cross as IDispatch; a null argument is passed as a null
/// pointer.
/// </summary>
[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
[DispId(175)]
[return: MarshalAs(UnmanagedType.IDispatch)]
public virtual extern object getService([MarshalAs(UnmanagedType.IDispatch)][In] object Parameter0);
[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
[DispId(176)]
[return: MarshalAs(UnmanagedType.IDispatch)]
public virtual extern object getForm();
[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
[TypeLibFunc((short)0x40)]
[DispId(177)]
[return: MarshalAs(UnmanagedType.IDispatch)]
public virtual extern object getIcon();
[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
[DispId(178)]
public virtual extern int getLeft();
[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
[TypeLibFunc((short)0x40)]
[DispId(179)]
[return: MarshalAs(UnmanagedType.IDispatch)]
public virtual extern object getMenu();
/// <summary>
/// The name comes back as a BSTR that the marshaller converts to a string and frees, so the caller
/// owns only the managed copy.
/// </summary>
[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
[DispId(180)]
[return: MarshalAs(UnmanagedType.BStr)]
public virtual extern string getName();
[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
[TypeLibFunc((short)0x40)]
[DispId(181)]
[return: MarshalAs(UnmanagedType.IDispatch)]
public virtual extern object getCancelButton();
[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
[TypeLibFunc((short)0x40)]
[DispId(182)]
public virtual extern void setShowInTaskbar([In] bool Parameter0);
[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
[TypeLibFunc((short)0x40)]
[DispId(183)]
[return: MarshalAs(UnmanagedType.IDispatch)]
public virtual extern object getAcceptButton();
[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
[DispId(184)]
[return: MarshalAs(UnmanagedType.IDispatch)]
public virtual extern object getDesktopBounds();
[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
[TypeLibFunc((short)0x40)]
[DispId(186)]
public virtual extern int getWindowState();
/// <summary>
/// Returned as a VARIANT unboxed to object. If the component puts a SAFEARRAY in it, the caller
/// receives a managed array and must cast or inspect it before use; getControls, getMDIChildren and
/// getOwnedForms return the same shape.
/// </summary>
[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
[DispId(187)]
[return: MarshalAs(UnmanagedType.Struct)]
public virtual extern object getTabList();
/// <summary>
/// The single VARIANT is optional and by reference; a variable holding Type.Missing omits it.
/// </summary>
[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
[DispId(189)]
[return: MarshalAs(UnmanagedType.Struct)]
public virtual extern object invalidate([MarshalAs(UnmanagedType.Struct), In, Out, Optional]ref object Parameter0);
/// <summary>
/// The string is marshalled as a BSTR allocated for the call and freed when it returns, and the
/// result comes back through IDispatch.
/// </summary>
[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
[DispId(190)]
[return: MarshalAs(UnmanagedType.IDispatch)]
public virtual extern object getResource([MarshalAs(UnmanagedType.BStr), In]string Parameter0);
/// <summary>
/// One required and one optional VARIANT by reference, with a VARIANT result. Because the call is
/// synchronous, the calling thread waits until the component returns.
/// </summary>
[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
[DispId(191)]
[return: MarshalAs(UnmanagedType.Struct)]
public virtual extern object invoke([MarshalAs(UnmanagedType.Struct), In, Out]ref object Parameter0, [MarshalAs(UnmanagedType.Struct), In, Out, Optional]ref object Parameter1);
[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
[TypeLibFunc((short)0x40)]
[DispId(192)]
public virtual extern void setBorderStyle([In] int Parameter0);
/// <summary>
/// The two texts become separate BSTRs in the order given, so swapping the arguments swaps what the
/// component receives. Each BSTR is allocated for the call and freed when it returns, so the
/// component must copy any text it keeps.
/// </summary>
[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
[DispId(193)]
public virtual extern void displayPreview([MarshalAs(UnmanagedType.BStr), In]string Parameter0, [MarshalAs(UnmanagedType.BStr), In]string Parameter1);
/// <summary>
/// Takes an IDispatch and a bool by value, and returns an IDispatch wrapped like the other object
/// results.
/// </summary>
[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
[DispId(194)]
[return: MarshalAs(UnmanagedType.IDispatch)]
public virtual extern object getNextControl([MarshalAs(UnmanagedType.IDispatch)][In] object Parameter0, [In] bool Parameter1);
[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
[DispId(195)]
public virtual extern bool checkCloseDialog();
[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
[DispId(196)]
[return: MarshalAs(UnmanagedType.IDispatch)]
public virtual extern object getActiveMDIChild();
[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
[TypeLibFunc((short)0x40)]
[DispId(197)]
public virtual extern bool getIsMDIContainer();
[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
[DispId(198)]
public virtual extern void removeOwnedForm([MarshalAs(UnmanagedType.IDispatch)][In] object Parameter0);
[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
[DispId(199)]
public virtual extern void sendToBack();
[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
[DispId(200)]
[return: MarshalAs(UnmanagedType.IDispatch)]
public virtual extern object getParent();
[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
[TypeLibFunc((short)0x40)]
[DispId(201)]
public virtual extern void setWindowState([In] int Parameter0);
[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
[TypeLibFunc((short)0x40)]
[DispId(202)]
public virtual extern void setKeyPreview([In] bool Parameter0);
/// <summary>
/// Same two-VARIANT by-reference shape as setClientSize, in contrast to setLocation, which takes
/// two plain ints.
/// </summary>
[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
[DispId(203)]
[return: MarshalAs(UnmanagedType.Struct)]
public virtual extern object setDesktopLocation([MarshalAs(UnmanagedType.Struct), In, Out]ref object Parameter0, [MarshalAs(UnmanagedType.Struct), In, Out, Optional]ref object Parameter1);
[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
[TypeLibFunc((short)0x40)]
[DispId(204)]
public virtual extern bool shouldPersistBackColor();
[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
[DispId(205)]
[return: MarshalAs(UnmanagedType.IDispatch)]
public virtual extern object getDisplayRect();
[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
[TypeLibFunc((short)0x40)]
[DispId(206)]
public virtual extern bool shouldPersistForeColor();
/// <summary>
/// An IDispatch and an int go in by value and an int comes back; the int argument travels as a
/// plain 32-bit value.
/// </summary>
[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
[DispId(207)]
public virtual extern int doDragDrop([MarshalAs(UnmanagedType.IDispatch)][In] object Parameter0, [In] int Parameter1);
[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
[TypeLibFunc((short)0x40)]
[DispId(208)]
public virtual extern bool getShowInTaskbar();
[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
[DispId(209)]
[return: MarshalAs(UnmanagedType.IDispatch)]
public virtual extern object getMDIParent();
[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
[DispId(210)]
public virtual extern void addOnDestroyHandle([MarshalAs(UnmanagedType.IDispatch)][In] object Parameter0);
[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
[DispId(211)]
public virtual extern void suspendLayout();
/// <summary>
/// The index goes by value as an int, and its valid range is decided by the component.
/// </summary>
[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
[DispId(212)]
[return: MarshalAs(UnmanagedType.IDispatch)]
public virtual extern object getControl([In] int Parameter0);
[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
[DispId(213)]
[return: MarshalAs(UnmanagedType.IDispatch)]
public virtual extern object getRegion();
/// <summary>
/// Same four-VARIANT shape as setDesktopBounds: the first is required, the other three optional,
/// and all four are copied back after the call.
/// </summary>
[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
[DispId(214)]
[return: MarshalAs(UnmanagedType.Struct)]
public virtual extern object setBounds([MarshalAs(UnmanagedType.Struct), In, Out]ref object Parameter0, [MarshalAs(UnmanagedType.Struct), In, Out, Optional]ref object Parameter1, [MarshalAs(UnmanagedType.Struct), In, Out, Optional]ref object Parameter2, [MarshalAs(UnmanagedType.Struct), In, Out, Optional]ref object Parameter3);
[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
[DispId(215)]
public virtual extern void addOwnedForm([MarshalAs(UnmanagedType.IDispatch)][In] object Parameter0);
[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
[TypeLibFunc((short)0x40)]
[DispId(216)]
[return: MarshalAs(UnmanagedType.IDispatch)]
public virtual extern object getAutoScaleBaseSize();
[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
[TypeLibFunc((short)0x40)]
[DispId(217)]
[return: MarshalAs(UnmanagedType.IDispatch)]
public virtual extern object getAutoScrollMargin();
[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
[DispId(218)]
public virtual extern bool getIsMenuBarContainer();
/// <summary>
/// Takes and returns nothing; notifyAll further down has the same empty signature.
/// </summary>
[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
[DispId(219)]
public virtual extern void notify();
[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
[DispId(220)]
public virtual extern void setDialogResult([In] int Parameter0);
[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
[DispId(221)]
[return: MarshalAs(UnmanagedType.IDispatch)]
public virtual extern object getChildAtPoint([MarshalAs(UnmanagedType.IDispatch)][In] object Parameter0);
[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
[DispId(222)]
[return: MarshalAs(UnmanagedType.Struct)]
public virtual extern object getMDIChildren();
[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
[DispId(223)]
public virtual extern bool getDesignMode();
[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
[DispId(225)]
public virtual extern bool contains([MarshalAs(UnmanagedType.IDispatch)][In] object Parameter0);
[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
[TypeLibFunc((short)0x40)]
[DispId(226)]
public virtual extern bool getKeyPreview();
/// <summary>
/// Returns a VARIANT unboxed to object; check its runtime type before casting.
/// </summary>
[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
[DispId(227)]
[return: MarshalAs(UnmanagedType.Struct)]
public virtual extern object getOwnedForms();
[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
[DispId(228)]
[return: MarshalAs(UnmanagedType.IDispatch)]
public virtual extern object pointToScreen([MarshalAs(UnmanagedType.IDispatch)][In] object Parameter0);
/// <summary>
/// An optional single VARIANT by reference, like invalidate.
/// </summary>
[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
[DispId(229)]
[return: MarshalAs(UnmanagedType.Struct)]
public virtual extern object performLayout([MarshalAs(UnmanagedType.Struct), In, Out, Optional]ref object Parameter0);
[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
[DispId(230)]
[return: MarshalAs(UnmanagedType.IDispatch)]
public virtual extern object rectToScreen([MarshalAs(UnmanagedType.IDispatch)][In] object Parameter0);
[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
[DispId(231)]
[return: MarshalAs(UnmanagedType.IDispatch)]
public virtual extern object getPalette();
[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
[DispId(232)]
public virtual extern bool getCreated();
[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
[DispId(233)]
[return: MarshalAs(UnmanagedType.IDispatch)]
public virtual extern object getContainer();
[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
[DispId(234)]
public virtual extern void setComponentSite([MarshalAs(UnmanagedType.IDispatch)][In] object Parameter0);
[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
[TypeLibFunc((short)0x40)]
[DispId(235)]
public virtual extern bool getAutoScale();
[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
[DispId(236)]
[return: MarshalAs(UnmanagedType.IDispatch)]
public virtual extern object getBrush();
/// <summary>
/// Two ints by value, in contrast to setDesktopLocation. Example: setLocation(10, 20) can take
/// literals directly, while setDesktopLocation needs object a = 10, b = 20 and then ref a, ref b.
/// </summary>
[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
[DispId(237)]
public virtual extern void setLocation([In] int Parameter0, [In] int Parameter1);
[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
[DispId(238)]
[return: MarshalAs(UnmanagedType.IDispatch)]
public virtual extern object getClass();
[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
[DispId(239)]
public virtual extern bool getModal();
[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
[DispId(240)]
public virtual extern bool getTopLevel();
[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
[DispId(241)]
[return: MarshalAs(UnmanagedType.IDispatch)]
public virtual extern object getOwner();
[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
[DispId(242)]
public virtual extern int getRight();
[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
[TypeLibFunc((short)0x40)]
[DispId(243)]
public virtual extern bool shouldPersistFont();
[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
[DispId(244)]
public virtual extern int getWidth();
[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
[TypeLibFunc((short)0x40)]
[DispId(245)]
public virtual extern void setTopMost([In] bool Parameter0);
[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
[TypeLibFunc((short)0x40)]
[DispId(246)]
public virtual extern void setIcon([MarshalAs(UnmanagedType.IDispatch)][In] object Parameter0);
[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
[DispId(247)]
public virtual extern void setLeft([In] int Parameter0);
[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
[TypeLibFunc((short)0x40)]
[DispId(248)]
public virtual extern void setMenu([MarshalAs(UnmanagedType.IDispatch)][In] object Parameter0);
/// <summary>
/// The string goes as a BSTR allocated for the call and freed when it returns.
/// </summary>
[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
[DispId(249)]
public virtual extern void setName([MarshalAs(UnmanagedType.BStr), In]string Parameter0);
/// <summary>
/// Two ints by value in the order written; nothing flows back.
/// </summary>
[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
[DispId(250)]
public virtual extern void setSize([In] int Parameter0, [In] int Parameter1);
/// <summary>
/// The @ prefix makes remove a verbatim identifier, so the member is called remove. It takes an
/// IDispatch argument like add.
/// </summary>
[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
[DispId(251)]
public virtual extern void @remove([MarshalAs(UnmanagedType.IDispatch)][In] object Parameter0);
[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
[TypeLibFunc((short)0x40)]
[DispId(252)]
public virtual extern bool getMinimizeBox();
[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
[DispId(253)]
public virtual extern void notifyAll();
[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
[DispId(254)]
public virtual extern void componentChanged();
/// <summary>
/// A VARIANT by value and In only, like setControls, so the component's changes to it never reach
/// the caller.
/// </summary>
[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
[DispId(255)]
public virtual extern void setNewControls([MarshalAs(UnmanagedType.Struct), In]object Parameter0);
[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
[DispId(256)]
public virtual extern void select();
[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
[DispId(257)]
public virtual extern void setTop([In] int Parameter0);
[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
[DispId(258)]
public virtual extern bool getInvokeRequired();
[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
[DispId(259)]
public virtual extern void setTopLevel([In] bool Parameter0);
[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
[DispId(260)]
public virtual extern void setHeight([In] int Parameter0);
/// <summary>
/// The optional VARIANT is by reference and the result is a VARIANT. Being a synchronous COM call,
/// it holds the calling thread until the component returns.
/// </summary>
[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
[DispId(261)]
[return: MarshalAs(UnmanagedType.Struct)]
public virtual extern object showDialog([MarshalAs(UnmanagedType.Struct), In, Out, Optional]ref object Parameter0);
/// <summary>
/// The int goes by value, and the component decides which values it accepts.
/// </summary>
[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
[DispId(262)]
public virtual extern void layoutMDI([In] int Parameter0);
[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
[TypeLibFunc((short)0x40)]
[DispId(263)]
public virtual extern bool getMaximizeBox();
[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
[DispId(264)]
public virtual extern void removeOnCreateHandle([MarshalAs(UnmanagedType.IDispatch)][In] object Parameter0);
[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
[TypeLibFunc((short)0x40)]
[DispId(265)]
public virtual extern void setMinimizeBox([In] bool Parameter0);
[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
[DispId(266)]
public virtual extern void update();
[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
[TypeLibFunc((short)0x40)]
[DispId(267)]
public virtual extern void setAutoScroll([In] bool Parameter0);
/// <summary>
/// Takes an IDispatch like addOnDispose, so the component receives a COM reference to whatever
/// object is passed.
/// </summary>
[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
[DispId(268)]
public virtual extern void removeOnDispose([MarshalAs(UnmanagedType.IDispatch)][In] object Parameter0);
[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
[DispId(269)]
public virtual extern int getControlCount();
[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
[DispId(270)]
[return: MarshalAs(UnmanagedType.IDispatch)]
public virtual extern object getComponentSite();
[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
[DispId(271)]
public virtual extern int getControlIndex();
[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
[TypeLibFunc((short)0x40)]
[DispId(272)]
public virtual extern void setCancelButton([MarshalAs(UnmanagedType.IDispatch)][In] object Parameter0);
[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
[DispId(273)]
[return: MarshalAs(UnmanagedType.IDispatch)]
public virtual extern object getDesktopLocation();
[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
[TypeLibFunc((short)0x40)]
[DispId(274)]
public virtual extern void setAcceptButton([MarshalAs(UnmanagedType.IDispatch)][In] object Parameter0);
[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
[TypeLibFunc((short)0x40)]
[DispId(275)]
public virtual extern void resetFont();
[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
[TypeLibFunc((short)0x40)]
[DispId(276)]
public virtual extern void setMaximizeBox([In] bool Parameter0);
[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
[TypeLibFunc((short)0x40)]
[DispId(277)]
public virtual extern void setStartPosition([In] int Parameter0);
[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
[TypeLibFunc((short)0x40)]
[DispId(278)]
public virtual extern bool getTopMost();
[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
[TypeLibFunc((short)0x40)]
[DispId(279)]
public virtual extern void setHelpButton([In] bool Parameter0);
[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
[DispId(280)]
public virtual extern bool canFocus();
[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
[TypeLibFunc((short)0x40)]
[DispId(281)]
public virtual extern void setAutoScrollPosition([MarshalAs(UnmanagedType.IDispatch)][In] object Parameter0);
[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
[TypeLibFunc((short)0x40)]
[DispId(282)]
public virtual extern void resetBackColor();
[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
[TypeLibFunc((short)0x40)]
[DispId(283)]
public virtual extern int getPaletteMode();
[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
[DispId(284)]
public virtual extern bool getDisposing();
/// <summary>
/// Case keeps this member apart from any Dispose method. Releasing the runtime callable wrapper
/// with Marshal.ReleaseComObject is a separate step that this call does not perform.
/// </summary>
[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
[DispId(285)]
public virtual extern void dispose();
[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
[DispId(286)]
public virtual extern void addOnDispose([MarshalAs(UnmanagedType.IDispatch)][In] object Parameter0);
[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
[DispId(287)]
public virtual extern void createControl();
[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
[TypeLibFunc((short)0x40)]
[DispId(288)]
public virtual extern bool getAutoScroll();
/// <summary>
/// The bool crosses as a VARIANT_BOOL by value.
/// </summary>
[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
[DispId(289)]
public virtual extern void setCapture([In] bool Parameter0);
[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
[DispId(290)]
public virtual extern void removeOnDestroyHandle([MarshalAs(UnmanagedType.IDispatch)][In] object Parameter0);
/// <summary>
/// Takes and returns nothing; like every member here, it reaches the component only through the COM
/// object this instance was created with.
/// </summary>
[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
[DispId(291)]
public virtual extern void bringToFront();

// The events of _RevisionPreviewEvents, advised through _RevisionPreviewEvents_EventProvider.
public virtual extern event _RevisionPreviewEvents_clickEventHandler click;
public virtual extern event _RevisionPreviewEvents_helpEventHandler help;
public virtual extern event _RevisionPreviewEvents_moveEventHandler move;
public virtual extern event _RevisionPreviewEvents_keyUpEventHandler keyUp;
public virtual extern event _RevisionPreviewEvents_paintEventHandler paint;
public virtual extern event _RevisionPreviewEvents_keyDownEventHandler keyDown;
public virtual extern event _RevisionPreviewEvents_doubleClickEventHandler doubleClick;
public virtual extern event _RevisionPreviewEvents_layoutEventHandler layout;
public virtual extern event _RevisionPreviewEvents_mouseDownEventHandler mouseDown;
public virtual extern event _RevisionPreviewEvents_mouseMoveEventHandler mouseMove;
public virtual extern event _RevisionPreviewEvents_keyPressEventHandler keyPress;
public virtual extern event _RevisionPreviewEvents_resizeEventHandler resize;
public virtual extern event _RevisionPreviewEvents_mouseEnterEventHandler mouseEnter;
public virtual extern event _RevisionPreviewEvents_mouseLeaveEventHandler mouseLeave;
public virtual extern event _RevisionPreviewEvents_mouseWheelEventHandler mouseWheel;
public virtual extern event _RevisionPreviewEvents_mouseUpEventHandler mouseUp;
}
}
