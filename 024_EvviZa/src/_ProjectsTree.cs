/*
 * Declares the late-bound COM contract through which managed code drives a project-tree window
 * object that lives outside the runtime. Each call becomes an IDispatch::Invoke carrying the
 * member's DispId, so binding depends on those numbers and not on method names or declaration
 * order. Arguments and results cross as VARIANTs: IDispatch pointers for objects, BSTRs for
 * strings, VT_I4 for ints, VARIANT_BOOL for flags, and by-reference VARIANTs for the members with
 * optional arguments. A caller casts a COM object to this interface, which queries for the GUID
 * below, and then mixes window calls (bounds, owner, controls, dialogs) with the tree calls (user,
 * current project, filling, expanding, reading project XML). Object results come back as
 * runtime-callable wrappers that the caller holds until they are collected or released.
 */
namespace EvviZa
{
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;
    

    /// <summary>
    /// ComImport means the runtime supplies no body for any member, and InternalCall marks each
    /// method as having none in managed code; every call goes to the COM object behind the wrapper.
    /// The GUID is the interface identifier requested when a COM object is cast to this type, so
    /// the cast throws InvalidCastException if the object does not answer that query, and changing
    /// the GUID breaks every such cast. InterfaceIsIDispatch turns each call into an
    /// IDispatch::Invoke with the member's DispId rather than a vtable call.
    /// </summary>
    [ComImportAttribute()]
    [GuidAttribute("607D372E-44E7-4823-AAC4-1174CB9AD19B")]
    [TypeLibTypeAttribute(TypeLibTypeFlags.FDispatchable)]
    [InterfaceTypeAttribute(ComInterfaceType.InterfaceIsIDispatch)]
    public interface _ProjectsTree
    {
        
