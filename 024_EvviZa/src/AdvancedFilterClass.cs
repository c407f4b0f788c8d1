/*
 * Declares a COM class that .NET code creates with new; the runtime then builds the COM object
 * named by the class Guid, and every member forwards straight into that one object. No member has
 * a managed body. Each one is bound to the COM side by its DispId, and its arguments and results
 * are converted by the marshaler into IDispatch pointers, BSTR strings, VARIANTs, ints or COM
 * booleans, as each MarshalAs chooses. The members share one form object, so state set through one
 * member, such as bounds, owner or active control, is what the other members read back.
 */
namespace EvviZa
{
    using System;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;
    
    
    /// <summary>
    /// ComImport with this Guid makes new AdvancedFilterClass() create the COM object by its class
    /// ID instead of running managed construction. ClassInterfaceType.None means no class interface
    /// is generated, so COM callers reach the members only through the implemented interfaces. The
    /// ComSourceInterfaces string names the outgoing event interface, and its trailing double null
    /// ends the list, as that attribute's string format requires. FCanCreate and FControl mark the
    /// type library entry as creatable and as a control.
    /// </summary>
    [TypeLibType(TypeLibTypeFlags.FCanCreate | TypeLibTypeFlags.FControl)]
    [Guid("731EC0C8-7597-4CB9-9B42-A826990CF5BE")]
    [ClassInterface(ClassInterfaceType.None)]
    [ComSourceInterfaces("EvviZa._AdvancedFilterEvents\0\0")]
    [ComImport()]
    public class AdvancedFilterClass : _AdvancedFilter, AdvancedFilter, _AdvancedFilterEvents_Event
    {
        
