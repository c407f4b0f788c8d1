/*
 * Declares a late-bound view of an existing COM object and supplies no implementation. By their
 * names, its members show, hide and close the object, size and place it, manage child controls and
 * handlers, and read back a condition string and a dialog result. The runtime routes every call
 * through IDispatch::Invoke using the member's DispId, so the DispId picks the operation, not the
 * C# name or the member's position. The managed side keeps no state: each getter asks the COM
 * object again, and each object-typed result is a new wrapper around whatever the component
 * returns. Nothing in the declaration enforces an order of calls, so the component alone decides
 * which calls are valid at a given moment.
 */
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace EvviZa {
    /// <summary>
    /// ComImport with this Guid makes the type a description only. Casting a COM object to it makes
    /// the runtime ask that object for this interface ID through QueryInterface, and an object that
    /// does not answer throws InvalidCastException. FDispatchable and InterfaceIsIDispatch mean the
    /// runtime never calls through a vtable. Changing the GUID breaks the cast, and changing any
    /// DispId below sends that call to a different member of the component.
    /// </summary>
    [ComImport()]
    [TypeLibType(TypeLibTypeFlags.FDispatchable)] 
    [Guid("E1816A01-C1C8-4860-B7CA-342DFE8A1C72")]
    [InterfaceType(ComInterfaceType.InterfaceIsIDispatch)] 
    public interface _FilterCondition {
        
        /// <summary>
        /// The argument crosses as an IDispatch pointer, so it must be a COM object or a managed
        /// object the runtime can expose through IDispatch; null travels as a null dispatch
        /// pointer. remove (DispId 257) is the counterpart by name.
        /// </summary>
        [DispId(100)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [PreserveSig()]
        void @add([In()] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        
        /// <summary>
        /// hide and show take no arguments and return nothing, so the component's own state decides
        /// what they act on, and a failure can only surface as an exception from the interop call.
        /// </summary>
        [DispId(102)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [PreserveSig()]
        void hide();
        
        /// <summary>
        /// Calling show does not block the caller; the declaration gives it no return value to wait
        /// on.
        /// </summary>
        [DispId(103)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [PreserveSig()]
        void show();
        
        /// <summary>
        /// Both VARIANT arguments are optional and passed by reference. If a C# caller leaves one
        /// out, the compiler passes Type.Missing, which reaches the component as an absent
        /// argument. Any value the component writes back replaces the caller's variable. The
        /// VARIANT result comes back as a boxed managed value, or as null for an empty VARIANT, so
        /// check its type before using it.
        /// </summary>
        [DispId(105)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [PreserveSig()]
        [return: MarshalAs(UnmanagedType.Struct)]
        object wait([In()] [Out()] [Optional()] [MarshalAs(UnmanagedType.Struct)] ref object Parameter0, [In()] [Out()] [Optional()] [MarshalAs(UnmanagedType.Struct)] ref object Parameter1);
        
        /// <summary>
        /// All three arguments and the result are 32-bit integers passed by value. The interface
        /// gives them no meaning, so their values must match what the component expects.
        /// </summary>
        [DispId(106)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [PreserveSig()]
        int sendMessage([In()] int Parameter0, [In()] int Parameter1, [In()] int Parameter2);
        
        /// <summary>
        /// Boolean results come back from a VARIANT_BOOL and are converted to a C# bool by the
        /// runtime.
        /// </summary>
        [DispId(107)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [PreserveSig()]
        bool getRecreatingHandle();
        
        /// <summary>
        /// Each getter is its own Invoke round trip; nothing is cached on the managed side.
        /// </summary>
        [DispId(108)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [PreserveSig()]
        bool getIsMDIChild();
        
        /// <summary>
        /// FHidden only keeps the member out of type browsers. It can still be called and is
        /// dispatched by DispId 109 like the rest; setHelpButton (285) writes the same setting by
        /// name.
        /// </summary>
        [DispId(109)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [PreserveSig()]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        bool getHelpButton();
        
        /// <summary>
        /// Takes a plain int whose valid values are whatever the component accepts; getPaletteMode
        /// (DispId 289) reads it back.
        /// </summary>
        [DispId(110)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [PreserveSig()]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        void setPaletteMode([In()] int Parameter0);
        
        /// <summary>
        /// If the parent's wrapper has already been released through Marshal.ReleaseComObject,
        /// passing it throws InvalidComObjectException before the component sees the call.
        /// getParent (203) reads the value back.
        /// </summary>
        [DispId(112)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [PreserveSig()]
        void setParent([In()] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        
        /// <summary>
        /// Takes no arguments. shouldPersistForeColor (DispId 209) is the matching query by name.
        /// </summary>
        [DispId(113)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [PreserveSig()]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        void resetForeColor();
        
        /// <summary>
        /// Nothing on the managed side marks the wrapper as closed, so later calls still go to the
        /// component, which alone decides whether they succeed.
        /// </summary>
        [DispId(114)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [PreserveSig()]
        void close();
        
        /// <summary>
        /// Returns the component's boolean answer; the managed side applies no retry or fallback.
        /// </summary>
        [DispId(115)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [PreserveSig()]
        bool focus();
        
        /// <summary>
        /// The returned reference is a new runtime callable wrapper. The object behind it stays
        /// alive at least until that wrapper is released by garbage collection or
        /// Marshal.ReleaseComObject.
        /// </summary>
        [DispId(116)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [PreserveSig()]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object createWindowGraphics();
        
        /// <summary>
        /// Returns a plain int that setStartPosition (DispId 283) writes; the interface gives its
        /// values no meaning.
        /// </summary>
        [DispId(117)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [PreserveSig()]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        int getStartPosition();
        
        /// <summary>
        /// The first VARIANT is required and the second may be left out. Because the interface is
        /// ComImport, C# lets callers pass plain values without ref; the compiler then uses a
        /// temporary, and any value written back into it is discarded.
        /// </summary>
        [DispId(118)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [PreserveSig()]
        [return: MarshalAs(UnmanagedType.Struct)]
        object scale([In()] [Out()] [MarshalAs(UnmanagedType.Struct)] ref object Parameter0, [In()] [Out()] [Optional()] [MarshalAs(UnmanagedType.Struct)] ref object Parameter1);
        
        /// <summary>
        /// Keep the reference that was handed to addOnEnable (DispId 189) and pass that same object
        /// here. A managed object maps to one COM identity, so passing it again reaches the
        /// component as the same pointer.
        /// </summary>
        [DispId(119)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [PreserveSig()]
        void removeOnEnable([In()] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        
        /// <summary>
        /// Passes the new parent as IDispatch; getMDIParent (212) reads it back.
        /// </summary>
        [DispId(120)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [PreserveSig()]
        void setMDIParent([In()] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        
        /// <summary>
        /// getBottom, getTop, getLeft, getRight, getWidth and getHeight are separate Invoke round
        /// trips, so reading all six costs six cross-boundary calls.
        /// </summary>
        [DispId(121)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [PreserveSig()]
        int getBottom();
        
        /// <summary>
        /// The result is typed only as object, so its members are reached late-bound, for example
        /// through dynamic or Type.InvokeMember.
        /// </summary>
        [DispId(122)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [PreserveSig()]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object getBounds();
        
        /// <summary>
        /// Hidden from browsers but still callable; getPaletteSource (157) reads the value back.
        /// </summary>
        [DispId(123)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [PreserveSig()]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        void setPaletteSource([In()] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        
        /// <summary>
        /// Counterpart by name of suspendLayout (DispId 214). The declaration does not check that
        /// the two calls are balanced.
        /// </summary>
        [DispId(124)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [PreserveSig()]
        void resumeLayout();
        
        /// <summary>
        /// Computed by the component. It has no link to GetHashCode on the managed wrapper, so it
        /// cannot serve as a key for managed collections of wrappers.
        /// </summary>
        [DispId(125)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [PreserveSig()]
        int hashCode();
        
        /// <summary>
        /// Pair it with removeOnCreateHandle (270), passing the same object so the component sees
        /// the same pointer.
        /// </summary>
        [DispId(126)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [PreserveSig()]
        void addOnCreateHandle([In()] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        
        /// <summary>
        /// getRegion (216) reads back what is set here.
        /// </summary>
        [DispId(127)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [PreserveSig()]
        void setRegion([In()] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        
        /// <summary>
        /// Takes no arguments and returns nothing; any effect stays inside the component.
        /// </summary>
        [DispId(128)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [PreserveSig()]
        void notifyPaletteChange();
        
        /// <summary>
        /// getControlBox (266) is the matching getter.
        /// </summary>
        [DispId(129)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [PreserveSig()]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        void setControlBox([In()] bool Parameter0);
        
        /// <summary>
        /// A boolean answer from the component, converted from VARIANT_BOOL.
        /// </summary>
        [DispId(131)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [PreserveSig()]
        bool canSelect();
        
        /// <summary>
        /// setCapture (295) is the matching setter.
        /// </summary>
        [DispId(132)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [PreserveSig()]
        bool getCapture();
        
        /// <summary>
        /// The VARIANT result turns a SAFEARRAY into a managed array and an empty VARIANT into
        /// null, so check for null and for the element type before indexing.
        /// </summary>
        [DispId(133)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [PreserveSig()]
        [return: MarshalAs(UnmanagedType.Struct)]
        object getControls();
        
        /// <summary>
        /// Takes and returns dispatch references; pointToScreen (232) is the reverse conversion by
        /// name.
        /// </summary>
        [DispId(134)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [PreserveSig()]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object pointToClient([In()] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        
        /// <summary>
        /// Same calling shape as scale: the first VARIANT is required, the second optional, both
        /// passed by reference, and the result is a boxed VARIANT.
        /// </summary>
        [DispId(135)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [PreserveSig()]
        [return: MarshalAs(UnmanagedType.Struct)]
        object setClientSize([In()] [Out()] [MarshalAs(UnmanagedType.Struct)] ref object Parameter0, [In()] [Out()] [Optional()] [MarshalAs(UnmanagedType.Struct)] ref object Parameter1);
        
        /// <summary>
        /// A plain int; setDialogResult (224) writes it. The interface gives its values no meaning.
        /// </summary>
        [DispId(136)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [PreserveSig()]
        int getDialogResult();
        
        /// <summary>
        /// Its counterpart by name is rectToScreen (234). Both take and return dispatch references.
        /// </summary>
        [DispId(137)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [PreserveSig()]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object rectToClient([In()] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        
        /// <summary>
        /// The result is a new wrapper or null; check it before use.
        /// </summary>
        [DispId(138)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [PreserveSig()]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object getMDIClient();
        
        /// <summary>
        /// Returns the component's current answer; the managed side caches nothing.
        /// </summary>
        [DispId(139)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [PreserveSig()]
        bool getFocused();
        
        /// <summary>
        /// getBrush (240) reads back what is set here.
        /// </summary>
        [DispId(140)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [PreserveSig()]
        void setBrush([In()] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        
        /// <summary>
        /// getActiveControl (172) reads back what is set here.
        /// </summary>
        [DispId(141)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [PreserveSig()]
        void setActiveControl([In()] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        
        /// <summary>
        /// Hidden member; getIsMDIContainer (200) is its getter.
        /// </summary>
        [DispId(142)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [PreserveSig()]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        void setIsMDIContainer([In()] bool Parameter0);
        
        /// <summary>
        /// The four booleans are positional and unnamed, so their order must match the component's
        /// signature. Swapping two of them still compiles but silently changes what the call does.
        /// </summary>
        [DispId(143)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [PreserveSig()]
        bool selectNextControl([In()] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In()] bool Parameter1, [In()] bool Parameter2, [In()] bool Parameter3, [In()] bool Parameter4);
        
        /// <summary>
        /// getOwner (247) reads back what is set here.
        /// </summary>
        [DispId(144)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [PreserveSig()]
        void setOwner([In()] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        
        /// <summary>
        /// One of three hidden shouldPersist queries, along with 207 and 209.
        /// </summary>
        [DispId(145)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [PreserveSig()]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        bool shouldPersistAutoScrollPosition();
        
        /// <summary>
        /// setWidth, setHeight, setLeft and setTop each send one int by value as a separate Invoke.
        /// Setting all four costs four round trips; setBounds (217) and setSize (256) take several
        /// values in one call.
        /// </summary>
        [DispId(146)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [PreserveSig()]
        void setWidth([In()] int Parameter0);
        
        /// <summary>
        /// setAutoScrollPosition (287) is the matching setter.
        /// </summary>
        [DispId(147)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [PreserveSig()]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object getAutoScrollPosition();
        
        /// <summary>
        /// A new wrapper or null, as with the other dispatch results.
        /// </summary>
        [DispId(149)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [PreserveSig()]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object getParentForm();
        
        /// <summary>
        /// getAutoScale (239) is the matching getter.
        /// </summary>
        [DispId(150)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [PreserveSig()]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        void setAutoScale([In()] bool Parameter0);
        
        /// <summary>
        /// A hidden getter for the value setControlBox (154) writes.
        /// </summary>
        [DispId(151)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [PreserveSig()]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        bool getControlBox();
        
        /// <summary>
        /// The value is in-only, so a managed array passed here is converted to a SAFEARRAY inside
        /// the VARIANT, and nothing the component does to it is copied back.
        /// </summary>
        [DispId(152)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [PreserveSig()]
        void setControls([In()] [MarshalAs(UnmanagedType.Struct)] object Parameter0);
        
        /// <summary>
        /// A single VARIANT that is required and passed by reference; getAutoScaleBaseSize (220)
        /// returns a dispatch object instead, so the two calls are not symmetric.
        /// </summary>
        [DispId(153)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [PreserveSig()]
        [return: MarshalAs(UnmanagedType.Struct)]
        object setAutoScaleBaseSize([In()] [Out()] [MarshalAs(UnmanagedType.Struct)] ref object Parameter0);
        
        /// <summary>
        /// The first VARIANT is required and the second may be left out; getAutoScrollMargin (221)
        /// is the getter.
        /// </summary>
        [DispId(154)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [PreserveSig()]
        [return: MarshalAs(UnmanagedType.Struct)]
        object setAutoScrollMargin([In()] [Out()] [MarshalAs(UnmanagedType.Struct)] ref object Parameter0, [In()] [Out()] [Optional()] [MarshalAs(UnmanagedType.Struct)] ref object Parameter1);
        
        /// <summary>
        /// Both arguments cross as IDispatch pointers, in positional order.
        /// </summary>
        [DispId(155)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [PreserveSig()]
        void handleMouseDown([In()] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In()] [MarshalAs(UnmanagedType.IDispatch)] object Parameter1);
        
        /// <summary>
        /// A boolean from the component; nothing is cached.
        /// </summary>
        [DispId(156)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [PreserveSig()]
        bool getHandleCreated();
        
        /// <summary>
        /// Hidden getter for what setPaletteSource (123) writes.
        /// </summary>
        [DispId(157)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [PreserveSig()]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object getPaletteSource();
        
        /// <summary>
        /// Returns a dispatch object to be read late-bound.
        /// </summary>
        [DispId(158)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [PreserveSig()]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object getClientRect();
        
        /// <summary>
        /// Hidden getter that returns a dispatch object, while setClientSize (182) takes VARIANTs.
        /// </summary>
        [DispId(159)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [PreserveSig()]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object getClientSize();
        
        /// <summary>
        /// Only the first VARIANT is required. Trailing arguments that are left out arrive as
        /// absent, not as zero. For example, setDesktopBounds(ref x) with x = 10 sends one real
        /// argument and three Type.Missing markers.
        /// </summary>
        [DispId(160)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [PreserveSig()]
        [return: MarshalAs(UnmanagedType.Struct)]
        object setDesktopBounds([In()] [Out()] [MarshalAs(UnmanagedType.Struct)] ref object Parameter0, [In()] [Out()] [Optional()] [MarshalAs(UnmanagedType.Struct)] ref object Parameter1, [In()] [Out()] [Optional()] [MarshalAs(UnmanagedType.Struct)] ref object Parameter2, [In()] [Out()] [Optional()] [MarshalAs(UnmanagedType.Struct)] ref object Parameter3);
        
        /// <summary>
        /// The handle arrives as a 32-bit int; wrap it with new IntPtr(value) before passing it to
        /// native calls that expect a handle.
        /// </summary>
        [DispId(161)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [PreserveSig()]
        int getHandle();
        
        /// <summary>
        /// One Invoke per call, like the other edge and size getters.
        /// </summary>
        [DispId(163)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [PreserveSig()]
        int getHeight();
        
        /// <summary>
        /// The single VARIANT is optional, and the VARIANT result must be type-checked before use.
        /// </summary>
        [DispId(164)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [PreserveSig()]
        [return: MarshalAs(UnmanagedType.Struct)]
        object createGraphics([In()] [Out()] [Optional()] [MarshalAs(UnmanagedType.Struct)] ref object Parameter0);
        
        /// <summary>
        /// The message object crosses as IDispatch; the boolean result is the component's answer.
        /// </summary>
        [DispId(165)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [PreserveSig()]
        bool preProcessMessage([In()] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        
        /// <summary>
        /// A new wrapper or null.
        /// </summary>
        [DispId(166)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [PreserveSig()]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object getTopLevelControl();
        
        /// <summary>
        /// The result is a BSTR converted to a managed string. ToString on the managed wrapper does
        /// not route here.
        /// </summary>
        [DispId(167)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [PreserveSig()]
        [return: MarshalAs(UnmanagedType.BStr)]
        string toString();
        
        /// <summary>
        /// getControlIndex (277) reads back what is set here.
        /// </summary>
        [DispId(168)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [PreserveSig()]
        void setControlIndex([In()] int Parameter0);
        
        /// <summary>
        /// Same VARIANT shape as invoke (195): the first argument is required and the second
        /// optional, both by reference.
        /// </summary>
        [DispId(169)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [PreserveSig()]
        [return: MarshalAs(UnmanagedType.Struct)]
        object invokeAsync([In()] [Out()] [MarshalAs(UnmanagedType.Struct)] ref object Parameter0, [In()] [Out()] [Optional()] [MarshalAs(UnmanagedType.Struct)] ref object Parameter1);
        
        /// <summary>
        /// The comparison runs inside the component and is separate from managed reference equality
        /// between two wrappers.
        /// </summary>
        [DispId(170)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [PreserveSig()]
        bool equals([In()] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        
        /// <summary>
        /// A dispatch result, read late-bound.
        /// </summary>
        [DispId(171)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [PreserveSig()]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object getMergedMenu();
        
        /// <summary>
        /// Getter for what setActiveControl (141) writes.
        /// </summary>
        [DispId(172)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [PreserveSig()]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object getActiveControl();
        
        /// <summary>
        /// A boolean from the component.
        /// </summary>
        [DispId(173)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [PreserveSig()]
        bool getAcceptsChildren();
        
        /// <summary>
        /// The candidate object crosses as IDispatch; the component decides the answer.
        /// </summary>
        [DispId(174)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [PreserveSig()]
        bool getChildOf([In()] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        
        /// <summary>
        /// Hidden getter whose int matches what setBorderStyle (196) writes.
        /// </summary>
        [DispId(175)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [PreserveSig()]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        int getBorderStyle();
        
        /// <summary>
        /// getTop and setTop (263) form a pair.
        /// </summary>
        [DispId(176)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [PreserveSig()]
        int getTop();
        
        /// <summary>
        /// The service key crosses as IDispatch, and a null result must be expected.
        /// </summary>
        [DispId(177)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [PreserveSig()]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object getService([In()] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        
        /// <summary>
        /// A new wrapper or null.
        /// </summary>
        [DispId(178)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [PreserveSig()]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object getForm();
        
        /// <summary>
        /// setIcon (252) is the matching setter.
        /// </summary>
        [DispId(179)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [PreserveSig()]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object getIcon();
        
        /// <summary>
        /// setLeft (253) is the matching setter.
        /// </summary>
        [DispId(180)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [PreserveSig()]
        int getLeft();
        
        /// <summary>
        /// setMenu (254) is the matching setter.
        /// </summary>
        [DispId(181)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [PreserveSig()]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object getMenu();
        
        /// <summary>
        /// The name arrives as a BSTR; a null BSTR becomes null, not an empty string. setName (255)
        /// writes it.
        /// </summary>
        [DispId(182)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [PreserveSig()]
        [return: MarshalAs(UnmanagedType.BStr)]
        string getName();
        
        /// <summary>
        /// setCancelButton (278) is the matching setter.
        /// </summary>
        [DispId(183)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [PreserveSig()]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object getCancelButton();
        
        /// <summary>
        /// getShowInTaskbar (211) reads it back.
        /// </summary>
        [DispId(184)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [PreserveSig()]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        void setShowInTaskbar([In()] bool Parameter0);
        
        /// <summary>
        /// setAcceptButton (280) is the matching setter.
        /// </summary>
        [DispId(185)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [PreserveSig()]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object getAcceptButton();
        
        /// <summary>
        /// Takes no arguments and returns nothing.
        /// </summary>
        [DispId(186)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [PreserveSig()]
        void flatten();
        
        /// <summary>
        /// Returns a dispatch object, while setDesktopBounds (160) takes up to four VARIANTs, so a
        /// read value cannot be passed straight back.
        /// </summary>
        [DispId(187)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [PreserveSig()]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object getDesktopBounds();
        
        /// <summary>
        /// The handler object crosses as IDispatch. Keep a reference to it so the same object can
        /// later be given to removeOnEnable (119).
        /// </summary>
        [DispId(189)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [PreserveSig()]
        void addOnEnable([In()] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        
        /// <summary>
        /// Hidden getter for the int that setWindowState (204) writes.
        /// </summary>
        [DispId(190)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [PreserveSig()]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        int getWindowState();
        
        /// <summary>
        /// The VARIANT result may be an array or null; check before indexing.
        /// </summary>
        [DispId(191)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [PreserveSig()]
        [return: MarshalAs(UnmanagedType.Struct)]
        object getTabList();
        
        /// <summary>
        /// The optional VARIANT can be left out, which passes Type.Missing.
        /// </summary>
        [DispId(193)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [PreserveSig()]
        [return: MarshalAs(UnmanagedType.Struct)]
        object invalidate([In()] [Out()] [Optional()] [MarshalAs(UnmanagedType.Struct)] ref object Parameter0);
        
        /// <summary>
        /// The key crosses as a BSTR. The result is a new wrapper or null.
        /// </summary>
        [DispId(194)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [PreserveSig()]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object getResource([In()] [MarshalAs(UnmanagedType.BStr)] string Parameter0);
        
        /// <summary>
        /// The first VARIANT is required and the second optional, both by reference, so values the
        /// component writes back reach the caller's variables.
        /// </summary>
        [DispId(195)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [PreserveSig()]
        [return: MarshalAs(UnmanagedType.Struct)]
        object invoke([In()] [Out()] [MarshalAs(UnmanagedType.Struct)] ref object Parameter0, [In()] [Out()] [Optional()] [MarshalAs(UnmanagedType.Struct)] ref object Parameter1);
        
        /// <summary>
        /// Hidden setter that takes a plain int.
        /// </summary>
        [DispId(196)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [PreserveSig()]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        void setBorderStyle([In()] int Parameter0);
        
        /// <summary>
        /// The dispatch start object and the boolean are positional; swapping the meaning of the
        /// boolean still compiles.
        /// </summary>
        [DispId(197)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [PreserveSig()]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object getNextControl([In()] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In()] bool Parameter1);
        
        /// <summary>
        /// A boolean answer from the component.
        /// </summary>
        [DispId(198)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [PreserveSig()]
        bool checkCloseDialog();
        
        /// <summary>
        /// A new wrapper or null.
        /// </summary>
        [DispId(199)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [PreserveSig()]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object getActiveMDIChild();
        
        /// <summary>
        /// Hidden getter for what setIsMDIContainer (142) writes.
        /// </summary>
        [DispId(200)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [PreserveSig()]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        bool getIsMDIContainer();
        
        /// <summary>
        /// Counterpart by name of addOwnedForm (219); pass the same object that was added.
        /// </summary>
        [DispId(201)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [PreserveSig()]
        void removeOwnedForm([In()] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        
        /// <summary>
        /// bringToFront (297) is the reverse call by name.
        /// </summary>
        [DispId(202)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [PreserveSig()]
        void sendToBack();
        
        /// <summary>
        /// Getter for what setParent (112) writes.
        /// </summary>
        [DispId(203)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [PreserveSig()]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object getParent();
        
        /// <summary>
        /// Hidden setter taking an int whose valid values the component decides.
        /// </summary>
        [DispId(204)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [PreserveSig()]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        void setWindowState([In()] int Parameter0);
        
        /// <summary>
        /// getKeyPreview (230) reads it back.
        /// </summary>
        [DispId(205)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [PreserveSig()]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        void setKeyPreview([In()] bool Parameter0);
        
        /// <summary>
        /// The first VARIANT is required and the second optional; getDesktopLocation (279) returns
        /// a dispatch object instead.
        /// </summary>
        [DispId(206)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [PreserveSig()]
        [return: MarshalAs(UnmanagedType.Struct)]
        object setDesktopLocation([In()] [Out()] [MarshalAs(UnmanagedType.Struct)] ref object Parameter0, [In()] [Out()] [Optional()] [MarshalAs(UnmanagedType.Struct)] ref object Parameter1);
        
        /// <summary>
        /// resetBackColor (288) is the matching reset by name.
        /// </summary>
        [DispId(207)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [PreserveSig()]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        bool shouldPersistBackColor();
        
        /// <summary>
        /// A dispatch result, read late-bound.
        /// </summary>
        [DispId(208)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [PreserveSig()]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object getDisplayRect();
        
        /// <summary>
        /// resetForeColor (113) is the matching reset by name.
        /// </summary>
        [DispId(209)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [PreserveSig()]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        bool shouldPersistForeColor();
        
        /// <summary>
        /// The data object crosses as IDispatch; both the int argument and the int result are
        /// passed unchanged.
        /// </summary>
        [DispId(210)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [PreserveSig()]
        int doDragDrop([In()] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In()] int Parameter1);
        
        /// <summary>
        /// Hidden getter for what setShowInTaskbar (184) writes.
        /// </summary>
        [DispId(211)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [PreserveSig()]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        bool getShowInTaskbar();
        
        /// <summary>
        /// Getter for what setMDIParent (120) writes.
        /// </summary>
        [DispId(212)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [PreserveSig()]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object getMDIParent();
        
        /// <summary>
        /// Pair it with removeOnDestroyHandle (296), passing the same object.
        /// </summary>
        [DispId(213)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [PreserveSig()]
        void addOnDestroyHandle([In()] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        
        /// <summary>
        /// Should be balanced by resumeLayout (124); the interface does not track nesting.
        /// </summary>
        [DispId(214)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [PreserveSig()]
        void suspendLayout();
        
        /// <summary>
        /// The index is sent by value as an int. getControlCount (275) is the count member by name.
        /// </summary>
        [DispId(215)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [PreserveSig()]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object getControl([In()] int Parameter0);
        
        /// <summary>
        /// Getter for what setRegion (127) writes.
        /// </summary>
        [DispId(216)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [PreserveSig()]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object getRegion();
        
        /// <summary>
        /// Same shape as setDesktopBounds: one required VARIANT and three optional ones, each
        /// passed by reference.
        /// </summary>
        [DispId(217)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [PreserveSig()]
        [return: MarshalAs(UnmanagedType.Struct)]
        object setBounds([In()] [Out()] [MarshalAs(UnmanagedType.Struct)] ref object Parameter0, [In()] [Out()] [Optional()] [MarshalAs(UnmanagedType.Struct)] ref object Parameter1, [In()] [Out()] [Optional()] [MarshalAs(UnmanagedType.Struct)] ref object Parameter2, [In()] [Out()] [Optional()] [MarshalAs(UnmanagedType.Struct)] ref object Parameter3);
        
        /// <summary>
        /// A BSTR result; a null BSTR arrives as null.
        /// </summary>
        [DispId(218)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [PreserveSig()]
        [return: MarshalAs(UnmanagedType.BStr)]
        string getXMLElement();
        
        /// <summary>
        /// Keep the object so it can be passed to removeOwnedForm (201).
        /// </summary>
        [DispId(219)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [PreserveSig()]
        void addOwnedForm([In()] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        
        /// <summary>
        /// Hidden getter that returns a dispatch object.
        /// </summary>
        [DispId(220)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [PreserveSig()]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object getAutoScaleBaseSize();
        
        /// <summary>
        /// Hidden getter that returns a dispatch object.
        /// </summary>
        [DispId(221)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [PreserveSig()]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object getAutoScrollMargin();
        
        /// <summary>
        /// A boolean from the component.
        /// </summary>
        [DispId(222)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [PreserveSig()]
        bool getIsMenuBarContainer();
        
        /// <summary>
        /// Takes no arguments and returns nothing, as does notifyAll (259).
        /// </summary>
        [DispId(223)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [PreserveSig()]
        void notify();
        
        /// <summary>
        /// Sends a plain int; getDialogResult (136) reads it back.
        /// </summary>
        [DispId(224)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [PreserveSig()]
        void setDialogResult([In()] int Parameter0);
        
        /// <summary>
        /// The point crosses as IDispatch; the result is a new wrapper or null.
        /// </summary>
        [DispId(225)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [PreserveSig()]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object getChildAtPoint([In()] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        
        /// <summary>
        /// The VARIANT result may be an array or null.
        /// </summary>
        [DispId(226)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [PreserveSig()]
        [return: MarshalAs(UnmanagedType.Struct)]
        object getMDIChildren();
        
        /// <summary>
        /// A boolean from the component.
        /// </summary>
        [DispId(227)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [PreserveSig()]
        bool getDesignMode();
        
        /// <summary>
        /// The candidate crosses as IDispatch, and the answer comes from the component.
        /// </summary>
        [DispId(229)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [PreserveSig()]
        bool contains([In()] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        
        /// <summary>
        /// Hidden getter for what setKeyPreview (205) writes.
        /// </summary>
        [DispId(230)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [PreserveSig()]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        bool getKeyPreview();
        
        /// <summary>
        /// The VARIANT result may be an array or null.
        /// </summary>
        [DispId(231)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [PreserveSig()]
        [return: MarshalAs(UnmanagedType.Struct)]
        object getOwnedForms();
        
        /// <summary>
        /// Reverse of pointToClient (134) by name.
        /// </summary>
        [DispId(232)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [PreserveSig()]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object pointToScreen([In()] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        
        /// <summary>
        /// The optional VARIANT may be left out.
        /// </summary>
        [DispId(233)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [PreserveSig()]
        [return: MarshalAs(UnmanagedType.Struct)]
        object performLayout([In()] [Out()] [Optional()] [MarshalAs(UnmanagedType.Struct)] ref object Parameter0);
        
        /// <summary>
        /// Reverse of rectToClient (137) by name.
        /// </summary>
        [DispId(234)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [PreserveSig()]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object rectToScreen([In()] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        
        /// <summary>
        /// A dispatch result, read late-bound.
        /// </summary>
        [DispId(235)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [PreserveSig()]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object getPalette();
        
        /// <summary>
        /// A boolean from the component; it is asked again on every call.
        /// </summary>
        [DispId(236)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [PreserveSig()]
        bool getCreated();
        
        /// <summary>
        /// A new wrapper or null.
        /// </summary>
        [DispId(237)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [PreserveSig()]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object getContainer();
        
        /// <summary>
        /// getComponentSite (276) reads back what is set here.
        /// </summary>
        [DispId(238)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [PreserveSig()]
        void setComponentSite([In()] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        
        /// <summary>
        /// Hidden getter for what setAutoScale (150) writes.
        /// </summary>
        [DispId(239)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [PreserveSig()]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        bool getAutoScale();
        
        /// <summary>
        /// Getter for what setBrush (140) writes.
        /// </summary>
        [DispId(240)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [PreserveSig()]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object getBrush();
        
        /// <summary>
        /// Two ints sent by value in positional order, in one Invoke.
        /// </summary>
        [DispId(241)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [PreserveSig()]
        void setLocation([In()] int Parameter0, [In()] int Parameter1);
        
        /// <summary>
        /// A dispatch result, read late-bound.
        /// </summary>
        [DispId(242)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [PreserveSig()]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object getClass();
        
        /// <summary>
        /// The condition arrives as a BSTR converted to a managed string. A null BSTR becomes null,
        /// so check for both null and empty before building a query from it.
        /// </summary>
        [DispId(243)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [PreserveSig()]
        [return: MarshalAs(UnmanagedType.BStr)]
        string getSQLCondition();
        
        /// <summary>
        /// Takes no arguments and returns nothing, so any failure can only reach the caller as an
        /// exception from the interop call.
        /// </summary>
        [DispId(244)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [PreserveSig()]
        void checkValidity();
        
        /// <summary>
        /// A boolean from the component.
        /// </summary>
        [DispId(245)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [PreserveSig()]
        bool getModal();
        
        /// <summary>
        /// setTopLevel (265) writes the value this returns.
        /// </summary>
        [DispId(246)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [PreserveSig()]
        bool getTopLevel();
        
        /// <summary>
        /// Getter for what setOwner (144) writes.
        /// </summary>
        [DispId(247)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [PreserveSig()]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object getOwner();
        
        /// <summary>
        /// One Invoke per call, like the other edge getters.
        /// </summary>
        [DispId(248)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [PreserveSig()]
        int getRight();
        
        /// <summary>
        /// resetFont (281) is the matching reset by name.
        /// </summary>
        [DispId(249)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [PreserveSig()]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        bool shouldPersistFont();
        
        /// <summary>
        /// Getter for what setWidth (146) writes.
        /// </summary>
        [DispId(250)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [PreserveSig()]
        int getWidth();
        
        /// <summary>
        /// getTopMost (284) reads it back.
        /// </summary>
        [DispId(251)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [PreserveSig()]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        void setTopMost([In()] bool Parameter0);
        
        /// <summary>
        /// getIcon (179) reads it back.
        /// </summary>
        [DispId(252)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [PreserveSig()]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        void setIcon([In()] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        
        /// <summary>
        /// getLeft (180) reads it back.
        /// </summary>
        [DispId(253)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [PreserveSig()]
        void setLeft([In()] int Parameter0);
        
        /// <summary>
        /// getMenu (181) reads it back.
        /// </summary>
        [DispId(254)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [PreserveSig()]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        void setMenu([In()] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        
        /// <summary>
        /// Sent as a BSTR; getName (182) reads it back.
        /// </summary>
        [DispId(255)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [PreserveSig()]
        void setName([In()] [MarshalAs(UnmanagedType.BStr)] string Parameter0);
        
        /// <summary>
        /// Two ints in positional order, sent in one Invoke.
        /// </summary>
        [DispId(256)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [PreserveSig()]
        void setSize([In()] int Parameter0, [In()] int Parameter1);
        
        /// <summary>
        /// Pass the same object that was given to add (100).
        /// </summary>
        [DispId(257)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [PreserveSig()]
        void remove([In()] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        
        /// <summary>
        /// setMinimizeBox (271) writes the value this returns.
        /// </summary>
        [DispId(258)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [PreserveSig()]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        bool getMinimizeBox();
        
        /// <summary>
        /// Takes no arguments and returns nothing.
        /// </summary>
        [DispId(259)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [PreserveSig()]
        void notifyAll();
        
        /// <summary>
        /// Takes no arguments and returns nothing.
        /// </summary>
        [DispId(260)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [PreserveSig()]
        void componentChanged();
        
        /// <summary>
        /// An in-only VARIANT, so an array passed here is copied into a SAFEARRAY and never copied
        /// back.
        /// </summary>
        [DispId(261)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [PreserveSig()]
        void setNewControls([In()] [MarshalAs(UnmanagedType.Struct)] object Parameter0);
        
        /// <summary>
        /// Takes no arguments and returns nothing.
        /// </summary>
        [DispId(262)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [PreserveSig()]
        void select();
        
        /// <summary>
        /// getTop (176) reads it back.
        /// </summary>
        [DispId(263)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [PreserveSig()]
        void setTop([In()] int Parameter0);
        
        /// <summary>
        /// A boolean from the component, separate from any check the managed caller makes on its
        /// own thread.
        /// </summary>
        [DispId(264)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [PreserveSig()]
        bool getInvokeRequired();
        
        /// <summary>
        /// getTopLevel (246) reads it back.
        /// </summary>
        [DispId(265)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [PreserveSig()]
        void setTopLevel([In()] bool Parameter0);
        
        /// <summary>
        /// getHeight (163) reads it back.
        /// </summary>
        [DispId(266)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [PreserveSig()]
        void setHeight([In()] int Parameter0);
        
        /// <summary>
        /// The single VARIANT is optional, and the VARIANT result must be type-checked before use;
        /// getDialogResult (136) returns a plain int instead.
        /// </summary>
        [DispId(267)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [PreserveSig()]
        [return: MarshalAs(UnmanagedType.Struct)]
        object showDialog([In()] [Out()] [Optional()] [MarshalAs(UnmanagedType.Struct)] ref object Parameter0);
        
        /// <summary>
        /// Sends one int by value, whose meaning the component decides.
        /// </summary>
        [DispId(268)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [PreserveSig()]
        void layoutMDI([In()] int Parameter0);
        
        /// <summary>
        /// setMaximizeBox (282) writes the value this returns.
        /// </summary>
        [DispId(269)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [PreserveSig()]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        bool getMaximizeBox();
        
        /// <summary>
        /// Pass the same object that was given to addOnCreateHandle (126).
        /// </summary>
        [DispId(270)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [PreserveSig()]
        void removeOnCreateHandle([In()] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        
        /// <summary>
        /// getMinimizeBox (258) reads it back.
        /// </summary>
        [DispId(271)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [PreserveSig()]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        void setMinimizeBox([In()] bool Parameter0);
        
        /// <summary>
        /// Takes no arguments and returns nothing.
        /// </summary>
        [DispId(272)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [PreserveSig()]
        void update();
        
        /// <summary>
        /// getAutoScroll (294) reads it back.
        /// </summary>
        [DispId(273)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [PreserveSig()]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        void setAutoScroll([In()] bool Parameter0);
        
        /// <summary>
        /// Pass the same object that was given to addOnDispose (292).
        /// </summary>
        [DispId(274)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [PreserveSig()]
        void removeOnDispose([In()] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        
        /// <summary>
        /// A plain int from the component, asked again on every call.
        /// </summary>
        [DispId(275)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [PreserveSig()]
        int getControlCount();
        
        /// <summary>
        /// Getter for what setComponentSite (238) writes.
        /// </summary>
        [DispId(276)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [PreserveSig()]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object getComponentSite();
        
        /// <summary>
        /// Getter for what setControlIndex (168) writes.
        /// </summary>
        [DispId(277)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [PreserveSig()]
        int getControlIndex();
        
        /// <summary>
        /// getCancelButton (183) reads it back.
        /// </summary>
        [DispId(278)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [PreserveSig()]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        void setCancelButton([In()] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        
        /// <summary>
        /// Returns a dispatch object, while setDesktopLocation (206) takes VARIANTs.
        /// </summary>
        [DispId(279)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [PreserveSig()]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object getDesktopLocation();
        
        /// <summary>
        /// getAcceptButton (185) reads it back.
        /// </summary>
        [DispId(280)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [PreserveSig()]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        void setAcceptButton([In()] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        
        /// <summary>
        /// Counterpart by name of shouldPersistFont (249).
        /// </summary>
        [DispId(281)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [PreserveSig()]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        void resetFont();
        
        /// <summary>
        /// getMaximizeBox (269) reads it back.
        /// </summary>
        [DispId(282)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [PreserveSig()]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        void setMaximizeBox([In()] bool Parameter0);
        
        /// <summary>
        /// getStartPosition (117) reads back the int set here.
        /// </summary>
        [DispId(283)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [PreserveSig()]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        void setStartPosition([In()] int Parameter0);
        
        /// <summary>
        /// Hidden getter for what setTopMost (251) writes.
        /// </summary>
        [DispId(284)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [PreserveSig()]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        bool getTopMost();
        
        /// <summary>
        /// getHelpButton (109) reads it back.
        /// </summary>
        [DispId(285)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [PreserveSig()]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        void setHelpButton([In()] bool Parameter0);
        
        /// <summary>
        /// A boolean from the component.
        /// </summary>
        [DispId(286)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [PreserveSig()]
        bool canFocus();
        
        /// <summary>
        /// getAutoScrollPosition (147) reads it back.
        /// </summary>
        [DispId(287)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [PreserveSig()]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        void setAutoScrollPosition([In()] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        
        /// <summary>
        /// Counterpart by name of shouldPersistBackColor (207).
        /// </summary>
        [DispId(288)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [PreserveSig()]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        void resetBackColor();
        
        /// <summary>
        /// Hidden getter for the int that setPaletteMode (110) writes.
        /// </summary>
        [DispId(289)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [PreserveSig()]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        int getPaletteMode();
        
        /// <summary>
        /// A boolean from the component, asked again on every call.
        /// </summary>
        [DispId(290)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [PreserveSig()]
        bool getDisposing();
        
        /// <summary>
        /// Calls into the component only. It does not release the runtime callable wrapper, so
        /// Marshal.ReleaseComObject or garbage collection is still what drops this process's
        /// reference.
        /// </summary>
        [DispId(291)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [PreserveSig()]
        void dispose();
        
        /// <summary>
        /// Keep the object so it can be given to removeOnDispose (274).
        /// </summary>
        [DispId(292)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [PreserveSig()]
        void addOnDispose([In()] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        
        /// <summary>
        /// Takes no arguments and returns nothing.
        /// </summary>
        [DispId(293)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [PreserveSig()]
        void createControl();
        
        /// <summary>
        /// Hidden getter for what setAutoScroll (273) writes.
        /// </summary>
        [DispId(294)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [PreserveSig()]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        bool getAutoScroll();
        
        /// <summary>
        /// getCapture (132) reads it back.
        /// </summary>
        [DispId(295)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [PreserveSig()]
        void setCapture([In()] bool Parameter0);
        
        /// <summary>
        /// Pass the same object that was given to addOnDestroyHandle (213).
        /// </summary>
        [DispId(296)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [PreserveSig()]
        void removeOnDestroyHandle([In()] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        
        /// <summary>
        /// Reverse of sendToBack (202) by name. It takes no arguments and returns nothing.
        /// </summary>
        [DispId(297)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [PreserveSig()]
        void bringToFront();
    }
}