        /// <summary>
        /// The DispIds in this interface are the real binding keys: renaming a method changes
        /// nothing, but changing or swapping a number silently sends calls to a different member of
        /// the window. The argument crosses as an IDispatch pointer; a managed object passed here
        /// reaches the window through its COM-callable wrapper.
        /// </summary>
        [DispIdAttribute(100)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void add([InAttribute()] [MarshalAsAttribute(UnmanagedType.IDispatch)] object Parameter0);
        
        /// <summary>
        /// Takes no arguments and returns nothing, so the window's DispId 102 is chosen by number
        /// alone; show (103) is a separate DispId, not a flag on this one.
        /// </summary>
        [DispIdAttribute(102)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void hide();
        
        [DispIdAttribute(103)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void show();
        
        /// <summary>
        /// Both arguments are optional by-reference VARIANTs. C# may omit them, and each omitted
        /// one is sent as Type.Missing, which the window receives as a parameter-not-found marker.
        /// Because they are by reference, the window may overwrite either value and the caller sees
        /// the new contents after return. The result is a VARIANT whose managed type is set at
        /// runtime, so check it before casting.
        /// </summary>
        [DispIdAttribute(105)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAsAttribute(UnmanagedType.Struct)]
        object wait([InAttribute(), OutAttribute(), OptionalAttribute()] [MarshalAsAttribute(UnmanagedType.Struct)] ref object Parameter0, [InAttribute(), OutAttribute(), OptionalAttribute()] [MarshalAsAttribute(UnmanagedType.Struct)] ref object Parameter1);
        
        /// <summary>
        /// All three arguments and the result are 32-bit integers sent as VT_I4 in this order. The
        /// window reads arguments by position, so the parameter names carry no meaning, and
        /// swapping two ints compiles without complaint.
        /// </summary>
        [DispIdAttribute(106)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        int sendMessage([InAttribute()] int Parameter0, [InAttribute()] int Parameter1, [InAttribute()] int Parameter2);
        
        /// <summary>
        /// The window answers with a VARIANT_BOOL, which the marshaler converts to a managed bool,
        /// so callers never see the raw -1 or 0.
        /// </summary>
        [DispIdAttribute(107)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        bool getRecreatingHandle();
        
        [DispIdAttribute(108)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        bool getIsMDIChild();
        
        /// <summary>
        /// FHidden only hides this member from type-library browsers and tools; it keeps its DispId
        /// and is called from here like any other member. The same holds for every hidden member
        /// further down.
        /// </summary>
        [DispIdAttribute(109)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [TypeLibFuncAttribute(TypeLibFuncFlags.FHidden)]
        bool getHelpButton();
        
        /// <summary>
        /// The int passes through unchanged as VT_I4; this contract names no values for it, so
        /// nothing on the managed side limits its range.
        /// </summary>
        [DispIdAttribute(110)]
        [TypeLibFuncAttribute(TypeLibFuncFlags.FHidden)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void setPaletteMode([InAttribute()] int Parameter0);
        
        /// <summary>
        /// setParent (112), setMDIParent (120) and setOwner (144) all take one IDispatch but reach
        /// separate DispIds, so using one in place of another compiles and still calls a different
        /// member.
        /// </summary>
        [DispIdAttribute(112)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void setParent([InAttribute()] [MarshalAsAttribute(UnmanagedType.IDispatch)] object Parameter0);
        
        [DispIdAttribute(113)]
        [TypeLibFuncAttribute(TypeLibFuncFlags.FHidden)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void resetForeColor();
        
        /// <summary>
        /// close (114) and dispose (293) are dispatched calls like any other; neither one releases
        /// the runtime-callable wrapper, which stays alive until it is collected or passed to
        /// Marshal.ReleaseComObject.
        /// </summary>
        [DispIdAttribute(114)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void close();
        
        /// <summary>
        /// The bool result is the window's own answer, converted from VARIANT_BOOL; getFocused
        /// (139) is a separate query with its own DispId.
        /// </summary>
        [DispIdAttribute(115)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        bool focus();
        
        /// <summary>
        /// The returned IDispatch is wrapped in a runtime-callable wrapper, and the COM reference
        /// it holds lasts until that wrapper is collected or released with
        /// Marshal.ReleaseComObject.
        /// </summary>
        [DispIdAttribute(116)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAsAttribute(UnmanagedType.IDispatch)]
        object createWindowGraphics();
        
        /// <summary>
        /// The managed string is copied into a BSTR for the duration of the call and freed by the
        /// marshaler afterwards; under COM rules the window must copy the text if it keeps it.
        /// </summary>
        [DispIdAttribute(117)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void setCurrentProject([InAttribute()] [MarshalAsAttribute(UnmanagedType.BStr)] string Parameter0);
        
        /// <summary>
        /// Returns a plain int with no named values in this contract; setStartPosition (285) sends
        /// an int back through a different DispId.
        /// </summary>
        [DispIdAttribute(118)]
        [TypeLibFuncAttribute(TypeLibFuncFlags.FHidden)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        int getStartPosition();
        
        /// <summary>
        /// Here the first by-reference VARIANT is required and only the second is optional. For
        /// example, a call that supplies one value sends two arguments, that value and a
        /// Type.Missing marker, and either may come back changed after the call.
        /// </summary>
        [DispIdAttribute(119)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAsAttribute(UnmanagedType.Struct)]
        object scale([InAttribute(), OutAttribute()] [MarshalAsAttribute(UnmanagedType.Struct)] ref object Parameter0, [InAttribute(), OutAttribute(), OptionalAttribute()] [MarshalAsAttribute(UnmanagedType.Struct)] ref object Parameter1);
        
        /// <summary>
        /// Sends one IDispatch; getMDIParent (213) reads the value back through its own DispId, so
        /// a set followed by a get makes two separate round trips.
        /// </summary>
        [DispIdAttribute(120)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void setMDIParent([InAttribute()] [MarshalAsAttribute(UnmanagedType.IDispatch)] object Parameter0);
        
        /// <summary>
        /// getBottom, getTop (178), getLeft (183), getRight (248), getWidth (250) and getHeight
        /// (164) each return one int in its own call. Reading several in sequence is not atomic, so
        /// a window moved between calls can yield a mixed set of edges.
        /// </summary>
        [DispIdAttribute(121)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        int getBottom();
        
        /// <summary>
        /// Unlike the int getters, the bounds come back as one IDispatch object in a single call;
        /// its members are reachable only late-bound, for example through dynamic on the wrapper.
        /// </summary>
        [DispIdAttribute(122)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAsAttribute(UnmanagedType.IDispatch)]
        object getBounds();
        
        [DispIdAttribute(123)]
        [TypeLibFuncAttribute(TypeLibFuncFlags.FHidden)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void setPaletteSource([InAttribute()] [MarshalAsAttribute(UnmanagedType.IDispatch)] object Parameter0);
        
        [DispIdAttribute(124)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void resumeLayout();
        
        /// <summary>
        /// Dispatched to DispId 125 and computed by the window; GetHashCode on the wrapper is a
        /// separate managed result and need not match it.
        /// </summary>
        [DispIdAttribute(125)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        int hashCode();
        
        /// <summary>
        /// addOnCreateHandle (126) matches removeOnCreateHandle (272) by name, as
        /// addOnDestroyHandle (214) does removeOnDestroyHandle (300) and addOnDispose (295) does
        /// removeOnDispose (276). A managed object has a single COM-callable wrapper, so passing
        /// the same object to the add and the remove call hands the window the same IDispatch
        /// pointer both times.
        /// </summary>
        [DispIdAttribute(126)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void addOnCreateHandle([InAttribute()] [MarshalAsAttribute(UnmanagedType.IDispatch)] object Parameter0);
        
        /// <summary>
        /// One IDispatch in; getRegion (217) returns an IDispatch through a different DispId,
        /// wrapped as a new runtime-callable wrapper on the managed side.
        /// </summary>
        [DispIdAttribute(127)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void setRegion([InAttribute()] [MarshalAsAttribute(UnmanagedType.IDispatch)] object Parameter0);
        
        [DispIdAttribute(128)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void notifyPaletteChange();
        
        /// <summary>
        /// The bool is sent as a VARIANT_BOOL, true as -1 and false as 0; getControlBox (152) reads
        /// it back.
        /// </summary>
        [DispIdAttribute(129)]
        [TypeLibFuncAttribute(TypeLibFuncFlags.FHidden)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void setControlBox([InAttribute()] bool Parameter0);
        
        /// <summary>
        /// canSelect (131) and canFocus (288) are separate queries with separate DispIds; each
        /// returns the window's own VARIANT_BOOL converted to bool.
        /// </summary>
        [DispIdAttribute(131)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        bool canSelect();
        
        [DispIdAttribute(132)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        bool getCapture();
        
        /// <summary>
        /// The result is a VARIANT, so its managed type follows its VARIANT type at runtime: a
        /// SAFEARRAY arrives as a managed array, an object as a wrapper, an empty VARIANT as null.
        /// Check the type before casting; setControls (153) and setNewControls (263) send values
        /// the other way in the same form.
        /// </summary>
        [DispIdAttribute(133)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAsAttribute(UnmanagedType.Struct)]
        object getControls();
        
        /// <summary>
        /// pointToClient, pointToScreen (233), rectToClient (137) and rectToScreen (236) each take
        /// one In-only IDispatch and return another, so the converted value arrives only as the
        /// return value and the argument variable is never replaced.
        /// </summary>
        [DispIdAttribute(134)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAsAttribute(UnmanagedType.IDispatch)]
        object pointToClient([InAttribute()] [MarshalAsAttribute(UnmanagedType.IDispatch)] object Parameter0);
        
        /// <summary>
        /// Same shape as scale: the first by-reference VARIANT is required, the second optional,
        /// and the VARIANT result must be type-checked before use.
        /// </summary>
        [DispIdAttribute(135)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAsAttribute(UnmanagedType.Struct)]
        object setClientSize([InAttribute(), OutAttribute()] [MarshalAsAttribute(UnmanagedType.Struct)] ref object Parameter0, [InAttribute(), OutAttribute(), OptionalAttribute()] [MarshalAsAttribute(UnmanagedType.Struct)] ref object Parameter1);
        
        /// <summary>
        /// Returns a plain int with no named values here; setDialogResult (224) sends one back
        /// through its own DispId.
        /// </summary>
        [DispIdAttribute(136)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        int getDialogResult();
        
        [DispIdAttribute(137)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAsAttribute(UnmanagedType.IDispatch)]
        object rectToClient([InAttribute()] [MarshalAsAttribute(UnmanagedType.IDispatch)] object Parameter0);
        
        /// <summary>
        /// Returns the window's answer as an IDispatch wrapper; a null pointer from the window
        /// becomes null in C#.
        /// </summary>
        [DispIdAttribute(138)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAsAttribute(UnmanagedType.IDispatch)]
        object getMDIClient();
        
        [DispIdAttribute(139)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        bool getFocused();
        
        /// <summary>
        /// setBrush (140) and getBrush (242) use separate DispIds, so a get after a set is a second
        /// round trip whose result is whatever the window then returns.
        /// </summary>
        [DispIdAttribute(140)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void setBrush([InAttribute()] [MarshalAsAttribute(UnmanagedType.IDispatch)] object Parameter0);
        
        /// <summary>
        /// Sends one IDispatch; getActiveControl (174) reads back through its own DispId and
        /// returns a new wrapper.
        /// </summary>
        [DispIdAttribute(141)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void setActiveControl([InAttribute()] [MarshalAsAttribute(UnmanagedType.IDispatch)] object Parameter0);
        
        [DispIdAttribute(142)]
        [TypeLibFuncAttribute(TypeLibFuncFlags.FHidden)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void setIsMDIContainer([InAttribute()] bool Parameter0);
        
        /// <summary>
        /// The five arguments are positional: one IDispatch followed by four bools, each sent as a
        /// VARIANT_BOOL. All four flags share a type, so reordering them in a call compiles and
        /// changes which flag the window sees in each position.
        /// </summary>
        [DispIdAttribute(143)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        bool selectNextControl([InAttribute()] [MarshalAsAttribute(UnmanagedType.IDispatch)] object Parameter0, [InAttribute()] bool Parameter1, [InAttribute()] bool Parameter2, [InAttribute()] bool Parameter3, [InAttribute()] bool Parameter4);
        
        /// <summary>
        /// Sends one IDispatch through DispId 144; getOwner (247) reads back separately, and
        /// addOwnedForm (219) and removeOwnedForm (202) use their own numbers.
        /// </summary>
        [DispIdAttribute(144)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void setOwner([InAttribute()] [MarshalAsAttribute(UnmanagedType.IDispatch)] object Parameter0);
        
        [DispIdAttribute(145)]
        [TypeLibFuncAttribute(TypeLibFuncFlags.FHidden)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        bool shouldPersistAutoScrollPosition();
        
        /// <summary>
        /// The title is copied into a BSTR for the call only; no getter for it is declared in this
        /// interface.
        /// </summary>
        [DispIdAttribute(146)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void setTitle([InAttribute()] [MarshalAsAttribute(UnmanagedType.BStr)] string Parameter0);
        
        /// <summary>
        /// setWidth (147), setHeight (268), setLeft (254) and setTop (265) each send one int, so
        /// changing two of them takes two calls; setSize (257) and setLocation (243) send a pair in
        /// one call.
        /// </summary>
        [DispIdAttribute(147)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void setWidth([InAttribute()] int Parameter0);
        
        [DispIdAttribute(148)]
        [TypeLibFuncAttribute(TypeLibFuncFlags.FHidden)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAsAttribute(UnmanagedType.IDispatch)]
        object getAutoScrollPosition();
        
        /// <summary>
        /// Returns an IDispatch wrapper from DispId 150; getForm (181) and getTopLevelControl (167)
        /// are separate members and may return different objects.
        /// </summary>
        [DispIdAttribute(150)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAsAttribute(UnmanagedType.IDispatch)]
        object getParentForm();
        
        [DispIdAttribute(151)]
        [TypeLibFuncAttribute(TypeLibFuncFlags.FHidden)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void setAutoScale([InAttribute()] bool Parameter0);
        
        [DispIdAttribute(152)]
        [TypeLibFuncAttribute(TypeLibFuncFlags.FHidden)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        bool getControlBox();
        
        /// <summary>
        /// The argument is a VARIANT by value, not by reference: a managed object[] crosses as a
        /// SAFEARRAY of VARIANTs, and the caller's variable is never replaced by the call.
        /// </summary>
        [DispIdAttribute(153)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void setControls([InAttribute()] [MarshalAsAttribute(UnmanagedType.Struct)] object Parameter0);
        
        /// <summary>
        /// One required by-reference VARIANT and a VARIANT result; the window may overwrite the
        /// argument, and the caller sees the change after return.
        /// </summary>
        [DispIdAttribute(154)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAsAttribute(UnmanagedType.Struct)]
        object setAutoScaleBaseSize([InAttribute(), OutAttribute()] [MarshalAsAttribute(UnmanagedType.Struct)] ref object Parameter0);
        
        /// <summary>
        /// Same shape as scale: one required and one optional by-reference VARIANT, the optional
        /// one sent as Type.Missing when left out.
        /// </summary>
        [DispIdAttribute(155)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAsAttribute(UnmanagedType.Struct)]
        object setAutoScrollMargin([InAttribute(), OutAttribute()] [MarshalAsAttribute(UnmanagedType.Struct)] ref object Parameter0, [InAttribute(), OutAttribute(), OptionalAttribute()] [MarshalAsAttribute(UnmanagedType.Struct)] ref object Parameter1);
        
        /// <summary>
        /// populateTree (156), populateTreeSynchronously (234) and
        /// populateDBWorksXmlTreeSynchronously (168) take no arguments and return nothing, so this
        /// contract carries no completion signal for any of them; a later getProjectsXml (296)
        /// returns whatever the window holds at that moment.
        /// </summary>
        [DispIdAttribute(156)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void populateTree();
        
        /// <summary>
        /// getHandleCreated (157) and getCreated (238) are separate DispIds, each returning its own
        /// VARIANT_BOOL converted to bool.
        /// </summary>
        [DispIdAttribute(157)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        bool getHandleCreated();
        
        [DispIdAttribute(158)]
        [TypeLibFuncAttribute(TypeLibFuncFlags.FHidden)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAsAttribute(UnmanagedType.IDispatch)]
        object getPaletteSource();
        
        [DispIdAttribute(159)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAsAttribute(UnmanagedType.IDispatch)]
        object getClientRect();
        
        [DispIdAttribute(160)]
        [TypeLibFuncAttribute(TypeLibFuncFlags.FHidden)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAsAttribute(UnmanagedType.IDispatch)]
        object getClientSize();
        
        /// <summary>
        /// Four by-reference VARIANTs, only the first required. A call that supplies two values,
        /// say x and y, sends those two followed by two Type.Missing markers for the last
        /// positions; setBounds (218) has the same shape.
        /// </summary>
        [DispIdAttribute(161)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAsAttribute(UnmanagedType.Struct)]
        object setDesktopBounds([InAttribute(), OutAttribute()] [MarshalAsAttribute(UnmanagedType.Struct)] ref object Parameter0, [InAttribute(), OutAttribute(), OptionalAttribute()] [MarshalAsAttribute(UnmanagedType.Struct)] ref object Parameter1, [InAttribute(), OutAttribute(), OptionalAttribute()] [MarshalAsAttribute(UnmanagedType.Struct)] ref object Parameter2, [InAttribute(), OutAttribute(), OptionalAttribute()] [MarshalAsAttribute(UnmanagedType.Struct)] ref object Parameter3);
        
        /// <summary>
        /// Returned as a plain 32-bit int; wrap it with new IntPtr(value) where an API expects a
        /// handle type.
        /// </summary>
        [DispIdAttribute(162)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        int getHandle();
        
        [DispIdAttribute(164)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        int getHeight();
        
        /// <summary>
        /// One optional by-reference VARIANT; omitted, it is sent as Type.Missing, and the VARIANT
        /// result must be type-checked before casting.
        /// </summary>
        [DispIdAttribute(165)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAsAttribute(UnmanagedType.Struct)]
        object createGraphics([InAttribute(), OutAttribute(), OptionalAttribute()] [MarshalAsAttribute(UnmanagedType.Struct)] ref object Parameter0);
        
        /// <summary>
        /// Takes one IDispatch and returns a bool; the message object must be something the window
        /// can read through IDispatch.
        /// </summary>
        [DispIdAttribute(166)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        bool preProcessMessage([InAttribute()] [MarshalAsAttribute(UnmanagedType.IDispatch)] object Parameter0);
        
        [DispIdAttribute(167)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAsAttribute(UnmanagedType.IDispatch)]
        object getTopLevelControl();
        
        [DispIdAttribute(168)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void populateDBWorksXmlTreeSynchronously();
        
        /// <summary>
        /// Dispatched to DispId 169; ToString on the wrapper is a different, managed call that does
        /// not reach the window. The returned BSTR is converted to a managed string and freed by
        /// the marshaler.
        /// </summary>
        [DispIdAttribute(169)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAsAttribute(UnmanagedType.BStr)]
        string toString();
        
        /// <summary>
        /// Sends one int; getControlIndex (279) reads back through a separate DispId.
        /// </summary>
        [DispIdAttribute(170)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void setControlIndex([InAttribute()] int Parameter0);
        
        /// <summary>
        /// One required and one optional by-reference VARIANT; like every member here, the call
        /// returns to the caller only after the window's Invoke returns.
        /// </summary>
        [DispIdAttribute(171)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAsAttribute(UnmanagedType.Struct)]
        object invokeAsync([InAttribute(), OutAttribute()] [MarshalAsAttribute(UnmanagedType.Struct)] ref object Parameter0, [InAttribute(), OutAttribute(), OptionalAttribute()] [MarshalAsAttribute(UnmanagedType.Struct)] ref object Parameter1);
        
        /// <summary>
        /// Dispatched to DispId 172 and decided by the window; Equals on the wrapper and the ==
        /// operator compare managed references instead.
        /// </summary>
        [DispIdAttribute(172)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        bool equals([InAttribute()] [MarshalAsAttribute(UnmanagedType.IDispatch)] object Parameter0);
        
        [DispIdAttribute(173)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAsAttribute(UnmanagedType.IDispatch)]
        object getMergedMenu();
        
        [DispIdAttribute(174)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAsAttribute(UnmanagedType.IDispatch)]
        object getActiveControl();
        
        /// <summary>
        /// Returns the window's VARIANT_BOOL converted to bool; getChildOf (176) differs by taking
        /// an IDispatch to test against.
        /// </summary>
        [DispIdAttribute(175)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        bool getAcceptsChildren();
        
        [DispIdAttribute(176)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        bool getChildOf([InAttribute()] [MarshalAsAttribute(UnmanagedType.IDispatch)] object Parameter0);
        
        [DispIdAttribute(177)]
        [TypeLibFuncAttribute(TypeLibFuncFlags.FHidden)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        int getBorderStyle();
        
        [DispIdAttribute(178)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        int getTop();
        
        /// <summary>
        /// The flag crosses as a VARIANT_BOOL; this interface declares no getter for it, so the
        /// caller cannot read the current setting back through this contract.
        /// </summary>
        [DispIdAttribute(179)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void showReleasedProjects([InAttribute()] bool Parameter0);
        
        /// <summary>
        /// Both the request and the answer are IDispatch objects; a null result arrives as null in
        /// C#.
        /// </summary>
        [DispIdAttribute(180)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAsAttribute(UnmanagedType.IDispatch)]
        object getService([InAttribute()] [MarshalAsAttribute(UnmanagedType.IDispatch)] object Parameter0);
        
        [DispIdAttribute(181)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAsAttribute(UnmanagedType.IDispatch)]
        object getForm();
        
        [DispIdAttribute(182)]
        [TypeLibFuncAttribute(TypeLibFuncFlags.FHidden)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAsAttribute(UnmanagedType.IDispatch)]
        object getIcon();
        
        [DispIdAttribute(183)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        int getLeft();

        [DispIdAttribute(184)]
        [TypeLibFuncAttribute(TypeLibFuncFlags.FHidden)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAsAttribute(UnmanagedType.IDispatch)]
        object getMenu();

        /// <summary>
        /// Returns the name as a managed string converted from a BSTR; setName (256) sends one
        /// through its own DispId.
        /// </summary>
        [DispIdAttribute(185)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAsAttribute(UnmanagedType.BStr)]
        string getName();

        [DispIdAttribute(186)]
        [TypeLibFuncAttribute(TypeLibFuncFlags.FHidden)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAsAttribute(UnmanagedType.IDispatch)]
        object getCancelButton();
        
        [DispIdAttribute(187)]
        [TypeLibFuncAttribute(TypeLibFuncFlags.FHidden)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void setShowInTaskbar([InAttribute()] bool Parameter0);
        
        [DispIdAttribute(188)]
        [TypeLibFuncAttribute(TypeLibFuncFlags.FHidden)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAsAttribute(UnmanagedType.IDispatch)]
        object getAcceptButton();
        
        /// <summary>
        /// Returns an IDispatch wrapper; getDesktopLocation (281) and getBounds (122) are separate
        /// DispIds answering separately.
        /// </summary>
        [DispIdAttribute(189)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAsAttribute(UnmanagedType.IDispatch)]
        object getDesktopBounds();
        
        [DispIdAttribute(191)]
        [TypeLibFuncAttribute(TypeLibFuncFlags.FHidden)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        int getWindowState();
        
        /// <summary>
        /// Returns a VARIANT whose managed type is fixed at runtime, in the same way as
        /// getControls.
        /// </summary>
        [DispIdAttribute(192)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAsAttribute(UnmanagedType.Struct)]
        object getTabList();
        
        /// <summary>
        /// One optional by-reference VARIANT; calling with no argument sends Type.Missing in its
        /// place.
        /// </summary>
        [DispIdAttribute(194)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAsAttribute(UnmanagedType.Struct)]
        object invalidate([InAttribute(), OutAttribute(), OptionalAttribute()] [MarshalAsAttribute(UnmanagedType.Struct)] ref object Parameter0);
        
        /// <summary>
        /// The string key is copied into a BSTR, and the result comes back as an IDispatch wrapper,
        /// null when the window returns a null pointer.
        /// </summary>
        [DispIdAttribute(195)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAsAttribute(UnmanagedType.IDispatch)]
        object getResource([InAttribute()] [MarshalAsAttribute(UnmanagedType.BStr)] string Parameter0);
        
        /// <summary>
        /// Same shape as invokeAsync (171). This is a call to DispId 196 and is unrelated to
        /// IDispatch::Invoke itself, which carries every call in this interface.
        /// </summary>
        [DispIdAttribute(196)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAsAttribute(UnmanagedType.Struct)]
        object invoke([InAttribute(), OutAttribute()] [MarshalAsAttribute(UnmanagedType.Struct)] ref object Parameter0, [InAttribute(), OutAttribute(), OptionalAttribute()] [MarshalAsAttribute(UnmanagedType.Struct)] ref object Parameter1);
        
        [DispIdAttribute(197)]
        [TypeLibFuncAttribute(TypeLibFuncFlags.FHidden)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void setBorderStyle([InAttribute()] int Parameter0);
        
        /// <summary>
        /// One IDispatch and one bool, in that order; the result is a new IDispatch wrapper.
        /// </summary>
        [DispIdAttribute(198)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAsAttribute(UnmanagedType.IDispatch)]
        object getNextControl([InAttribute()] [MarshalAsAttribute(UnmanagedType.IDispatch)] object Parameter0, [InAttribute()] bool Parameter1);
        
        /// <summary>
        /// Returns the window's VARIANT_BOOL converted to bool.
        /// </summary>
        [DispIdAttribute(199)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        bool checkCloseDialog();
        
        [DispIdAttribute(200)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAsAttribute(UnmanagedType.IDispatch)]
        object getActiveMDIChild();
        
        [DispIdAttribute(201)]
        [TypeLibFuncAttribute(TypeLibFuncFlags.FHidden)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        bool getIsMDIContainer();
        
        /// <summary>
        /// Sends one IDispatch; a managed object passed here and to addOwnedForm (219) arrives as
        /// the same COM-callable wrapper both times.
        /// </summary>
        [DispIdAttribute(202)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void removeOwnedForm([InAttribute()] [MarshalAsAttribute(UnmanagedType.IDispatch)] object Parameter0);
        
        [DispIdAttribute(203)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void sendToBack();
        
        [DispIdAttribute(204)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAsAttribute(UnmanagedType.IDispatch)]
        object getParent();
        
        [DispIdAttribute(205)]
        [TypeLibFuncAttribute(TypeLibFuncFlags.FHidden)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void setWindowState([InAttribute()] int Parameter0);
        
        [DispIdAttribute(206)]
        [TypeLibFuncAttribute(TypeLibFuncFlags.FHidden)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void setKeyPreview([InAttribute()] bool Parameter0);
        
        /// <summary>
        /// Same shape as scale: the first by-reference VARIANT is required, the second optional.
        /// </summary>
        [DispIdAttribute(207)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAsAttribute(UnmanagedType.Struct)]
        object setDesktopLocation([InAttribute(), OutAttribute()] [MarshalAsAttribute(UnmanagedType.Struct)] ref object Parameter0, [InAttribute(), OutAttribute(), OptionalAttribute()] [MarshalAsAttribute(UnmanagedType.Struct)] ref object Parameter1);
        
        [DispIdAttribute(208)]
        [TypeLibFuncAttribute(TypeLibFuncFlags.FHidden)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        bool shouldPersistBackColor();
        
        [DispIdAttribute(209)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAsAttribute(UnmanagedType.IDispatch)]
        object getDisplayRect();
        
        [DispIdAttribute(210)]
        [TypeLibFuncAttribute(TypeLibFuncFlags.FHidden)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        bool shouldPersistForeColor();
        
        /// <summary>
        /// One IDispatch followed by one int, in that order; the int result is the window's answer.
        /// </summary>
        [DispIdAttribute(211)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        int doDragDrop([InAttribute()] [MarshalAsAttribute(UnmanagedType.IDispatch)] object Parameter0, [InAttribute()] int Parameter1);
        
        [DispIdAttribute(212)]
        [TypeLibFuncAttribute(TypeLibFuncFlags.FHidden)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        bool getShowInTaskbar();
        
        [DispIdAttribute(213)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAsAttribute(UnmanagedType.IDispatch)]
        object getMDIParent();
        
        [DispIdAttribute(214)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void addOnDestroyHandle([InAttribute()] [MarshalAsAttribute(UnmanagedType.IDispatch)] object Parameter0);
        
        [DispIdAttribute(215)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void suspendLayout();
        
        /// <summary>
        /// The index is a plain int with no range stated in this contract; getControlCount (277) is
        /// the separate call that returns a count.
        /// </summary>
        [DispIdAttribute(216)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAsAttribute(UnmanagedType.IDispatch)]
        object getControl([InAttribute()] int Parameter0);
        
        [DispIdAttribute(217)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAsAttribute(UnmanagedType.IDispatch)]
        object getRegion();
        
        /// <summary>
        /// Four by-reference VARIANTs, only the first required; omitted ones are sent as
        /// Type.Missing in their positions.
        /// </summary>
        [DispIdAttribute(218)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAsAttribute(UnmanagedType.Struct)]
        object setBounds([InAttribute(), OutAttribute()] [MarshalAsAttribute(UnmanagedType.Struct)] ref object Parameter0, [InAttribute(), OutAttribute(), OptionalAttribute()] [MarshalAsAttribute(UnmanagedType.Struct)] ref object Parameter1, [InAttribute(), OutAttribute(), OptionalAttribute()] [MarshalAsAttribute(UnmanagedType.Struct)] ref object Parameter2, [InAttribute(), OutAttribute(), OptionalAttribute()] [MarshalAsAttribute(UnmanagedType.Struct)] ref object Parameter3);
        
        [DispIdAttribute(219)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void addOwnedForm([InAttribute()] [MarshalAsAttribute(UnmanagedType.IDispatch)] object Parameter0);
        
        [DispIdAttribute(220)]
        [TypeLibFuncAttribute(TypeLibFuncFlags.FHidden)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAsAttribute(UnmanagedType.IDispatch)]
        object getAutoScaleBaseSize();
        
        [DispIdAttribute(221)]
        [TypeLibFuncAttribute(TypeLibFuncFlags.FHidden)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAsAttribute(UnmanagedType.IDispatch)]
        object getAutoScrollMargin();
        
        [DispIdAttribute(222)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        bool getIsMenuBarContainer();
        
        /// <summary>
        /// notify (223) and notifyAll (261) take no arguments and are distinct DispIds.
        /// </summary>
        [DispIdAttribute(223)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void notify();
        
        [DispIdAttribute(224)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void setDialogResult([InAttribute()] int Parameter0);
        
        [DispIdAttribute(225)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAsAttribute(UnmanagedType.IDispatch)]
        object getChildAtPoint([InAttribute()] [MarshalAsAttribute(UnmanagedType.IDispatch)] object Parameter0);
        
        /// <summary>
        /// Returns a VARIANT whose managed type is fixed at runtime, so it must be type-checked
        /// before casting.
        /// </summary>
        [DispIdAttribute(226)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAsAttribute(UnmanagedType.Struct)]
        object getMDIChildren();
        
        [DispIdAttribute(227)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        bool getDesignMode();
        
        [DispIdAttribute(229)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        bool contains([InAttribute()] [MarshalAsAttribute(UnmanagedType.IDispatch)] object Parameter0);
        
        [DispIdAttribute(230)]
        [TypeLibFuncAttribute(TypeLibFuncFlags.FHidden)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        bool getKeyPreview();
        
        /// <summary>
        /// Passes one IDispatch object to DispId 231; the window receives an interface pointer, not
        /// a managed reference.
        /// </summary>
        [DispIdAttribute(231)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void setDBWPar([InAttribute()] [MarshalAsAttribute(UnmanagedType.IDispatch)] object Parameter0);
        
        [DispIdAttribute(232)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAsAttribute(UnmanagedType.Struct)]
        object getOwnedForms();
        
        [DispIdAttribute(233)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAsAttribute(UnmanagedType.IDispatch)]
        object pointToScreen([InAttribute()] [MarshalAsAttribute(UnmanagedType.IDispatch)] object Parameter0);
        
        /// <summary>
        /// A separate DispId from populateTree (156); choosing between them only selects a number,
        /// since neither carries arguments.
        /// </summary>
        [DispIdAttribute(234)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void populateTreeSynchronously();
        
        /// <summary>
        /// One optional by-reference VARIANT and a VARIANT result; the argument may come back
        /// changed.
        /// </summary>
        [DispIdAttribute(235)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAsAttribute(UnmanagedType.Struct)]
        object performLayout([InAttribute(), OutAttribute(), OptionalAttribute()] [MarshalAsAttribute(UnmanagedType.Struct)] ref object Parameter0);
        
        [DispIdAttribute(236)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAsAttribute(UnmanagedType.IDispatch)]
        object rectToScreen([InAttribute()] [MarshalAsAttribute(UnmanagedType.IDispatch)] object Parameter0);
        
        [DispIdAttribute(237)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAsAttribute(UnmanagedType.IDispatch)]
        object getPalette();
        
        [DispIdAttribute(238)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        bool getCreated();
        
        [DispIdAttribute(239)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAsAttribute(UnmanagedType.IDispatch)]
        object getContainer();
        
        /// <summary>
        /// Sends one IDispatch; getComponentSite (278) reads back through its own DispId and
        /// returns a new wrapper.
        /// </summary>
        [DispIdAttribute(240)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void setComponentSite([InAttribute()] [MarshalAsAttribute(UnmanagedType.IDispatch)] object Parameter0);
        
        [DispIdAttribute(241)]
        [TypeLibFuncAttribute(TypeLibFuncFlags.FHidden)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        bool getAutoScale();
        
        [DispIdAttribute(242)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAsAttribute(UnmanagedType.IDispatch)]
        object getBrush();
        
        /// <summary>
        /// Two ints sent as VT_I4 in order; setLocation(10, 20) sends 10 then 20, and swapping them
        /// compiles and puts each value in the other position.
        /// </summary>
        [DispIdAttribute(243)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void setLocation([InAttribute()] int Parameter0, [InAttribute()] int Parameter1);
        
        [DispIdAttribute(244)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAsAttribute(UnmanagedType.IDispatch)]
        object getClass();
        
        [DispIdAttribute(245)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        bool getModal();
        
        [DispIdAttribute(246)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        bool getTopLevel();
        
        [DispIdAttribute(247)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAsAttribute(UnmanagedType.IDispatch)]
        object getOwner();
        
        [DispIdAttribute(248)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        int getRight();
        
        [DispIdAttribute(249)]
        [TypeLibFuncAttribute(TypeLibFuncFlags.FHidden)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        bool shouldPersistFont();
        
        [DispIdAttribute(250)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        int getWidth();
        
        [DispIdAttribute(251)]
        [TypeLibFuncAttribute(TypeLibFuncFlags.FHidden)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void setTopMost([InAttribute()] bool Parameter0);
        
        /// <summary>
        /// One required and one optional by-reference VARIANT; the optional one is sent as
        /// Type.Missing when left out.
        /// </summary>
        [DispIdAttribute(252)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAsAttribute(UnmanagedType.Struct)]
        object setFilter([InAttribute(), OutAttribute()] [MarshalAsAttribute(UnmanagedType.Struct)] ref object Parameter0, [InAttribute(), OutAttribute(), OptionalAttribute()] [MarshalAsAttribute(UnmanagedType.Struct)] ref object Parameter1);
        
        [DispIdAttribute(253)]
        [TypeLibFuncAttribute(TypeLibFuncFlags.FHidden)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void setIcon([InAttribute()] [MarshalAsAttribute(UnmanagedType.IDispatch)] object Parameter0);
        
        [DispIdAttribute(254)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void setLeft([InAttribute()] int Parameter0);
        
        [DispIdAttribute(255)]
        [TypeLibFuncAttribute(TypeLibFuncFlags.FHidden)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void setMenu([InAttribute()] [MarshalAsAttribute(UnmanagedType.IDispatch)] object Parameter0);
        
        [DispIdAttribute(256)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void setName([InAttribute()] [MarshalAsAttribute(UnmanagedType.BStr)] string Parameter0);
        
        /// <summary>
        /// Two ints sent as VT_I4 in order, like setLocation (243).
        /// </summary>
        [DispIdAttribute(257)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void setSize([InAttribute()] int Parameter0, [InAttribute()] int Parameter1);
        
        /// <summary>
        /// The user text is copied into a BSTR for the call only; no getter for it is declared in
        /// this interface.
        /// </summary>
        [DispIdAttribute(258)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void setUser([InAttribute()] [MarshalAsAttribute(UnmanagedType.BStr)] string Parameter0);
        
        [DispIdAttribute(259)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void remove([InAttribute()] [MarshalAsAttribute(UnmanagedType.IDispatch)] object Parameter0);
        
        [DispIdAttribute(260)]
        [TypeLibFuncAttribute(TypeLibFuncFlags.FHidden)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        bool getMinimizeBox();
        
        [DispIdAttribute(261)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void notifyAll();
        
        [DispIdAttribute(262)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void componentChanged();
        
        /// <summary>
        /// Sends one by-value VARIANT, a managed array arriving as a SAFEARRAY, through DispId 263,
        /// separate from setControls (153).
        /// </summary>
        [DispIdAttribute(263)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void setNewControls([InAttribute()] [MarshalAsAttribute(UnmanagedType.Struct)] object Parameter0);
        
        [DispIdAttribute(264)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void select();
        
        [DispIdAttribute(265)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void setTop([InAttribute()] int Parameter0);
        
        [DispIdAttribute(266)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        bool getInvokeRequired();
        
        [DispIdAttribute(267)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void setTopLevel([InAttribute()] bool Parameter0);
        
        [DispIdAttribute(268)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void setHeight([InAttribute()] int Parameter0);
        
        /// <summary>
        /// One optional by-reference VARIANT and a VARIANT result. The calling thread waits until
        /// the window's Invoke returns.
        /// </summary>
        [DispIdAttribute(269)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAsAttribute(UnmanagedType.Struct)]
        object showDialog([InAttribute(), OutAttribute(), OptionalAttribute()] [MarshalAsAttribute(UnmanagedType.Struct)] ref object Parameter0);
        
        /// <summary>
        /// Sends one int with no named values declared in this contract.
        /// </summary>
        [DispIdAttribute(270)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void layoutMDI([InAttribute()] int Parameter0);
        
        [DispIdAttribute(271)]
        [TypeLibFuncAttribute(TypeLibFuncFlags.FHidden)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        bool getMaximizeBox();
        
        [DispIdAttribute(272)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void removeOnCreateHandle([InAttribute()] [MarshalAsAttribute(UnmanagedType.IDispatch)] object Parameter0);
        
        [DispIdAttribute(273)]
        [TypeLibFuncAttribute(TypeLibFuncFlags.FHidden)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void setMinimizeBox([InAttribute()] bool Parameter0);
        
        [DispIdAttribute(274)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void update();
        
        [DispIdAttribute(275)]
        [TypeLibFuncAttribute(TypeLibFuncFlags.FHidden)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void setAutoScroll([InAttribute()] bool Parameter0);
        
        [DispIdAttribute(276)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void removeOnDispose([InAttribute()] [MarshalAsAttribute(UnmanagedType.IDispatch)] object Parameter0);
        
        /// <summary>
        /// Returns the count as a plain int through its own DispId.
        /// </summary>
        [DispIdAttribute(277)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        int getControlCount();
        
        [DispIdAttribute(278)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAsAttribute(UnmanagedType.IDispatch)]
        object getComponentSite();
        
        [DispIdAttribute(279)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        int getControlIndex();
        
        [DispIdAttribute(280)]
        [TypeLibFuncAttribute(TypeLibFuncFlags.FHidden)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void setCancelButton([InAttribute()] [MarshalAsAttribute(UnmanagedType.IDispatch)] object Parameter0);
        
        [DispIdAttribute(281)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAsAttribute(UnmanagedType.IDispatch)]
        object getDesktopLocation();
        
        [DispIdAttribute(282)]
        [TypeLibFuncAttribute(TypeLibFuncFlags.FHidden)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void setAcceptButton([InAttribute()] [MarshalAsAttribute(UnmanagedType.IDispatch)] object Parameter0);
        
        [DispIdAttribute(283)]
        [TypeLibFuncAttribute(TypeLibFuncFlags.FHidden)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void resetFont();
        
        [DispIdAttribute(284)]
        [TypeLibFuncAttribute(TypeLibFuncFlags.FHidden)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void setMaximizeBox([InAttribute()] bool Parameter0);
        
        [DispIdAttribute(285)]
        [TypeLibFuncAttribute(TypeLibFuncFlags.FHidden)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void setStartPosition([InAttribute()] int Parameter0);
        
        [DispIdAttribute(286)]
        [TypeLibFuncAttribute(TypeLibFuncFlags.FHidden)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        bool getTopMost();
        
        [DispIdAttribute(287)]
        [TypeLibFuncAttribute(TypeLibFuncFlags.FHidden)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void setHelpButton([InAttribute()] bool Parameter0);
        
        [DispIdAttribute(288)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        bool canFocus();
        
        [DispIdAttribute(289)]
        [TypeLibFuncAttribute(TypeLibFuncFlags.FHidden)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void setAutoScrollPosition([InAttribute()] [MarshalAsAttribute(UnmanagedType.IDispatch)] object Parameter0);
        
        [DispIdAttribute(290)]
        [TypeLibFuncAttribute(TypeLibFuncFlags.FHidden)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void resetBackColor();
        
        [DispIdAttribute(291)]
        [TypeLibFuncAttribute(TypeLibFuncFlags.FHidden)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        int getPaletteMode();
        
        [DispIdAttribute(292)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        bool getDisposing();
        
        /// <summary>
        /// Dispatched to DispId 293 and unrelated to IDisposable; the wrapper stays alive until it
        /// is collected or passed to Marshal.ReleaseComObject.
        /// </summary>
        [DispIdAttribute(293)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void dispose();
        
        /// <summary>
        /// Takes no arguments and returns nothing, so a caller learns the tree's state only through
        /// later calls such as getProjectsXml (296).
        /// </summary>
        [DispIdAttribute(294)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void expandAll();
        
        [DispIdAttribute(295)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void addOnDispose([InAttribute()] [MarshalAsAttribute(UnmanagedType.IDispatch)] object Parameter0);
        
        /// <summary>
        /// The projects come back as an IDispatch object, not a string, so they are read late-bound
        /// through the returned wrapper.
        /// </summary>
        [DispIdAttribute(296)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAsAttribute(UnmanagedType.IDispatch)]
        object getProjectsXml();
        
        /// <summary>
        /// Takes no arguments and returns nothing; getCreated (238) and getHandleCreated (157) are
        /// the separate queries for a created state.
        /// </summary>
        [DispIdAttribute(297)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void createControl();
        
        [DispIdAttribute(298)]
        [TypeLibFuncAttribute(TypeLibFuncFlags.FHidden)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        bool getAutoScroll();
        
        /// <summary>
        /// The flag crosses as a VARIANT_BOOL; getCapture (132) reads it back through its own
        /// DispId.
        /// </summary>
        [DispIdAttribute(299)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void setCapture([InAttribute()] bool Parameter0);
        
        [DispIdAttribute(300)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void removeOnDestroyHandle([InAttribute()] [MarshalAsAttribute(UnmanagedType.IDispatch)] object Parameter0);
        
        /// <summary>
        /// Takes no arguments; sendToBack (203) is the separate DispId for the opposite call.
        /// </summary>
        [DispIdAttribute(301)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void bringToFront();
    }
}