        /// <summary>
        /// Every member below follows one pattern. extern with InternalCall gives it no managed
        /// body, so the runtime forwards the call into the COM object, and PreserveSig keeps the
        /// signature exactly as declared. The DispId is the dispatch number the COM object maps to
        /// this member, and editing it silently binds the call to a different member. Here the
        /// argument travels as an IDispatch pointer, so it must be an object the marshaler can
        /// expose through IDispatch; remove at DispId 250 takes the same kind of argument.
        /// </summary>
        [DispId(100)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void add([In] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        
        /// <summary>
        /// Takes nothing and returns nothing, so the call itself reports no outcome; its effect can
        /// only be seen through the getters on the same object.
        /// </summary>
        [DispId(102)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void hide();
        
        /// <summary>
        /// Returns nothing, unlike showDialog at DispId 260, which takes an optional VARIANT by
        /// reference and hands back a VARIANT result.
        /// </summary>
        [DispId(103)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void show();
        
        /// <summary>
        /// Both arguments are optional VARIANTs passed by reference in both directions. A C# caller
        /// may omit them, and the compiler then passes Type.Missing. Any value the COM side writes
        /// into them is copied back into the caller's variables. The result comes back as a VARIANT
        /// unwrapped into object, so the caller must cast it to whatever type the COM object
        /// returns.
        /// </summary>
        [DispId(105)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Struct)]
        public virtual extern object wait([In] [Out] [Optional] [MarshalAs(UnmanagedType.Struct)] ref object Parameter0, [In] [Out] [Optional] [MarshalAs(UnmanagedType.Struct)] ref object Parameter1);
        
        /// <summary>
        /// All three arguments and the result are plain 32-bit ints passed by value, so nothing the
        /// COM side does to them flows back to the caller. The wrapper checks no ranges; the COM
        /// object alone gives the values their meaning.
        /// </summary>
        [DispId(106)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern int sendMessage([In] int Parameter0, [In] int Parameter1, [In] int Parameter2);
        
        /// <summary>
        /// The result is a COM boolean that the marshaler turns into bool, so any nonzero value
        /// arrives as true.
        /// </summary>
        [DispId(107)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern bool getRecreatingHandle();
        
        [DispId(108)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern bool getIsMDIChild();
        
        /// <summary>
        /// FHidden only hides the member from type-library browsers. It stays callable from .NET
        /// exactly like the visible members, and getPaletteMode at DispId 282 is hidden in the same
        /// way.
        /// </summary>
        [DispId(109)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        public virtual extern bool getHelpButton();
        
        /// <summary>
        /// The int is passed by value, and no check of its range happens on the managed side.
        /// getPaletteMode returns the same plain int, so a value read there can be written back
        /// here unchanged.
        /// </summary>
        [DispId(110)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        public virtual extern void setPaletteMode([In] int Parameter0);
        
        /// <summary>
        /// setParent and getParent at DispId 199 both carry the parent as IDispatch, so an object
        /// read with getParent can be passed straight back here.
        /// </summary>
        [DispId(112)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void setParent([In] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        
        [DispId(113)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        public virtual extern void resetForeColor();
        
        /// <summary>
        /// close at DispId 114 and dispose at DispId 284 are separate dispatch members; the managed
        /// side never calls one from the other.
        /// </summary>
        [DispId(114)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void close();
        
        /// <summary>
        /// The bool result comes back by value. canFocus at DispId 279 is a separate member that
        /// also returns a bool, and the wrapper does not call it before this one.
        /// </summary>
        [DispId(115)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern bool focus();
        
        /// <summary>
        /// The result is an IDispatch pointer that the runtime wraps in a runtime callable wrapper,
        /// so its members are reached by late binding on the returned object. createGraphics at
        /// DispId 162 is a separate member that returns a VARIANT instead.
        /// </summary>
        [DispId(116)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object createWindowGraphics();
        
        /// <summary>
        /// getStartPosition and setStartPosition at DispId 276 use the same plain int, so a value
        /// read here can be written back unchanged.
        /// </summary>
        [DispId(117)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        public virtual extern int getStartPosition();
        
        /// <summary>
        /// Unlike wait, the first argument has no Optional flag, so the caller must supply it; only
        /// the second may be left out and replaced by Type.Missing. Both are copied back after the
        /// call, and the VARIANT result is returned as object.
        /// </summary>
        [DispId(118)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Struct)]
        public virtual extern object scale([In] [Out] [MarshalAs(UnmanagedType.Struct)] ref object Parameter0, [In] [Out] [Optional] [MarshalAs(UnmanagedType.Struct)] ref object Parameter1);
        
        /// <summary>
        /// Takes the MDI parent as IDispatch. getMDIParent at DispId 208 returns the same kind of
        /// pointer, so a value read there can be passed back here.
        /// </summary>
        [DispId(119)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void setMDIParent([In] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        
        /// <summary>
        /// getBottom, getTop, getLeft, getRight, getWidth and getHeight each return one int by
        /// value through a separate COM call. Reading several of them makes several calls, so if
        /// the form's bounds change between calls, the values may come from different moments.
        /// </summary>
        [DispId(120)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern int getBottom();
        
        /// <summary>
        /// The bounds come back as an IDispatch wrapper, not a managed rectangle, so its fields are
        /// read by late binding on the returned object.
        /// </summary>
        [DispId(121)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object getBounds();
        
        /// <summary>
        /// setPaletteSource and getPaletteSource at DispId 155 pass the same kind of IDispatch
        /// pointer in opposite directions.
        /// </summary>
        [DispId(122)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        public virtual extern void setPaletteSource([In] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        
        /// <summary>
        /// resumeLayout is paired by name with suspendLayout at DispId 210. Neither takes a count
        /// or a token, so the wrapper tracks no nesting, and keeping the two balanced is left to
        /// the caller and the COM object.
        /// </summary>
        [DispId(123)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void resumeLayout();
        
        /// <summary>
        /// hashCode, toString at DispId 165 and equals at DispId 168 are COM members with lowercase
        /// names. They do not override Object.GetHashCode, ToString or Equals, so managed
        /// collections, string formatting and equality checks keep using the managed versions.
        /// </summary>
        [DispId(124)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern int hashCode();
        
        /// <summary>
        /// This member is paired by name with removeOnCreateHandle at DispId 263. Both take the
        /// object as IDispatch, so the same managed reference can be handed to each.
        /// </summary>
        [DispId(125)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void addOnCreateHandle([In] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        
        /// <summary>
        /// setRegion and getRegion at DispId 212 both carry the region as IDispatch, so a region
        /// read from one form wrapper can be passed to another.
        /// </summary>
        [DispId(126)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void setRegion([In] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        
        [DispId(127)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void notifyPaletteChange();
        
        /// <summary>
        /// This setter is hidden like its getter getControlBox at DispId 150. The bool goes over as
        /// a COM boolean.
        /// </summary>
        [DispId(128)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        public virtual extern void setControlBox([In] bool Parameter0);
        
        [DispId(130)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern bool canSelect();
        
        [DispId(131)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern bool getCapture();
        
        /// <summary>
        /// The result is a VARIANT, not an IDispatch pointer, so it may arrive as an array or as
        /// some other variant type. The caller must test its runtime type before casting.
        /// getTabList, getOwnedForms and getMDIChildren return their results the same way.
        /// </summary>
        [DispId(132)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Struct)]
        public virtual extern object getControls();
        
        /// <summary>
        /// pointToClient takes and returns IDispatch objects rather than value types, so the point
        /// is sent as a COM object and the converted point comes back as a wrapper. pointToScreen,
        /// rectToClient and rectToScreen follow the same shape.
        /// </summary>
        [DispId(133)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object pointToClient([In] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        
        /// <summary>
        /// Although this is a setter, it returns a VARIANT as object. The first argument is
        /// required, while the second is optional and may be omitted as Type.Missing. Both are
        /// passed by reference and copied back after the call.
        /// </summary>
        [DispId(134)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Struct)]
        public virtual extern object setClientSize([In] [Out] [MarshalAs(UnmanagedType.Struct)] ref object Parameter0, [In] [Out] [Optional] [MarshalAs(UnmanagedType.Struct)] ref object Parameter1);
        
        /// <summary>
        /// getDialogResult and setDialogResult at DispId 219 exchange the same plain int, and the
        /// wrapper does not check its value in either direction.
        /// </summary>
        [DispId(135)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern int getDialogResult();
        
        [DispId(136)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object rectToClient([In] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        
        [DispId(137)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object getMDIClient();
        
        [DispId(138)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern bool getFocused();
        
        /// <summary>
        /// setBrush and getBrush at DispId 235 pass the brush as IDispatch in opposite directions.
        /// </summary>
        [DispId(139)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void setBrush([In] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        
        /// <summary>
        /// setActiveControl and getActiveControl at DispId 170 both use IDispatch, so a control
        /// obtained from getControl or getNextControl can be passed here directly.
        /// </summary>
        [DispId(140)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void setActiveControl([In] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        
        /// <summary>
        /// This setter is hidden, and getIsMDIContainer at DispId 196 reads the same flag back as a
        /// COM boolean.
        /// </summary>
        [DispId(141)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        public virtual extern void setIsMDIContainer([In] bool Parameter0);
        
        /// <summary>
        /// The first argument is an IDispatch control, followed by four bools passed by value by
        /// position. They have no names that tie them to a meaning, so swapping two of them still
        /// compiles and sends different flags to the COM object.
        /// </summary>
        [DispId(142)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern bool selectNextControl([In] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In] bool Parameter1, [In] bool Parameter2, [In] bool Parameter3, [In] bool Parameter4);
        
        /// <summary>
        /// Takes the owner as IDispatch, and getOwner at DispId 240 returns the same kind of
        /// pointer. The separate members addOwnedForm and removeOwnedForm manage ownership from the
        /// owner's side.
        /// </summary>
        [DispId(143)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void setOwner([In] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        
        [DispId(144)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        public virtual extern bool shouldPersistAutoScrollPosition();
        
        /// <summary>
        /// setWidth, setHeight, setLeft and setTop each send one int. setSize and setLocation send
        /// two ints in one call, so resizing with setWidth and then setHeight crosses into the COM
        /// object twice.
        /// </summary>
        [DispId(145)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void setWidth([In] int Parameter0);
        
        /// <summary>
        /// This hidden getter returns an IDispatch wrapper. setAutoScrollPosition at DispId 280
        /// takes the same kind of pointer, so the value can go back unchanged.
        /// </summary>
        [DispId(146)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object getAutoScrollPosition();
        
        /// <summary>
        /// getParentForm returns an IDispatch wrapper through a separate COM call from getParent
        /// and getForm; nothing on the managed side relates their results.
        /// </summary>
        [DispId(148)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object getParentForm();
        
        /// <summary>
        /// The hidden setAutoScale and getAutoScale at DispId 234 exchange the flag as a COM
        /// boolean.
        /// </summary>
        [DispId(149)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        public virtual extern void setAutoScale([In] bool Parameter0);
        
        [DispId(150)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        public virtual extern bool getControlBox();
        
        /// <summary>
        /// Takes a VARIANT by value with no Out flag. Unlike the ref VARIANT members, any change
        /// the COM side makes to it is never copied back to the caller. setNewControls at DispId
        /// 254 has the same shape.
        /// </summary>
        [DispId(151)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void setControls([In] [MarshalAs(UnmanagedType.Struct)] object Parameter0);
        
        /// <summary>
        /// The single VARIANT is required and passed by reference, so the caller's variable may
        /// hold a different value after the call. The result is a second VARIANT returned as
        /// object, while getAutoScaleBaseSize at DispId 215 returns IDispatch instead.
        /// </summary>
        [DispId(152)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Struct)]
        public virtual extern object setAutoScaleBaseSize([In] [Out] [MarshalAs(UnmanagedType.Struct)] ref object Parameter0);
        
        /// <summary>
        /// The first VARIANT is required and the second is optional. Both are copied back after the
        /// call, and getAutoScrollMargin at DispId 216 reads the value back as IDispatch.
        /// </summary>
        [DispId(153)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Struct)]
        public virtual extern object setAutoScrollMargin([In] [Out] [MarshalAs(UnmanagedType.Struct)] ref object Parameter0, [In] [Out] [Optional] [MarshalAs(UnmanagedType.Struct)] ref object Parameter1);
        
        /// <summary>
        /// Returns a COM boolean converted to bool, through a separate call from getCreated at
        /// DispId 231.
        /// </summary>
        [DispId(154)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern bool getHandleCreated();
        
        [DispId(155)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object getPaletteSource();
        
        /// <summary>
        /// getClientRect is visible and getClientSize below is hidden; both return IDispatch
        /// wrappers, each through its own COM call.
        /// </summary>
        [DispId(156)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object getClientRect();
        
        [DispId(157)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object getClientSize();
        
        /// <summary>
        /// Takes four VARIANTs by reference, of which only the first is required. A C# caller can
        /// omit the other three, and the compiler passes Type.Missing for each, so the COM object
        /// receives a missing marker rather than zero. setBounds at DispId 213 has the same shape.
        /// </summary>
        [DispId(158)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Struct)]
        public virtual extern object setDesktopBounds([In] [Out] [MarshalAs(UnmanagedType.Struct)] ref object Parameter0, [In] [Out] [Optional] [MarshalAs(UnmanagedType.Struct)] ref object Parameter1, [In] [Out] [Optional] [MarshalAs(UnmanagedType.Struct)] ref object Parameter2, [In] [Out] [Optional] [MarshalAs(UnmanagedType.Struct)] ref object Parameter3);
        
        /// <summary>
        /// The handle comes back as a plain 32-bit int rather than IntPtr, so it must be converted
        /// wherever an IntPtr is expected.
        /// </summary>
        [DispId(159)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern int getHandle();
        
        [DispId(161)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern int getHeight();
        
        /// <summary>
        /// The only argument is optional and passed by reference, so createGraphics() with no
        /// arguments is legal from C#. The result is a VARIANT, not an IDispatch pointer.
        /// </summary>
        [DispId(162)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Struct)]
        public virtual extern object createGraphics([In] [Out] [Optional] [MarshalAs(UnmanagedType.Struct)] ref object Parameter0);
        
        /// <summary>
        /// Takes the message as an IDispatch object, not as a struct, and returns a COM boolean
        /// converted to bool.
        /// </summary>
        [DispId(163)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern bool preProcessMessage([In] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        
        [DispId(164)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object getTopLevelControl();
        
        [DispId(165)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.BStr)]
        public virtual extern string toString();
        
        /// <summary>
        /// setControlIndex and getControlIndex at DispId 270 exchange one int by value, with no
        /// range check on the managed side.
        /// </summary>
        [DispId(166)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void setControlIndex([In] int Parameter0);
        
        /// <summary>
        /// invokeAsync and invoke at DispId 191 have the same shape: a required ref VARIANT, an
        /// optional ref VARIANT and a VARIANT result. The wrapper itself switches no threads; each
        /// member is a direct forward into the COM object.
        /// </summary>
        [DispId(167)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Struct)]
        public virtual extern object invokeAsync([In] [Out] [MarshalAs(UnmanagedType.Struct)] ref object Parameter0, [In] [Out] [Optional] [MarshalAs(UnmanagedType.Struct)] ref object Parameter1);
        
        [DispId(168)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern bool equals([In] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        
        [DispId(169)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object getMergedMenu();
        
        [DispId(170)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object getActiveControl();
        
        [DispId(171)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern bool getAcceptsChildren();
        
        /// <summary>
        /// getChildOf and contains at DispId 224 each take one IDispatch object and return a COM
        /// boolean converted to bool.
        /// </summary>
        [DispId(172)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern bool getChildOf([In] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        
        [DispId(173)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        public virtual extern int getBorderStyle();
        
        [DispId(174)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern int getTop();
        
        /// <summary>
        /// Both the key and the result travel as IDispatch, so the result is late-bound and may
        /// need a cast or reflection before use.
        /// </summary>
        [DispId(175)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object getService([In] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        
        [DispId(176)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object getForm();
        
        [DispId(177)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        public virtual extern object getIcon();
        
        [DispId(178)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern int getLeft();
        
        [DispId(179)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        public virtual extern object getMenu();
        
        /// <summary>
        /// The BSTR result is copied into a managed string by the marshaler, and a null BSTR
        /// arrives as null. setName at DispId 248 sends a string the other way as a BSTR.
        /// </summary>
        [DispId(180)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.BStr)]
        public virtual extern string getName();
        
        [DispId(181)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        public virtual extern object getCancelButton();
        
        /// <summary>
        /// This setter is hidden, and getShowInTaskbar at DispId 207 reads the flag back.
        /// </summary>
        [DispId(182)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        public virtual extern void setShowInTaskbar([In] bool Parameter0);
        
        [DispId(183)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        public virtual extern object getAcceptButton();
        
        [DispId(184)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object getDesktopBounds();
        
        /// <summary>
        /// getWindowState and setWindowState at DispId 200 use the same plain int, so a value read
        /// here can be written back unchanged.
        /// </summary>
        [DispId(186)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        public virtual extern int getWindowState();
        
        [DispId(187)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Struct)]
        public virtual extern object getTabList();
        
        /// <summary>
        /// The single argument is optional and passed by reference, so invalidate() with no
        /// arguments is legal. The VARIANT result is returned as object.
        /// </summary>
        [DispId(189)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Struct)]
        public virtual extern object invalidate([In] [Out] [Optional] [MarshalAs(UnmanagedType.Struct)] ref object Parameter0);
        
        /// <summary>
        /// The string argument is sent as a BSTR, and the result comes back as an IDispatch
        /// wrapper.
        /// </summary>
        [DispId(190)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object getResource([In] [MarshalAs(UnmanagedType.BStr)] string Parameter0);
        
        [DispId(191)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Struct)]
        public virtual extern object invoke([In] [Out] [MarshalAs(UnmanagedType.Struct)] ref object Parameter0, [In] [Out] [Optional] [MarshalAs(UnmanagedType.Struct)] ref object Parameter1);
        
        [DispId(192)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        public virtual extern void setBorderStyle([In] int Parameter0);
        
        /// <summary>
        /// Takes a starting control as IDispatch and one bool by value, and returns the chosen
        /// control as IDispatch. That result can be fed straight back in to walk further.
        /// </summary>
        [DispId(193)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object getNextControl([In] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In] bool Parameter1);
        
        [DispId(194)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern bool checkCloseDialog();
        
        [DispId(195)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object getActiveMDIChild();
        
        [DispId(196)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        public virtual extern bool getIsMDIContainer();
        
        [DispId(197)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void removeOwnedForm([In] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        
        [DispId(198)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void sendToBack();
        
        [DispId(199)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object getParent();
        
        [DispId(200)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        public virtual extern void setWindowState([In] int Parameter0);
        
        [DispId(201)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        public virtual extern void setKeyPreview([In] bool Parameter0);
        
        /// <summary>
        /// The first VARIANT is required and the second optional, and both are copied back.
        /// getDesktopLocation at DispId 272 reads the location back as IDispatch.
        /// </summary>
        [DispId(202)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Struct)]
        public virtual extern object setDesktopLocation([In] [Out] [MarshalAs(UnmanagedType.Struct)] ref object Parameter0, [In] [Out] [Optional] [MarshalAs(UnmanagedType.Struct)] ref object Parameter1);
        
        [DispId(203)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        public virtual extern bool shouldPersistBackColor();
        
        [DispId(204)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object getDisplayRect();
        
        [DispId(205)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        public virtual extern bool shouldPersistForeColor();
        
        /// <summary>
        /// Takes the drag data as IDispatch and an int by value, and returns an int. The wrapper
        /// gives neither int a meaning.
        /// </summary>
        [DispId(206)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern int doDragDrop([In] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In] int Parameter1);
        
        [DispId(207)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        public virtual extern bool getShowInTaskbar();
        
        [DispId(208)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object getMDIParent();
        
        [DispId(209)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void addOnDestroyHandle([In] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        
        [DispId(210)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void suspendLayout();
        
        /// <summary>
        /// getControl takes an int by value and returns IDispatch, and getControlCount at DispId
        /// 268 returns an int. The wrapper checks no bounds, so an index outside the count is
        /// passed through to the COM object as is.
        /// </summary>
        [DispId(211)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object getControl([In] int Parameter0);
        
        [DispId(212)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object getRegion();
        
        /// <summary>
        /// This member has the same four-VARIANT shape as setDesktopBounds: the first argument is
        /// required, the other three are optional, and all of them are passed by reference and
        /// copied back.
        /// </summary>
        [DispId(213)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Struct)]
        public virtual extern object setBounds([In] [Out] [MarshalAs(UnmanagedType.Struct)] ref object Parameter0, [In] [Out] [Optional] [MarshalAs(UnmanagedType.Struct)] ref object Parameter1, [In] [Out] [Optional] [MarshalAs(UnmanagedType.Struct)] ref object Parameter2, [In] [Out] [Optional] [MarshalAs(UnmanagedType.Struct)] ref object Parameter3);
        
        /// <summary>
        /// addOwnedForm and removeOwnedForm at DispId 197 each take the form as IDispatch, so the
        /// same reference can be passed to both.
        /// </summary>
        [DispId(214)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void addOwnedForm([In] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        
        [DispId(215)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        public virtual extern object getAutoScaleBaseSize();
        
        [DispId(216)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        public virtual extern object getAutoScrollMargin();
        
        [DispId(217)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern bool getIsMenuBarContainer();
        
        [DispId(218)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void notify();
        
        [DispId(219)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void setDialogResult([In] int Parameter0);
        
        [DispId(220)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object getChildAtPoint([In] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        
        /// <summary>
        /// The result is a VARIANT that may hold a collection or array. The caller must check its
        /// runtime type before casting.
        /// </summary>
        [DispId(221)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Struct)]
        public virtual extern object getMDIChildren();
        
        [DispId(222)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern bool getDesignMode();
        
        [DispId(224)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern bool contains([In] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        
        [DispId(225)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        public virtual extern bool getKeyPreview();
        
        [DispId(226)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Struct)]
        public virtual extern object getOwnedForms();
        
        [DispId(227)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object pointToScreen([In] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        
        /// <summary>
        /// The single argument is optional and passed by reference, so performLayout() with no
        /// arguments is legal; the result is a VARIANT.
        /// </summary>
        [DispId(228)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Struct)]
        public virtual extern object performLayout([In] [Out] [Optional] [MarshalAs(UnmanagedType.Struct)] ref object Parameter0);
        
        [DispId(229)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object rectToScreen([In] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        
        [DispId(230)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object getPalette();
        
        [DispId(231)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern bool getCreated();
        
        [DispId(232)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object getContainer();
        
        /// <summary>
        /// setComponentSite and getComponentSite at DispId 269 pass the site as IDispatch in
        /// opposite directions.
        /// </summary>
        [DispId(233)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void setComponentSite([In] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        
        [DispId(234)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        public virtual extern bool getAutoScale();
        
        [DispId(235)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object getBrush();
        
        /// <summary>
        /// Both coordinates travel as ints by value in one COM call. The wrapper does not also
        /// update any bounds held on the managed side, because it holds none.
        /// </summary>
        [DispId(236)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void setLocation([In] int Parameter0, [In] int Parameter1);
        
        [DispId(237)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object getClass();
        
        [DispId(238)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern bool getModal();
        
        [DispId(239)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern bool getTopLevel();
        
        [DispId(240)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object getOwner();
        
        [DispId(241)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern int getRight();
        
        [DispId(242)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        public virtual extern bool shouldPersistFont();
        
        [DispId(243)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern int getWidth();
        
        [DispId(244)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        public virtual extern void setTopMost([In] bool Parameter0);
        
        [DispId(245)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        public virtual extern void setIcon([In] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        
        [DispId(246)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void setLeft([In] int Parameter0);
        
        [DispId(247)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        public virtual extern void setMenu([In] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        
        [DispId(248)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void setName([In] [MarshalAs(UnmanagedType.BStr)] string Parameter0);
        
        /// <summary>
        /// Sends the two ints in one call, whereas setWidth and setHeight send them in two.
        /// </summary>
        [DispId(249)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void setSize([In] int Parameter0, [In] int Parameter1);
        
        /// <summary>
        /// Takes the object to remove as IDispatch, matching add at DispId 100. The same reference
        /// can be passed to both.
        /// </summary>
        [DispId(250)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void remove([In] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        
        [DispId(251)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        public virtual extern bool getMinimizeBox();
        
        [DispId(252)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void notifyAll();
        
        [DispId(253)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void componentChanged();
        
        [DispId(254)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void setNewControls([In] [MarshalAs(UnmanagedType.Struct)] object Parameter0);
        
        [DispId(255)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void select();
        
        [DispId(256)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void setTop([In] int Parameter0);
        
        [DispId(257)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern bool getInvokeRequired();
        
        [DispId(258)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void setTopLevel([In] bool Parameter0);
        
        [DispId(259)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void setHeight([In] int Parameter0);
        
        /// <summary>
        /// The optional owner argument is a VARIANT passed by reference, and the result is a
        /// VARIANT returned as object. getDialogResult returns a plain int through a separate call.
        /// </summary>
        [DispId(260)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Struct)]
        public virtual extern object showDialog([In] [Out] [Optional] [MarshalAs(UnmanagedType.Struct)] ref object Parameter0);
        
        /// <summary>
        /// The int is passed by value and is not checked on the managed side.
        /// </summary>
        [DispId(261)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void layoutMDI([In] int Parameter0);
        
        [DispId(262)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        public virtual extern bool getMaximizeBox();
        
        [DispId(263)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void removeOnCreateHandle([In] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        
        [DispId(264)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        public virtual extern void setMinimizeBox([In] bool Parameter0);
        
        [DispId(265)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void update();
        
        [DispId(266)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        public virtual extern void setAutoScroll([In] bool Parameter0);
        
        [DispId(267)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void removeOnDispose([In] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        
        [DispId(268)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern int getControlCount();
        
        [DispId(269)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object getComponentSite();
        
        [DispId(270)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern int getControlIndex();
        
        /// <summary>
        /// setCancelButton and setAcceptButton at DispId 273 are hidden and take IDispatch
        /// controls. getCancelButton and getAcceptButton return the same kind of pointer.
        /// </summary>
        [DispId(271)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        public virtual extern void setCancelButton([In] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        
        [DispId(272)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object getDesktopLocation();
        
        [DispId(273)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        public virtual extern void setAcceptButton([In] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        
        [DispId(274)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        public virtual extern void resetFont();
        
        [DispId(275)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        public virtual extern void setMaximizeBox([In] bool Parameter0);
        
        [DispId(276)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        public virtual extern void setStartPosition([In] int Parameter0);
        
        [DispId(277)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        public virtual extern bool getTopMost();
        
        [DispId(278)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        public virtual extern void setHelpButton([In] bool Parameter0);
        
        [DispId(279)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern bool canFocus();
        
        [DispId(280)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        public virtual extern void setAutoScrollPosition([In] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        
        [DispId(281)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        public virtual extern void resetBackColor();
        
        [DispId(282)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        public virtual extern int getPaletteMode();
        
        [DispId(283)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern bool getDisposing();
        
        /// <summary>
        /// The lowercase dispose is a COM member, not IDisposable.Dispose, and this class declares
        /// no Dispose method, so a using statement cannot target it. Releasing the runtime callable
        /// wrapper, for example with Marshal.ReleaseComObject, is a separate step from calling this
        /// member.
        /// </summary>
        [DispId(284)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void dispose();
        
        /// <summary>
        /// addOnDispose and removeOnDispose at DispId 267 take the object as IDispatch, so the same
        /// reference can be passed to each.
        /// </summary>
        [DispId(285)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void addOnDispose([In] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        
        [DispId(286)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void createControl();
        
        [DispId(287)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        public virtual extern bool getAutoScroll();
        
        /// <summary>
        /// setCapture sends a bool, and getCapture at DispId 131 reads one back as a COM boolean
        /// converted to bool.
        /// </summary>
        [DispId(288)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void setCapture([In] bool Parameter0);
        
        [DispId(289)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void removeOnDestroyHandle([In] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        
        /// <summary>
        /// bringToFront and sendToBack at DispId 198 take no arguments and return nothing.
        /// </summary>
        [DispId(290)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void bringToFront();
        
        /// <summary>
        /// Takes a single IDispatch argument and returns nothing; like every member here, it
        /// forwards straight into the COM object by its DispId.
        /// </summary>
        [DispId(291)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void timeTriggered([In] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0);

        // The events of _AdvancedFilterEvents, advised through _AdvancedFilterEvents_EventProvider.
        public virtual extern event _AdvancedFilterEvents_clickEventHandler click;
        public virtual extern event _AdvancedFilterEvents_helpEventHandler help;
        public virtual extern event _AdvancedFilterEvents_moveEventHandler move;
        public virtual extern event _AdvancedFilterEvents_keyUpEventHandler keyUp;
        public virtual extern event _AdvancedFilterEvents_paintEventHandler paint;
        public virtual extern event _AdvancedFilterEvents_keyDownEventHandler keyDown;
        public virtual extern event _AdvancedFilterEvents_doubleClickEventHandler doubleClick;
        public virtual extern event _AdvancedFilterEvents_layoutEventHandler layout;
        public virtual extern event _AdvancedFilterEvents_mouseDownEventHandler mouseDown;
        public virtual extern event _AdvancedFilterEvents_mouseMoveEventHandler mouseMove;
        public virtual extern event _AdvancedFilterEvents_keyPressEventHandler keyPress;
        public virtual extern event _AdvancedFilterEvents_resizeEventHandler resize;
        public virtual extern event _AdvancedFilterEvents_mouseEnterEventHandler mouseEnter;
        public virtual extern event _AdvancedFilterEvents_mouseLeaveEventHandler mouseLeave;
        public virtual extern event _AdvancedFilterEvents_mouseWheelEventHandler mouseWheel;
        public virtual extern event _AdvancedFilterEvents_mouseUpEventHandler mouseUp;
    }
}
