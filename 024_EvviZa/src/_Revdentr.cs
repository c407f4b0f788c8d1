/*
 * Declares a dispatch-only .NET view of a COM object, so .NET code can call the object's members
 * by dispatch ID instead of through a vtable. A caller gets a reference by casting a
 * runtime-callable wrapper to _Revdentr, and the runtime asks the object for the interface GUID
 * during that cast. After that, every call is turned into an IDispatch::Invoke carrying the
 * member's DispId, and arguments and results are converted to and from VARIANTs. Nothing is stored
 * on the .NET side. Each call reads or changes the live COM object, so what a caller sees depends
 * only on the order and timing of its own calls.
 */
namespace EvviZa
{
    using System;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;
    
    
    /// <summary>
    /// InterfaceType(2) is ComInterfaceType.InterfaceIsIDispatch, and TypeLibType(4096) is
    /// TypeLibTypeFlags.FDispatchable. Because every call goes through IDispatch, the order of
    /// members in this interface has no effect. Only each DispId has to match the member the COM
    /// object exposes under that number. If a DispId is changed, the same C# name silently calls a
    /// different member. If the object does not recognise a DispId, Invoke fails and the caller
    /// receives an exception.
    /// </summary>
    [InterfaceType(2)]
    [ComImport()]
    [Guid("A7EEEF7C-DB51-4E1E-8153-6862F609D75E")]
    [TypeLibType(4096)]
    public interface _Revdentr
    {
        /// <summary>
        /// The argument is sent as an IDispatch pointer, and a null reference goes across as a null
        /// pointer. A managed object passed here is exposed to COM through a COM callable wrapper.
        /// That wrapper keeps the managed object alive for as long as the COM side holds a
        /// reference to it.
        /// </summary>
        [DispId(100)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [PreserveSig()]
        void add([In(), MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        
        /// <summary>
        /// This member takes no arguments and returns nothing, so the only outcome a caller can
        /// observe is an exception. That exception is raised when Invoke reports a failure for
        /// DispId 102.
        /// </summary>
        [DispId(102)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [PreserveSig()]
        void hide();
        
        /// <summary>
        /// This has the same shape as the call above but is sent under DispId 103. The two calls
        /// are separate round trips, so nothing links them on the .NET side.
        /// </summary>
        [DispId(103)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [PreserveSig()]
        void show();
        
        /// <summary>
        /// Both parameters are in/out VARIANTs and both are optional. A C# caller may leave out
        /// either one, and may also drop the ref keyword, because this is a ComImport interface. An
        /// argument that is left out is sent as Type.Missing, which reaches COM as an "argument not
        /// found" VARIANT. Any argument that is supplied can be rewritten by the callee, so the
        /// caller's variable may hold a different value after the call. The returned VARIANT is
        /// unboxed to an object, and an empty VARIANT comes back as null.
        /// </summary>
        [DispId(105)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [PreserveSig()]
        [return: MarshalAs(UnmanagedType.Struct)]
        object wait([In(), Out(), MarshalAs(UnmanagedType.Struct), Optional()] ref object Parameter0, [In(), Out(), MarshalAs(UnmanagedType.Struct), Optional()] ref object Parameter1);
        
        /// <summary>
        /// All three ints are sent by value as 32-bit VARIANT integers. Nothing the component does
        /// to them flows back to the caller. The only result is the returned int.
        /// </summary>
        [DispId(106)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [PreserveSig()]
        int sendMessage([In()] int Parameter0, [In()] int Parameter1, [In()] int Parameter2);
        
        /// <summary>
        /// The VARIANT_BOOL result is converted to a .NET bool. Each call to a getter like this one
        /// asks the COM object again, so nothing is cached between calls.
        /// </summary>
        [DispId(107)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [PreserveSig()]
        bool getRecreatingHandle();
        
        [DispId(108)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [PreserveSig()]
        bool getIsMDIChild();
        
        /// <summary>
        /// TypeLibFunc(64) is TypeLibFuncFlags.FHidden. It only hides the member from type-library
        /// browsers. It has no effect on whether the call can be made or how it is dispatched.
        /// </summary>
        [TypeLibFunc(64)]
        [DispId(109)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [PreserveSig()]
        bool getHelpButton();
        
        /// <summary>
        /// The int is passed through unchanged. This code does no range check, so any value is
        /// forwarded, and an out-of-range value is handled only by the component's own response.
        /// </summary>
        [TypeLibFunc(64)]
        [DispId(110)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [PreserveSig()]
        void setPaletteMode([In()] int Parameter0);
        
        /// <summary>
        /// This member has the same marshaling shape as several others: one IDispatch argument and
        /// no result. Passing an object to the wrong one of them still compiles, because only the
        /// DispId tells them apart.
        /// </summary>
        [DispId(112)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [PreserveSig()]
        void setParent([In(), MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        
        [TypeLibFunc(64)]
        [DispId(113)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [PreserveSig()]
        void resetForeColor();
        
        /// <summary>
        /// This call returns nothing. Closing the COM-side object does not release the .NET
        /// wrapper, which keeps its reference until it is released or finalized.
        /// </summary>
        [DispId(114)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [PreserveSig()]
        void close();
        
        [DispId(115)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [PreserveSig()]
        bool focus();
        
        /// <summary>
        /// Unlike the void members, this one carries a bool result back from the component, which
        /// the caller can test after the call.
        /// </summary>
        [DispId(116)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [PreserveSig()]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object createWindowGraphics();
        
        [TypeLibFunc(64)]
        [DispId(117)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [PreserveSig()]
        int getStartPosition();
        
        /// <summary>
        /// The first parameter has no Optional attribute, so it must always be supplied. The second
        /// may be left out. For example, scale(ref f) sends f and an "argument not found" marker,
        /// and f may be rewritten by the callee before the call returns.
        /// </summary>
        [DispId(118)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [PreserveSig()]
        [return: MarshalAs(UnmanagedType.Struct)]
        object scale([In(), Out(), MarshalAs(UnmanagedType.Struct)] ref object Parameter0, [In(), Out(), MarshalAs(UnmanagedType.Struct), Optional()] ref object Parameter1);
        
        [DispId(119)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [PreserveSig()]
        void setMDIParent([In(), MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        
        /// <summary>
        /// Coordinate getters like this one return a plain int, and each one is a separate Invoke.
        /// Values read across several calls, such as a left edge and a width, are only consistent
        /// if nothing changes the object between those calls.
        /// </summary>
        [DispId(120)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [PreserveSig()]
        int getBottom();
        
        /// <summary>
        /// The bounds come back as an IDispatch object rather than as numbers. The caller must read
        /// its members late-bound, which costs another Invoke for each member read.
        /// </summary>
        [DispId(121)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [PreserveSig()]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object getBounds();
        
        [TypeLibFunc(64)]
        [DispId(122)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [PreserveSig()]
        void setPaletteSource([In(), MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        
        [DispId(123)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [PreserveSig()]
        void resumeLayout();
        
        /// <summary>
        /// This int is computed by the COM object. It is separate from GetHashCode on the .NET
        /// wrapper, which uses managed identity, so the two values can differ for the same object.
        /// </summary>
        [DispId(124)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [PreserveSig()]
        int hashCode();
        
        /// <summary>
        /// The object passed here is sent as an IDispatch pointer. If the component keeps it, that
        /// COM reference keeps the managed object reachable after the call returns.
        /// </summary>
        [DispId(125)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [PreserveSig()]
        void addOnCreateHandle([In(), MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        
        /// <summary>
        /// The region is passed as an IDispatch pointer. A null reference sends a null pointer, and
        /// what the component does with that is decided entirely on the COM side.
        /// </summary>
        [DispId(126)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [PreserveSig()]
        void setRegion([In(), MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        
        [DispId(127)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [PreserveSig()]
        void notifyPaletteChange();
        
        [TypeLibFunc(64)]
        [DispId(128)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [PreserveSig()]
        void setControlBox([In()] bool Parameter0);
        
        /// <summary>
        /// The bool result is evaluated by the component each time it is called, so it may change
        /// between calls as the object's state changes.
        /// </summary>
        [DispId(130)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [PreserveSig()]
        bool canSelect();
        
        [DispId(131)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [PreserveSig()]
        bool getCapture();
        
        /// <summary>
        /// The result is a VARIANT and its runtime type is not fixed by this declaration. If the
        /// component returns a SAFEARRAY, it arrives as a managed array. The caller should test the
        /// returned object's type before casting it.
        /// </summary>
        [DispId(132)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Struct)]
        [PreserveSig()]
        object getControls();
        
        /// <summary>
        /// The point is passed and returned as IDispatch objects. The result is a separate wrapper
        /// from the argument even if both wrap the same COM object.
        /// </summary>
        [DispId(133)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        [PreserveSig()]
        object pointToClient([In(), MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        
        /// <summary>
        /// The first in/out VARIANT is required and the second is optional. The method returns a
        /// VARIANT of its own. Both arguments may be rewritten by the callee, so the caller should
        /// read them again after the call if it needs their values.
        /// </summary>
        [DispId(134)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Struct)]
        [PreserveSig()]
        object setClientSize([In(), Out(), MarshalAs(UnmanagedType.Struct)] ref object Parameter0, [In(), Out(), MarshalAs(UnmanagedType.Struct), Optional()] ref object Parameter1);
        
        /// <summary>
        /// The result is a raw int. No .NET enum is applied here, so the caller must interpret its
        /// value.
        /// </summary>
        [DispId(135)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [PreserveSig()]
        int getDialogResult();
        
        [DispId(136)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        [PreserveSig()]
        object rectToClient([In(), MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        
        [DispId(137)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        [PreserveSig()]
        object getMDIClient();
        
        /// <summary>
        /// The result is read fresh on each call. A value read earlier does not stay in step with
        /// later changes to the object.
        /// </summary>
        [DispId(138)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [PreserveSig()]
        bool getFocused();
        
        [DispId(139)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [PreserveSig()]
        void setBrush([In(), MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        
        [DispId(140)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [PreserveSig()]
        void setActiveControl([In(), MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        
        [TypeLibFunc(64)]
        [DispId(141)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [PreserveSig()]
        void setIsMDIContainer([In()] bool Parameter0);
        
        /// <summary>
        /// The five arguments are sent positionally in the declared order: one IDispatch followed
        /// by four VARIANT_BOOLs. Swapping two of the bool arguments still compiles, because
        /// nothing in their types tells them apart.
        /// </summary>
        [DispId(142)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [PreserveSig()]
        bool selectNextControl([In(), MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In()] bool Parameter1, [In()] bool Parameter2, [In()] bool Parameter3, [In()] bool Parameter4);
        
        [DispId(143)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [PreserveSig()]
        void setOwner([In(), MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        
        [TypeLibFunc(64)]
        [DispId(144)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [PreserveSig()]
        bool shouldPersistAutoScrollPosition();
        
        /// <summary>
        /// The new width is an int sent by value. Reading it back takes a separate call, to
        /// getWidth under DispId 244.
        /// </summary>
        [DispId(145)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [PreserveSig()]
        void setWidth([In()] int Parameter0);
        
        [TypeLibFunc(64)]
        [DispId(146)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        [PreserveSig()]
        object getAutoScrollPosition();
        
        /// <summary>
        /// The result may be null when the component returns a null dispatch pointer, so callers
        /// should check for null before using it.
        /// </summary>
        [DispId(148)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        [PreserveSig()]
        object getParentForm();
        
        [TypeLibFunc(64)]
        [DispId(149)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [PreserveSig()]
        void setAutoScale([In()] bool Parameter0);
        
        [TypeLibFunc(64)]
        [DispId(150)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [PreserveSig()]
        bool getControlBox();
        
        /// <summary>
        /// The argument is a by-value VARIANT. A managed array passed here is sent as a SAFEARRAY
        /// inside that VARIANT, and changes the component makes to the array are not copied back.
        /// </summary>
        [DispId(151)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [PreserveSig()]
        void setControls([In(), MarshalAs(UnmanagedType.Struct)] object Parameter0);
        
        /// <summary>
        /// This member has a single in/out VARIANT with no Optional attribute, so the caller must
        /// always pass a variable. That variable may be overwritten when the call returns.
        /// </summary>
        [DispId(152)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Struct)]
        [PreserveSig()]
        object setAutoScaleBaseSize([In(), Out(), MarshalAs(UnmanagedType.Struct)] ref object Parameter0);
        
        [DispId(153)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Struct)]
        [PreserveSig()]
        object setAutoScrollMargin([In(), Out(), MarshalAs(UnmanagedType.Struct)] ref object Parameter0, [In(), Out(), MarshalAs(UnmanagedType.Struct), Optional()] ref object Parameter1);
        
        /// <summary>
        /// The bool tells only what the component reports at the moment of the call.
        /// </summary>
        [DispId(154)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [PreserveSig()]
        bool getHandleCreated();
        
        [TypeLibFunc(64)]
        [DispId(155)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        [PreserveSig()]
        object getPaletteSource();
        
        [DispId(156)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        [PreserveSig()]
        object getClientRect();
        
        [TypeLibFunc(64)]
        [DispId(157)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        [PreserveSig()]
        object getClientSize();
        
        /// <summary>
        /// Only the first of the four in/out VARIANTs is required. For example, a caller passing x,
        /// y, w and h sends all four. A caller passing only x sends three "argument not found"
        /// markers in place of the rest. Any of the supplied variables may be rewritten by the
        /// callee.
        /// </summary>
        [DispId(158)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Struct)]
        [PreserveSig()]
        object setDesktopBounds([In(), Out(), MarshalAs(UnmanagedType.Struct)] ref object Parameter0, [In(), Out(), MarshalAs(UnmanagedType.Struct), Optional()] ref object Parameter1, [In(), Out(), MarshalAs(UnmanagedType.Struct), Optional()] ref object Parameter2, [In(), Out(), MarshalAs(UnmanagedType.Struct), Optional()] ref object Parameter3);
        
        /// <summary>
        /// The result is a 32-bit int received as it is, with no conversion to IntPtr on the .NET
        /// side.
        /// </summary>
        [DispId(159)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [PreserveSig()]
        int getHandle();
        
        [DispId(161)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [PreserveSig()]
        int getHeight();
        
        /// <summary>
        /// This returns a VARIANT and takes one optional in/out argument. It is a different shape
        /// from DispId 116, which takes no arguments and returns an IDispatch.
        /// </summary>
        [DispId(162)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Struct)]
        [PreserveSig()]
        object createGraphics([In(), Out(), MarshalAs(UnmanagedType.Struct), Optional()] ref object Parameter0);
        
        /// <summary>
        /// The argument goes across as an IDispatch pointer, and only the component's bool result
        /// comes back.
        /// </summary>
        [DispId(163)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [PreserveSig()]
        bool preProcessMessage([In(), MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        
        [DispId(164)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        [PreserveSig()]
        object getTopLevelControl();
        
        /// <summary>
        /// The BSTR result becomes a .NET string, and a null BSTR becomes null. This is separate
        /// from ToString on the .NET wrapper, which never reaches the COM object.
        /// </summary>
        [DispId(165)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.BStr)]
        [PreserveSig()]
        string toString();
        
        [DispId(166)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [PreserveSig()]
        void setControlIndex([In()] int Parameter0);
        
        /// <summary>
        /// This member has the same shape as DispId 192 further down: a required first in/out
        /// VARIANT, an optional second one, and a VARIANT result. Only the DispId decides which
        /// component member runs.
        /// </summary>
        [DispId(167)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Struct)]
        [PreserveSig()]
        object invokeAsync([In(), Out(), MarshalAs(UnmanagedType.Struct)] ref object Parameter0, [In(), Out(), MarshalAs(UnmanagedType.Struct), Optional()] ref object Parameter1);
        
        /// <summary>
        /// The comparison is made by the COM object. The Equals method on the .NET wrapper compares
        /// managed references instead, so the two can disagree.
        /// </summary>
        [DispId(168)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [PreserveSig()]
        bool equals([In(), MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        
        [DispId(169)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        [PreserveSig()]
        object getMergedMenu();
        
        [DispId(170)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        [PreserveSig()]
        object getActiveControl();
        
        [DispId(171)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [PreserveSig()]
        bool getAcceptsChildren();
        
        /// <summary>
        /// The argument is sent as IDispatch and the component evaluates the result.
        /// </summary>
        [DispId(172)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [PreserveSig()]
        bool getChildOf([In(), MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        
        [TypeLibFunc(64)]
        [DispId(173)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [PreserveSig()]
        int getBorderStyle();
        
        [DispId(174)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [PreserveSig()]
        int getTop();
        
        /// <summary>
        /// The argument and the result are both dispatch pointers. The result is null when the
        /// component returns a null pointer.
        /// </summary>
        [DispId(175)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        [PreserveSig()]
        object getService([In(), MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        
        /// <summary>
        /// Both strings are sent by value as BSTRs, and a null string is sent as a null BSTR. The
        /// member returns nothing, so no data flows back through this call.
        /// </summary>
        [DispId(176)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [PreserveSig()]
        void getData([In(), MarshalAs(UnmanagedType.BStr)] string Parameter0, [In(), MarshalAs(UnmanagedType.BStr)] string Parameter1);
        
        [DispId(177)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        [PreserveSig()]
        object getForm();
        
        [TypeLibFunc(64)]
        [DispId(178)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        [PreserveSig()]
        object getIcon();
        
        [DispId(179)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [PreserveSig()]
        int getLeft();
        
        [TypeLibFunc(64)]
        [DispId(180)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        [PreserveSig()]
        object getMenu();
        
        /// <summary>
        /// A null BSTR from the component arrives as a null string rather than an empty one.
        /// </summary>
        [DispId(181)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.BStr)]
        [PreserveSig()]
        string getName();
        
        [TypeLibFunc(64)]
        [DispId(182)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        [PreserveSig()]
        object getCancelButton();
        
        [TypeLibFunc(64)]
        [DispId(183)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [PreserveSig()]
        void setShowInTaskbar([In()] bool Parameter0);
        
        [TypeLibFunc(64)]
        [DispId(184)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        [PreserveSig()]
        object getAcceptButton();
        
        [DispId(185)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        [PreserveSig()]
        object getDesktopBounds();
        
        [TypeLibFunc(64)]
        [DispId(187)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [PreserveSig()]
        int getWindowState();
        
        /// <summary>
        /// The result is an untyped VARIANT. An array result arrives as a managed array whose
        /// element type is set by the component.
        /// </summary>
        [DispId(188)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Struct)]
        [PreserveSig()]
        object getTabList();
        
        /// <summary>
        /// The single in/out argument is optional. When it is left out, an "argument not found"
        /// marker is sent in its place.
        /// </summary>
        [DispId(190)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Struct)]
        [PreserveSig()]
        object invalidate([In(), Out(), MarshalAs(UnmanagedType.Struct), Optional()] ref object Parameter0);
        
        /// <summary>
        /// The string key is sent as a BSTR, and the result is an IDispatch wrapper or null.
        /// </summary>
        [DispId(191)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        [PreserveSig()]
        object getResource([In(), MarshalAs(UnmanagedType.BStr)] string Parameter0);
        
        [DispId(192)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Struct)]
        [PreserveSig()]
        object invoke([In(), Out(), MarshalAs(UnmanagedType.Struct)] ref object Parameter0, [In(), Out(), MarshalAs(UnmanagedType.Struct), Optional()] ref object Parameter1);
        
        [TypeLibFunc(64)]
        [DispId(193)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [PreserveSig()]
        void setBorderStyle([In()] int Parameter0);
        
        /// <summary>
        /// The arguments are sent in the declared order: an IDispatch first, then a VARIANT_BOOL.
        /// </summary>
        [DispId(194)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        [PreserveSig()]
        object getNextControl([In(), MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In()] bool Parameter1);
        
        /// <summary>
        /// Each call asks the component again. The result is not remembered on the .NET side.
        /// </summary>
        [DispId(195)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [PreserveSig()]
        bool checkCloseDialog();
        
        [DispId(196)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        [PreserveSig()]
        object getActiveMDIChild();
        
        [TypeLibFunc(64)]
        [DispId(197)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [PreserveSig()]
        bool getIsMDIContainer();
        
        /// <summary>
        /// This has the same argument shape as addOwnedForm (DispId 215). Mixing up the two
        /// compiles without error, so the DispId is the only thing that selects the action.
        /// </summary>
        [DispId(198)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [PreserveSig()]
        void removeOwnedForm([In(), MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        
        [DispId(199)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [PreserveSig()]
        void sendToBack();
        
        [DispId(200)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        [PreserveSig()]
        object getParent();
        
        [TypeLibFunc(64)]
        [DispId(201)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [PreserveSig()]
        void setWindowState([In()] int Parameter0);
        
        [TypeLibFunc(64)]
        [DispId(202)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [PreserveSig()]
        void setKeyPreview([In()] bool Parameter0);
        
        /// <summary>
        /// Only the first in/out VARIANT is required. The second may be left out and is then sent
        /// as a missing-argument marker.
        /// </summary>
        [DispId(203)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Struct)]
        [PreserveSig()]
        object setDesktopLocation([In(), Out(), MarshalAs(UnmanagedType.Struct)] ref object Parameter0, [In(), Out(), MarshalAs(UnmanagedType.Struct), Optional()] ref object Parameter1);
        
        [TypeLibFunc(64)]
        [DispId(204)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [PreserveSig()]
        bool shouldPersistBackColor();
        
        [DispId(205)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        [PreserveSig()]
        object getDisplayRect();
        
        [TypeLibFunc(64)]
        [DispId(206)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [PreserveSig()]
        bool shouldPersistForeColor();
        
        /// <summary>
        /// An IDispatch and an int go in, and an int result comes back. Both arguments are by
        /// value, so nothing is written back to them.
        /// </summary>
        [DispId(207)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [PreserveSig()]
        int doDragDrop([In(), MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In()] int Parameter1);
        
        [TypeLibFunc(64)]
        [DispId(208)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [PreserveSig()]
        bool getShowInTaskbar();
        
        [DispId(209)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        [PreserveSig()]
        object getMDIParent();
        
        [DispId(210)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [PreserveSig()]
        void addOnDestroyHandle([In(), MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        
        [DispId(211)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [PreserveSig()]
        void suspendLayout();
        
        /// <summary>
        /// The int index is passed unchanged. If the component rejects an index, that is reported
        /// through Invoke as an exception, not as a null result.
        /// </summary>
        [DispId(212)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        [PreserveSig()]
        object getControl([In()] int Parameter0);
        
        [DispId(213)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        [PreserveSig()]
        object getRegion();
        
        /// <summary>
        /// This has the same shape as setDesktopBounds (DispId 158): four in/out VARIANTs, of which
        /// only the first is required. Any supplied argument may be rewritten by the callee.
        /// </summary>
        [DispId(214)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Struct)]
        [PreserveSig()]
        object setBounds([In(), Out(), MarshalAs(UnmanagedType.Struct)] ref object Parameter0, [In(), Out(), MarshalAs(UnmanagedType.Struct), Optional()] ref object Parameter1, [In(), Out(), MarshalAs(UnmanagedType.Struct), Optional()] ref object Parameter2, [In(), Out(), MarshalAs(UnmanagedType.Struct), Optional()] ref object Parameter3);
        
        [DispId(215)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [PreserveSig()]
        void addOwnedForm([In(), MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        
        [TypeLibFunc(64)]
        [DispId(216)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        [PreserveSig()]
        object getAutoScaleBaseSize();
        
        [TypeLibFunc(64)]
        [DispId(217)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        [PreserveSig()]
        object getAutoScrollMargin();
        
        [DispId(218)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [PreserveSig()]
        bool getIsMenuBarContainer();
        
        [DispId(219)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [PreserveSig()]
        void notify();
        
        [DispId(220)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [PreserveSig()]
        void setDialogResult([In()] int Parameter0);
        
        [DispId(221)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        [PreserveSig()]
        object getChildAtPoint([In(), MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        
        /// <summary>
        /// The VARIANT result has to be tested for its runtime type before it is used, for example
        /// checking whether it is an object array.
        /// </summary>
        [DispId(222)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Struct)]
        [PreserveSig()]
        object getMDIChildren();
        
        [DispId(223)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [PreserveSig()]
        bool getDesignMode();
        
        [DispId(225)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [PreserveSig()]
        bool contains([In(), MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        
        [TypeLibFunc(64)]
        [DispId(226)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [PreserveSig()]
        bool getKeyPreview();
        
        [DispId(227)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Struct)]
        [PreserveSig()]
        object getOwnedForms();
        
        [DispId(228)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        [PreserveSig()]
        object pointToScreen([In(), MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        
        /// <summary>
        /// The one in/out argument is optional and may be left out. When supplied, it may come back
        /// changed.
        /// </summary>
        [DispId(229)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Struct)]
        [PreserveSig()]
        object performLayout([In(), Out(), MarshalAs(UnmanagedType.Struct), Optional()] ref object Parameter0);
        
        [DispId(230)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        [PreserveSig()]
        object rectToScreen([In(), MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        
        [DispId(231)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        [PreserveSig()]
        object getPalette();
        
        [DispId(232)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [PreserveSig()]
        bool getCreated();
        
        [DispId(233)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        [PreserveSig()]
        object getContainer();
        
        [DispId(234)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [PreserveSig()]
        void setComponentSite([In(), MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        
        [TypeLibFunc(64)]
        [DispId(235)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [PreserveSig()]
        bool getAutoScale();
        
        [DispId(236)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        [PreserveSig()]
        object getBrush();
        
        /// <summary>
        /// Two ints are sent by value in the declared order. For example, setLocation(10, 20) sends
        /// 10 first and 20 second, and nothing comes back.
        /// </summary>
        [DispId(237)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [PreserveSig()]
        void setLocation([In()] int Parameter0, [In()] int Parameter1);
        
        [DispId(238)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        [PreserveSig()]
        object getClass();
        
        [DispId(239)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [PreserveSig()]
        bool getModal();
        
        [DispId(240)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [PreserveSig()]
        bool getTopLevel();
        
        [DispId(241)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        [PreserveSig()]
        object getOwner();
        
        [DispId(242)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [PreserveSig()]
        int getRight();
        
        [TypeLibFunc(64)]
        [DispId(243)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [PreserveSig()]
        bool shouldPersistFont();
        
        [DispId(244)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [PreserveSig()]
        int getWidth();
        
        [TypeLibFunc(64)]
        [DispId(245)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [PreserveSig()]
        void setTopMost([In()] bool Parameter0);
        
        [TypeLibFunc(64)]
        [DispId(246)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [PreserveSig()]
        void setIcon([In(), MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        
        [DispId(247)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [PreserveSig()]
        void setLeft([In()] int Parameter0);
        
        [TypeLibFunc(64)]
        [DispId(248)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [PreserveSig()]
        void setMenu([In(), MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        
        [DispId(249)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [PreserveSig()]
        void setName([In(), MarshalAs(UnmanagedType.BStr)] string Parameter0);
        
        /// <summary>
        /// This has the same shape as setLocation: two ints sent by value in the declared order,
        /// with no result.
        /// </summary>
        [DispId(250)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [PreserveSig()]
        void setSize([In()] int Parameter0, [In()] int Parameter1);
        
        [DispId(251)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [PreserveSig()]
        void remove([In(), MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        
        [TypeLibFunc(64)]
        [DispId(252)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [PreserveSig()]
        bool getMinimizeBox();
        
        [DispId(253)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [PreserveSig()]
        void notifyAll();
        
        [DispId(254)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [PreserveSig()]
        void componentChanged();
        
        /// <summary>
        /// The argument is a by-value VARIANT. Any changes the component makes to it are not copied
        /// back to the caller.
        /// </summary>
        [DispId(255)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [PreserveSig()]
        void setNewControls([In(), MarshalAs(UnmanagedType.Struct)] object Parameter0);
        
        [DispId(256)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [PreserveSig()]
        void select();
        
        [DispId(257)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [PreserveSig()]
        void setTop([In()] int Parameter0);
        
        [DispId(258)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [PreserveSig()]
        bool getInvokeRequired();
        
        [DispId(259)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [PreserveSig()]
        void setTopLevel([In()] bool Parameter0);
        
        [DispId(260)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [PreserveSig()]
        void setHeight([In()] int Parameter0);
        
        /// <summary>
        /// Invoke is synchronous, so this call does not return to the caller until the component
        /// finishes handling it. The optional in/out argument may be rewritten, and the VARIANT
        /// result is unboxed to an object.
        /// </summary>
        [DispId(261)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Struct)]
        [PreserveSig()]
        object showDialog([In(), Out(), MarshalAs(UnmanagedType.Struct), Optional()] ref object Parameter0);
        
        /// <summary>
        /// The int is forwarded unchanged, and the component decides what each value means.
        /// </summary>
        [DispId(262)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [PreserveSig()]
        void layoutMDI([In()] int Parameter0);
        
        [TypeLibFunc(64)]
        [DispId(263)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [PreserveSig()]
        bool getMaximizeBox();
        
        [DispId(264)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [PreserveSig()]
        void removeOnCreateHandle([In(), MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        
        [TypeLibFunc(64)]
        [DispId(265)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [PreserveSig()]
        void setMinimizeBox([In()] bool Parameter0);
        
        [DispId(266)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [PreserveSig()]
        void update();
        
        [TypeLibFunc(64)]
        [DispId(267)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [PreserveSig()]
        void setAutoScroll([In()] bool Parameter0);
        
        [DispId(268)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [PreserveSig()]
        void removeOnDispose([In(), MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        
        /// <summary>
        /// The count is read on demand. It may differ from the length of an array fetched earlier
        /// if the object changed in between.
        /// </summary>
        [DispId(269)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [PreserveSig()]
        int getControlCount();
        
        [DispId(270)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        [PreserveSig()]
        object getComponentSite();
        
        [DispId(271)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [PreserveSig()]
        int getControlIndex();
        
        [TypeLibFunc(64)]
        [DispId(272)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [PreserveSig()]
        void setCancelButton([In(), MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        
        [DispId(273)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        [PreserveSig()]
        object getDesktopLocation();
        
        [TypeLibFunc(64)]
        [DispId(274)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [PreserveSig()]
        void setAcceptButton([In(), MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        
        [TypeLibFunc(64)]
        [DispId(275)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [PreserveSig()]
        void resetFont();
        
        [TypeLibFunc(64)]
        [DispId(276)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [PreserveSig()]
        void setMaximizeBox([In()] bool Parameter0);
        
        [TypeLibFunc(64)]
        [DispId(277)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [PreserveSig()]
        void setStartPosition([In()] int Parameter0);
        
        [TypeLibFunc(64)]
        [DispId(278)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [PreserveSig()]
        bool getTopMost();
        
        [TypeLibFunc(64)]
        [DispId(279)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [PreserveSig()]
        void setHelpButton([In()] bool Parameter0);
        
        [DispId(280)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [PreserveSig()]
        bool canFocus();
        
        [TypeLibFunc(64)]
        [DispId(281)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [PreserveSig()]
        void setAutoScrollPosition([In(), MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        
        [TypeLibFunc(64)]
        [DispId(282)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [PreserveSig()]
        void resetBackColor();
        
        [TypeLibFunc(64)]
        [DispId(283)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [PreserveSig()]
        int getPaletteMode();
        
        [DispId(284)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [PreserveSig()]
        bool getDisposing();
        
        /// <summary>
        /// This runs the component's own member. It does not release the .NET wrapper, which still
        /// holds its COM reference until Marshal.ReleaseComObject is called or the wrapper is
        /// finalized.
        /// </summary>
        [DispId(285)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [PreserveSig()]
        void dispose();
        
        [DispId(286)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [PreserveSig()]
        void addOnDispose([In(), MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        
        [DispId(287)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [PreserveSig()]
        void createControl();
        
        [TypeLibFunc(64)]
        [DispId(288)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [PreserveSig()]
        bool getAutoScroll();
        
        /// <summary>
        /// The bool is sent as a VARIANT_BOOL by value, and the member returns nothing.
        /// </summary>
        [DispId(289)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [PreserveSig()]
        void setCapture([In()] bool Parameter0);
        
        [DispId(290)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [PreserveSig()]
        void removeOnDestroyHandle([In(), MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        
        /// <summary>
        /// This is the last member. Any new member added to this interface must carry a DispId that
        /// the COM object actually exposes, or calls to it fail at run time.
        /// </summary>
        [DispId(291)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [PreserveSig()]
        void bringToFront();
    }
}
