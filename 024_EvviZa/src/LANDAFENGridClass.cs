/*
 * Exposes a native grid control to .NET as a COM class whose every member is forwarded to the
 * native object. No member has a managed body and the class holds no fields, so all grid state,
 * including position, selection and the bound record set, lives only on the native side and is
 * read fresh on each call. Arguments cross the boundary by COM marshaling: objects go as IDispatch
 * pointers, object parameters marked Struct go as VARIANTs, strings go as BSTRs, and ints and
 * bools go by value. Notifications can arrive through the declared event source interface or
 * through the add/remove registration methods. Any required call order is the native component's
 * rule; the wrapper enforces none.
 */
namespace EvviZa
{
    using System;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    /// <summary>
    /// ComImport with this Guid makes `new LANDAFENGridClass()` ask COM to create the object
    /// registered under that class id, so creation throws a COMException on a machine where the
    /// class is not registered. ClassInterfaceType.None gives the type no automatic class
    /// interface, so callers reach it through the interfaces it lists. The ComSourceInterfaces
    /// string names the event interfaces, separated by nulls and ended by a double null; there is
    /// one here. Implementing the _Event interface is what lets .NET code attach handlers to those
    /// events with +=.
    /// </summary>
    [ComImport, Guid("8543A51A-37E1-4ACB-AE55-3AF5E28D3417"), ClassInterface(ClassInterfaceType.None), TypeLibType(TypeLibTypeFlags.FCanCreate | TypeLibTypeFlags.FControl), ComSourceInterfaces("EvviZa._DBWGridEvents\0\0")]
    public class LANDAFENGridClass : _DBWGrid, LANDAFENGrid, _DBWGridEvents_Event
    {
        /// <summary>
        /// Every member uses InternalCall and extern, so the runtime routes the call to the native
        /// object and nothing runs in managed code first. DispId is the member's dispatch id, which
        /// late-bound callers use in place of the name. The argument is passed as an IDispatch
        /// pointer, so it must be a COM object or a COM-visible .NET object. remove at DispId 267
        /// is the counterpart, and because the wrapper keeps no list, a caller must hold its own
        /// reference to undo an add.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(100)]
        public virtual extern void add([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        /// <summary>
        /// Has no arguments and no result, and the wrapper keeps no visible flag. The current state
        /// can only come from the native side, and show below is the counterpart.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(102)]
        public virtual extern void hide();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(103)]
        public virtual extern void show();
        /// <summary>
        /// Both arguments are optional VARIANTs passed by reference. From C#, an omitted one is
        /// passed as Type.Missing, which reaches native code as a "parameter not found" VARIANT
        /// rather than as null. Because they are [In, Out], native code may overwrite the caller's
        /// variables, and their runtime type can change after the call. The result is a VARIANT
        /// that arrives as object and needs a type check before any cast.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(105)]
        [return: MarshalAs(UnmanagedType.Struct)]
        public virtual extern object wait([In, Out, Optional, MarshalAs(UnmanagedType.Struct)] ref object Parameter0, [In, Out, Optional, MarshalAs(UnmanagedType.Struct)] ref object Parameter1);
        /// <summary>
        /// Three ints go by value and one int comes back. The wrapper does no translation or range
        /// check, so the meaning and valid range of each value are set entirely by the native side.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(106)]
        public virtual extern int sendMessage([In] int Parameter0, [In] int Parameter1, [In] int Parameter2);
        /// <summary>
        /// A bool with no MarshalAs uses the COM default of VARIANT_BOOL here, and the marshaler
        /// converts it to a .NET bool on return.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(107)]
        public virtual extern bool getRecreatingHandle();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(108)]
        public virtual extern bool getIsMDIChild();
        /// <summary>
        /// FHidden only hides the member from type-library browsers. The member can still be called
        /// from C# like any other.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(109), TypeLibFunc(TypeLibFuncFlags.FHidden)]
        public virtual extern bool getHelpButton();
        /// <summary>
        /// The BSTR result arrives as a managed string, and a null BSTR from native code arrives as
        /// null, so callers should allow for that.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(110)]
        [return: MarshalAs(UnmanagedType.BStr)]
        public virtual extern string getWorkingSet();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(111), TypeLibFunc(TypeLibFuncFlags.FHidden)]
        public virtual extern void setPaletteMode([In] int Parameter0);
        /// <summary>
        /// Attaches by object reference, while setParenthHandle at DispId 123 attaches by an int
        /// and setMDIParent by another object. These are separate native calls, and the wrapper
        /// does not reconcile them.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(113)]
        public virtual extern void setParent([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(114), TypeLibFunc(TypeLibFuncFlags.FHidden)]
        public virtual extern void resetForeColor();
        /// <summary>
        /// Takes no arguments. It does not release the runtime's COM reference, so the wrapper
        /// object stays usable as a reference after the call.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(115)]
        public virtual extern void close();
        /// <summary>
        /// Returns the native result as a bool. canFocus at DispId 297 is a separate query, and
        /// nothing here links the two.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(116)]
        public virtual extern bool focus();
        /// <summary>
        /// Returns an IDispatch, unlike createGraphics at DispId 168, which takes an optional
        /// VARIANT and returns a VARIANT. The two results need different handling by the caller.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(117)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object createWindowGraphics();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(118), TypeLibFunc(TypeLibFuncFlags.FHidden)]
        public virtual extern int getStartPosition();
        /// <summary>
        /// Only the first VARIANT lacks Optional, so it must always carry a real value, while the
        /// second may be Type.Missing. Both are by reference, so native code can write back into
        /// either one.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(119)]
        [return: MarshalAs(UnmanagedType.Struct)]
        public virtual extern object scale([In, Out, MarshalAs(UnmanagedType.Struct)] ref object Parameter0, [In, Out, Optional, MarshalAs(UnmanagedType.Struct)] ref object Parameter1);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(120)]
        public virtual extern void setMDIParent([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        /// <summary>
        /// getBottom, getLeft, getTop, getRight, getWidth and getHeight are each a separate native
        /// call. None is cached or derived from another here, so each read reflects the native
        /// state at the moment of that call.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(121)]
        public virtual extern int getBottom();
        /// <summary>
        /// Returns an IDispatch object, not ints, so its members must be reached through late
        /// binding or a matching interface.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(122)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object getBounds();
        /// <summary>
        /// Takes a plain int by value, with no conversion. setParent takes an object, so pick the
        /// one that matches what the caller holds.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(123)]
        public virtual extern void setParenthHandle([In] int Parameter0);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(124), TypeLibFunc(TypeLibFuncFlags.FHidden)]
        public virtual extern void setPaletteSource([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        /// <summary>
        /// suspendLayout at DispId 222 is the counterpart. The wrapper keeps no count of suspends,
        /// so any pairing or nesting rule lies between the caller and the native grid.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(125)]
        public virtual extern void resumeLayout();
        /// <summary>
        /// hashCode, equals, toString, getClass, wait, notify and notifyAll are lowercase COM
        /// methods. Because C# is case-sensitive, they are new members and do not override
        /// GetHashCode, Equals or ToString, and calling those .NET methods on the wrapper never
        /// reaches the native versions.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(126)]
        public virtual extern int hashCode();
        /// <summary>
        /// removeOnCreateHandle at DispId 281 is the counterpart. The wrapper stores nothing, so
        /// removal depends on the caller passing back an object it kept.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(127)]
        public virtual extern void addOnCreateHandle([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        /// <summary>
        /// getRegion at DispId 224 reads the region back as an IDispatch. Nothing here caches the
        /// object that was set.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(128)]
        public virtual extern void setRegion([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(129)]
        public virtual extern void notifyPaletteChange();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(130), TypeLibFunc(TypeLibFuncFlags.FHidden)]
        public virtual extern void setControlBox([In] bool Parameter0);
        /// <summary>
        /// selectAll, invertSelection and select take no arguments and return nothing. Any change
        /// they make is visible only through the native selection queries such as getSelectedRows.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(131)]
        public virtual extern void selectAll();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(133)]
        public virtual extern bool canSelect();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(134)]
        public virtual extern bool getCapture();
        /// <summary>
        /// The VARIANT comes back as object, whose runtime type is chosen by native code. An empty
        /// VARIANT arrives as null, so test for that before casting.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(135)]
        [return: MarshalAs(UnmanagedType.Struct)]
        public virtual extern object getControls();
        /// <summary>
        /// pointToClient, rectToClient, pointToScreen and rectToScreen all take one IDispatch and
        /// return one. The caller supplies and receives native point or rectangle objects, not .NET
        /// structs.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(136)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object pointToClient([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        /// <summary>
        /// The first VARIANT is required and the second is optional. Both are by reference and may
        /// be rewritten by native code, and the result is another VARIANT.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(137)]
        [return: MarshalAs(UnmanagedType.Struct)]
        public virtual extern object setClientSize([In, Out, MarshalAs(UnmanagedType.Struct)] ref object Parameter0, [In, Out, Optional, MarshalAs(UnmanagedType.Struct)] ref object Parameter1);
        /// <summary>
        /// Returns a plain int, and setDialogResult at DispId 233 writes one. The wrapper defines
        /// no named values for it.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(138)]
        public virtual extern int getDialogResult();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(139)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object rectToClient([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(140)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object getMDIClient();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(141)]
        public virtual extern bool getFocused();
        /// <summary>
        /// getBrush at DispId 250 is the read counterpart. The argument is marshaled as IDispatch,
        /// so it must be a COM-reachable object.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(142)]
        public virtual extern void setBrush([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(143)]
        public virtual extern void setActiveControl([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(144), TypeLibFunc(TypeLibFuncFlags.FHidden)]
        public virtual extern void setIsMDIContainer([In] bool Parameter0);
        /// <summary>
        /// Takes one IDispatch and four bools by value, in order. Since they are named Parameter0
        /// to Parameter4, named arguments add no clarity, and swapping two of the bools compiles
        /// silently.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(145)]
        public virtual extern bool selectNextControl([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In] bool Parameter1, [In] bool Parameter2, [In] bool Parameter3, [In] bool Parameter4);
        /// <summary>
        /// getOwner at DispId 255 reads back, and addOwnedForm and removeOwnedForm manage the
        /// reverse link. The wrapper keeps none of these links in step.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(146)]
        public virtual extern void setOwner([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(147), TypeLibFunc(TypeLibFuncFlags.FHidden)]
        public virtual extern bool shouldPersistAutoScrollPosition();
        /// <summary>
        /// setWidth, setHeight, setSize, setLocation and setBounds can all change geometry. The
        /// wrapper does not coordinate them, so later calls simply follow earlier ones on the
        /// native side.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(148)]
        public virtual extern void setWidth([In] int Parameter0);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(149), TypeLibFunc(TypeLibFuncFlags.FHidden)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object getAutoScrollPosition();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(151)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object getParentForm();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(152), TypeLibFunc(TypeLibFuncFlags.FHidden)]
        public virtual extern void setAutoScale([In] bool Parameter0);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(153), TypeLibFunc(TypeLibFuncFlags.FHidden)]
        public virtual extern bool getControlBox();
        /// <summary>
        /// The VARIANT is [In] only and by value, so unlike setClientSize, nothing is written back
        /// into the caller's variable.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(154)]
        public virtual extern void setControls([In, MarshalAs(UnmanagedType.Struct)] object Parameter0);
        /// <summary>
        /// Has a single required VARIANT by reference. There is no Optional here, so Type.Missing
        /// is not accepted as "leave out".
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(155)]
        [return: MarshalAs(UnmanagedType.Struct)]
        public virtual extern object setAutoScaleBaseSize([In, Out, MarshalAs(UnmanagedType.Struct)] ref object Parameter0);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(156)]
        [return: MarshalAs(UnmanagedType.Struct)]
        public virtual extern object setAutoScrollMargin([In, Out, MarshalAs(UnmanagedType.Struct)] ref object Parameter0, [In, Out, Optional, MarshalAs(UnmanagedType.Struct)] ref object Parameter1);
        /// <summary>
        /// Passes the record set as an IDispatch pointer, and the wrapper keeps no copy or
        /// reference of its own. DataRefresh at DispId 240 is a separate call that takes no
        /// argument and so acts on whatever the native side currently holds.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(157)]
        public virtual extern void setRecordset([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        /// <summary>
        /// getHandleCreated and getCreated at DispId 246 are separate native queries, and the
        /// wrapper does not combine them.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(158)]
        public virtual extern bool getHandleCreated();
        /// <summary>
        /// Takes an int by value and returns a VARIANT, so the caller must check the runtime type
        /// of the result.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(159)]
        [return: MarshalAs(UnmanagedType.Struct)]
        public virtual extern object iconToPicture([In] int Parameter0);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(160), TypeLibFunc(TypeLibFuncFlags.FHidden)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object getPaletteSource();
        /// <summary>
        /// Returns an IDispatch rectangle, while getClientSize at DispId 162 returns an IDispatch
        /// size. setClientSize, by contrast, works with VARIANTs.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(161)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object getClientRect();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(162), TypeLibFunc(TypeLibFuncFlags.FHidden)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object getClientSize();
        /// <summary>
        /// Takes four VARIANTs by reference, of which only the first is required. Pass Type.Missing
        /// for any omitted one, and expect native code possibly to rewrite any of them.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(163)]
        [return: MarshalAs(UnmanagedType.Struct)]
        public virtual extern object setDesktopBounds([In, Out, MarshalAs(UnmanagedType.Struct)] ref object Parameter0, [In, Out, Optional, MarshalAs(UnmanagedType.Struct)] ref object Parameter1, [In, Out, Optional, MarshalAs(UnmanagedType.Struct)] ref object Parameter2, [In, Out, Optional, MarshalAs(UnmanagedType.Struct)] ref object Parameter3);
        /// <summary>
        /// The handle comes back as a 32-bit int, the same type that sendMessage and
        /// setParenthHandle take. No conversion to IntPtr happens here.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(164)]
        public virtual extern int getHandle();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(166)]
        public virtual extern int getHeight();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(167)]
        public virtual extern void invertSelection();
        /// <summary>
        /// The single optional VARIANT may be Type.Missing. The VARIANT result arrives as object
        /// and must be type-checked before use.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(168)]
        [return: MarshalAs(UnmanagedType.Struct)]
        public virtual extern object createGraphics([In, Out, Optional, MarshalAs(UnmanagedType.Struct)] ref object Parameter0);
        /// <summary>
        /// Passes an IDispatch and returns a bool. The wrapper adds no filtering of its own before
        /// forwarding.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(169)]
        public virtual extern bool preProcessMessage([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(170)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object getTopLevelControl();
        /// <summary>
        /// Takes a bool by value. No matching getter is declared in this class, so the value cannot
        /// be read back through it.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(171)]
        public virtual extern void setSelectFirstRow([In] bool Parameter0);
        /// <summary>
        /// Returns a BSTR as a managed string, and is unrelated to the ToString that every .NET
        /// object has.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(172)]
        [return: MarshalAs(UnmanagedType.BStr)]
        public virtual extern string toString();
        /// <summary>
        /// getControlIndex at DispId 288 is the read counterpart. The int is passed unchecked, so
        /// any range rule belongs to the native grid.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(173)]
        public virtual extern void setControlIndex([In] int Parameter0);
        /// <summary>
        /// Has the same shape as invoke at DispId 203: a required VARIANT, an optional one and a
        /// VARIANT result, all by reference. Only the native side tells the two apart.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(174)]
        [return: MarshalAs(UnmanagedType.Struct)]
        public virtual extern object invokeAsync([In, Out, MarshalAs(UnmanagedType.Struct)] ref object Parameter0, [In, Out, Optional, MarshalAs(UnmanagedType.Struct)] ref object Parameter1);
        /// <summary>
        /// Compares through native code with an IDispatch argument. The C# == operator on two
        /// wrappers still compares .NET references and never calls this.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(175)]
        public virtual extern bool equals([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(176)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object getMergedMenu();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(177)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object getActiveControl();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(178)]
        public virtual extern bool getAcceptsChildren();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(179)]
        public virtual extern bool getChildOf([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(180), TypeLibFunc(TypeLibFuncFlags.FHidden)]
        public virtual extern int getBorderStyle();
        /// <summary>
        /// getRow and setRow at DispId 273 use a plain int, and getRows reports a separate int. The
        /// wrapper relates none of them and checks no bounds.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(181)]
        public virtual extern int getRow();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(182)]
        public virtual extern int getTop();
        /// <summary>
        /// Takes an IDispatch key and returns an IDispatch object. A caller that needs a typed
        /// interface must cast the result.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(183)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object getService([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(184)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object getForm();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(185), TypeLibFunc(TypeLibFuncFlags.FHidden)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object getIcon();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(186)]
        public virtual extern int getLeft();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(187), TypeLibFunc(TypeLibFuncFlags.FHidden)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object getMenu();
        /// <summary>
        /// setName at DispId 264 writes the value as a BSTR, and this reads it back. A null string
        /// passes as a null BSTR.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(188)]
        [return: MarshalAs(UnmanagedType.BStr)]
        public virtual extern string getName();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(189)]
        public virtual extern int getRows();
        /// <summary>
        /// removeOnChangeSelection at DispId 266 is the counterpart. As with the other add/remove
        /// pairs, the caller must keep the registered object to be able to remove it.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(190)]
        public virtual extern void addOnChangeSelection([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(191), TypeLibFunc(TypeLibFuncFlags.FHidden)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object getCancelButton();
        /// <summary>
        /// Has no arguments or result. It leaves the runtime's own COM reference to the object
        /// unchanged.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(192)]
        public virtual extern void freeResources();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(193), TypeLibFunc(TypeLibFuncFlags.FHidden)]
        public virtual extern void setShowInTaskbar([In] bool Parameter0);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(194), TypeLibFunc(TypeLibFuncFlags.FHidden)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object getAcceptButton();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(195)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object getDesktopBounds();
        /// <summary>
        /// Takes a bool by value. The wrapper records nothing, so the setting exists only on the
        /// native side.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(196)]
        public virtual extern void notifyWhenNeedToOpenDocument([In] bool Parameter0);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(198), TypeLibFunc(TypeLibFuncFlags.FHidden)]
        public virtual extern int getWindowState();
        /// <summary>
        /// Returns a VARIANT as object, and an empty one arrives as null. Check the runtime type
        /// before iterating or casting.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(199)]
        [return: MarshalAs(UnmanagedType.Struct)]
        public virtual extern object getTabList();
        /// <summary>
        /// The optional VARIANT may be Type.Missing, and the result is a VARIANT.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(201)]
        [return: MarshalAs(UnmanagedType.Struct)]
        public virtual extern object invalidate([In, Out, Optional, MarshalAs(UnmanagedType.Struct)] ref object Parameter0);
        /// <summary>
        /// The string goes as a BSTR and the result comes back as an IDispatch, which may need late
        /// binding to use.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(202)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object getResource([In, MarshalAs(UnmanagedType.BStr)] string Parameter0);
        /// <summary>
        /// The first VARIANT is required and the second optional, both by reference. The result is
        /// a VARIANT, and invokeAsync at DispId 174 has the same shape.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(203)]
        [return: MarshalAs(UnmanagedType.Struct)]
        public virtual extern object invoke([In, Out, MarshalAs(UnmanagedType.Struct)] ref object Parameter0, [In, Out, Optional, MarshalAs(UnmanagedType.Struct)] ref object Parameter1);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(204), TypeLibFunc(TypeLibFuncFlags.FHidden)]
        public virtual extern void setBorderStyle([In] int Parameter0);
        /// <summary>
        /// Takes an IDispatch and a bool by value, in that order, and returns an IDispatch.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(205)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object getNextControl([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In] bool Parameter1);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(206)]
        public virtual extern bool checkCloseDialog();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(207)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object getActiveMDIChild();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(208), TypeLibFunc(TypeLibFuncFlags.FHidden)]
        public virtual extern bool getIsMDIContainer();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(209)]
        public virtual extern void removeOwnedForm([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        /// <summary>
        /// bringToFront at DispId 309 is the opposite call. Neither takes arguments, and the
        /// wrapper records no z-order.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(210)]
        public virtual extern void sendToBack();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(211)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object getParent();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(212), TypeLibFunc(TypeLibFuncFlags.FHidden)]
        public virtual extern void setWindowState([In] int Parameter0);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(213), TypeLibFunc(TypeLibFuncFlags.FHidden)]
        public virtual extern void setKeyPreview([In] bool Parameter0);
        /// <summary>
        /// The first VARIANT is required and the second optional, both by reference and writable by
        /// native code.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(214)]
        [return: MarshalAs(UnmanagedType.Struct)]
        public virtual extern object setDesktopLocation([In, Out, MarshalAs(UnmanagedType.Struct)] ref object Parameter0, [In, Out, Optional, MarshalAs(UnmanagedType.Struct)] ref object Parameter1);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(215), TypeLibFunc(TypeLibFuncFlags.FHidden)]
        public virtual extern bool shouldPersistBackColor();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(216)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object getDisplayRect();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(217), TypeLibFunc(TypeLibFuncFlags.FHidden)]
        public virtual extern bool shouldPersistForeColor();
        /// <summary>
        /// Takes an IDispatch and an int by value and returns an int. The wrapper gives no meaning
        /// to either int.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(218)]
        public virtual extern int doDragDrop([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In] int Parameter1);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(219), TypeLibFunc(TypeLibFuncFlags.FHidden)]
        public virtual extern bool getShowInTaskbar();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(220)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object getMDIParent();
        /// <summary>
        /// removeOnDestroyHandle at DispId 307 is the counterpart. The caller keeps the object,
        /// because the wrapper stores nothing.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(221)]
        public virtual extern void addOnDestroyHandle([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(222)]
        public virtual extern void suspendLayout();
        /// <summary>
        /// The index is passed unchanged with no check against getControlCount. Any range rule, and
        /// what happens outside it, belongs to the native component.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(223)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object getControl([In] int Parameter0);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(224)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object getRegion();
        /// <summary>
        /// Only the first of the four VARIANTs is required, while the rest may be Type.Missing. All
        /// four are by reference, so native code can write back into them.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(225)]
        [return: MarshalAs(UnmanagedType.Struct)]
        public virtual extern object setBounds([In, Out, MarshalAs(UnmanagedType.Struct)] ref object Parameter0, [In, Out, Optional, MarshalAs(UnmanagedType.Struct)] ref object Parameter1, [In, Out, Optional, MarshalAs(UnmanagedType.Struct)] ref object Parameter2, [In, Out, Optional, MarshalAs(UnmanagedType.Struct)] ref object Parameter3);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(226)]
        public virtual extern void addOwnedForm([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(227), TypeLibFunc(TypeLibFuncFlags.FHidden)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object getAutoScaleBaseSize();
        /// <summary>
        /// getSelectedRows, getSelectedUids and getValueForSelectedRow each query the native
        /// selection at the moment they are called, with no snapshot taken. If the selection
        /// changes between calls, their results can describe different rows.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(228)]
        public virtual extern int getSelectedRows();
        /// <summary>
        /// Returns all the selection's ids as one BSTR string. The wrapper does no splitting or
        /// parsing of it.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(229)]
        [return: MarshalAs(UnmanagedType.BStr)]
        public virtual extern string getSelectedUids();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(230), TypeLibFunc(TypeLibFuncFlags.FHidden)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object getAutoScrollMargin();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(231)]
        public virtual extern bool getIsMenuBarContainer();
        /// <summary>
        /// notify, notifyAll and wait are native COM methods. They have no tie to .NET Monitor or
        /// thread synchronization.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(232)]
        public virtual extern void notify();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(233)]
        public virtual extern void setDialogResult([In] int Parameter0);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(234)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object getChildAtPoint([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        /// <summary>
        /// Returns a VARIANT as object, and an empty VARIANT arrives as null.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(235)]
        [return: MarshalAs(UnmanagedType.Struct)]
        public virtual extern object getMDIChildren();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(236)]
        public virtual extern bool getDesignMode();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(238)]
        public virtual extern bool contains([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(239), TypeLibFunc(TypeLibFuncFlags.FHidden)]
        public virtual extern bool getKeyPreview();
        /// <summary>
        /// Its name is capitalized, unlike its neighbours, and C# requires it to be spelled
        /// exactly. It takes no arguments, so it works on whatever record set the native side
        /// currently holds from setRecordset.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(240)]
        public virtual extern void DataRefresh();
        /// <summary>
        /// Returns a VARIANT whose runtime type is set by native code, so test it before use.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(241)]
        [return: MarshalAs(UnmanagedType.Struct)]
        public virtual extern object getOwnedForms();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(242)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object pointToScreen([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        /// <summary>
        /// The optional VARIANT may be Type.Missing, and the result is a VARIANT.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(243)]
        [return: MarshalAs(UnmanagedType.Struct)]
        public virtual extern object performLayout([In, Out, Optional, MarshalAs(UnmanagedType.Struct)] ref object Parameter0);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(244)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object rectToScreen([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(245)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object getPalette();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(246)]
        public virtual extern bool getCreated();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(247)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object getContainer();
        /// <summary>
        /// getComponentSite at DispId 287 reads back the IDispatch that is set here.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(248)]
        public virtual extern void setComponentSite([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(249), TypeLibFunc(TypeLibFuncFlags.FHidden)]
        public virtual extern bool getAutoScale();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(250)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object getBrush();
        /// <summary>
        /// Takes two ints by value, in the order Parameter0 then Parameter1, with no check.
        /// Swapping them compiles without warning.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(251)]
        public virtual extern void setLocation([In] int Parameter0, [In] int Parameter1);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(252)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object getClass();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(253)]
        public virtual extern bool getModal();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(254)]
        public virtual extern bool getTopLevel();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(255)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object getOwner();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(256)]
        public virtual extern int getRight();
        /// <summary>
        /// Passes the string as a BSTR. The wrapper keeps no copy, so the value exists only on the
        /// native side.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(257)]
        public virtual extern void setCurrentUser([In, MarshalAs(UnmanagedType.BStr)] string Parameter0);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(258), TypeLibFunc(TypeLibFuncFlags.FHidden)]
        public virtual extern bool shouldPersistFont();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(259)]
        public virtual extern int getWidth();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(260), TypeLibFunc(TypeLibFuncFlags.FHidden)]
        public virtual extern void setTopMost([In] bool Parameter0);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(261), TypeLibFunc(TypeLibFuncFlags.FHidden)]
        public virtual extern void setIcon([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(262)]
        public virtual extern void setLeft([In] int Parameter0);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(263), TypeLibFunc(TypeLibFuncFlags.FHidden)]
        public virtual extern void setMenu([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(264)]
        public virtual extern void setName([In, MarshalAs(UnmanagedType.BStr)] string Parameter0);
        /// <summary>
        /// Takes two ints by value, unchecked. It overlaps with setWidth, setHeight and setBounds,
        /// and the native side applies whichever call comes last.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(265)]
        public virtual extern void setSize([In] int Parameter0, [In] int Parameter1);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(266)]
        public virtual extern void removeOnChangeSelection([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        /// <summary>
        /// The counterpart of add at DispId 100. The argument must be an object the caller kept,
        /// because the wrapper has no record of what was added.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(267)]
        public virtual extern void remove([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(268), TypeLibFunc(TypeLibFuncFlags.FHidden)]
        public virtual extern bool getMinimizeBox();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(269)]
        public virtual extern void notifyAll();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(270)]
        public virtual extern void componentChanged();
        /// <summary>
        /// The VARIANT is [In] only and by value, so the caller's variable is never rewritten.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(271)]
        public virtual extern void setNewControls([In, MarshalAs(UnmanagedType.Struct)] object Parameter0);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(272)]
        public virtual extern void select();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(273)]
        public virtual extern void setRow([In] int Parameter0);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(274)]
        public virtual extern void setTop([In] int Parameter0);
        /// <summary>
        /// Returns a bool from native code and decides nothing itself. invoke and invokeAsync are
        /// separate calls.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(275)]
        public virtual extern bool getInvokeRequired();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(276)]
        public virtual extern void setTopLevel([In] bool Parameter0);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(277)]
        public virtual extern void setHeight([In] int Parameter0);
        /// <summary>
        /// The optional VARIANT may be Type.Missing. The VARIANT result arrives as object and must
        /// be type-checked.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(278)]
        [return: MarshalAs(UnmanagedType.Struct)]
        public virtual extern object showDialog([In, Out, Optional, MarshalAs(UnmanagedType.Struct)] ref object Parameter0);
        /// <summary>
        /// Passes the int unchanged. Its valid values are defined only by the native side.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(279)]
        public virtual extern void layoutMDI([In] int Parameter0);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(280), TypeLibFunc(TypeLibFuncFlags.FHidden)]
        public virtual extern bool getMaximizeBox();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(281)]
        public virtual extern void removeOnCreateHandle([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(282), TypeLibFunc(TypeLibFuncFlags.FHidden)]
        public virtual extern void setMinimizeBox([In] bool Parameter0);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(283)]
        public virtual extern void update();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(284), TypeLibFunc(TypeLibFuncFlags.FHidden)]
        public virtual extern void setAutoScroll([In] bool Parameter0);
        /// <summary>
        /// addOnDispose at DispId 303 is the counterpart, and the caller keeps the registered
        /// object.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(285)]
        public virtual extern void removeOnDispose([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(286)]
        public virtual extern int getControlCount();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(287)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object getComponentSite();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(288)]
        public virtual extern int getControlIndex();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(289), TypeLibFunc(TypeLibFuncFlags.FHidden)]
        public virtual extern void setCancelButton([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(290)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object getDesktopLocation();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(291), TypeLibFunc(TypeLibFuncFlags.FHidden)]
        public virtual extern void setAcceptButton([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(292), TypeLibFunc(TypeLibFuncFlags.FHidden)]
        public virtual extern void resetFont();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(293), TypeLibFunc(TypeLibFuncFlags.FHidden)]
        public virtual extern void setMaximizeBox([In] bool Parameter0);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(294), TypeLibFunc(TypeLibFuncFlags.FHidden)]
        public virtual extern void setStartPosition([In] int Parameter0);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(295), TypeLibFunc(TypeLibFuncFlags.FHidden)]
        public virtual extern bool getTopMost();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(296), TypeLibFunc(TypeLibFuncFlags.FHidden)]
        public virtual extern void setHelpButton([In] bool Parameter0);
        /// <summary>
        /// Returns a native bool. It is independent of focus and canSelect, which are separate
        /// calls.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(297)]
        public virtual extern bool canFocus();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(298), TypeLibFunc(TypeLibFuncFlags.FHidden)]
        public virtual extern void setAutoScrollPosition([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(299), TypeLibFunc(TypeLibFuncFlags.FHidden)]
        public virtual extern void resetBackColor();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(300), TypeLibFunc(TypeLibFuncFlags.FHidden)]
        public virtual extern int getPaletteMode();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(301)]
        public virtual extern bool getDisposing();
        /// <summary>
        /// Calls the native dispose method. The runtime's COM reference held by this wrapper lasts
        /// until Marshal.ReleaseComObject is called or the wrapper is finalized.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(302)]
        public virtual extern void dispose();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(303)]
        public virtual extern void addOnDispose([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        /// <summary>
        /// Takes no arguments and returns nothing. getCreated and getHandleCreated are the calls
        /// that report state afterwards.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(304)]
        public virtual extern void createControl();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(305), TypeLibFunc(TypeLibFuncFlags.FHidden)]
        public virtual extern bool getAutoScroll();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(306)]
        public virtual extern void setCapture([In] bool Parameter0);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(307)]
        public virtual extern void removeOnDestroyHandle([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        /// <summary>
        /// Takes a bool by value. No getter is declared here to read it back.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(308)]
        public virtual extern void setQuickPreviewEnabled([In] bool Parameter0);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(309)]
        public virtual extern void bringToFront();
        /// <summary>
        /// The string goes as a BSTR and the result returns as one. The wrapper chooses no row
        /// itself and works on whatever the native selection is at the time of the call.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(310)]
        [return: MarshalAs(UnmanagedType.BStr)]
        public virtual extern string getValueForSelectedRow([In, MarshalAs(UnmanagedType.BStr)] string Parameter0);

        // The events of _DBWGridEvents, advised through _DBWGridEvents_EventProvider.
        public virtual extern event _DBWGridEvents_clickEventHandler click;
        public virtual extern event _DBWGridEvents_helpEventHandler help;
        public virtual extern event _DBWGridEvents_moveEventHandler move;
        public virtual extern event _DBWGridEvents_keyUpEventHandler keyUp;
        public virtual extern event _DBWGridEvents_paintEventHandler paint;
        public virtual extern event _DBWGridEvents_keyDownEventHandler keyDown;
        public virtual extern event _DBWGridEvents_doubleClickEventHandler doubleClick;
        public virtual extern event _DBWGridEvents_layoutEventHandler layout;
        public virtual extern event _DBWGridEvents_mouseDownEventHandler mouseDown;
        public virtual extern event _DBWGridEvents_mouseMoveEventHandler mouseMove;
        public virtual extern event _DBWGridEvents_RequestOpenEventHandler RequestOpen;
        public virtual extern event _DBWGridEvents_keyPressEventHandler keyPress;
        public virtual extern event _DBWGridEvents_resizeEventHandler resize;
        public virtual extern event _DBWGridEvents_mouseEnterEventHandler mouseEnter;
        public virtual extern event _DBWGridEvents_mouseLeaveEventHandler mouseLeave;
        public virtual extern event _DBWGridEvents_mouseWheelEventHandler mouseWheel;
        public virtual extern event _DBWGridEvents_ChangeRecordEventHandler ChangeRecord;
        public virtual extern event _DBWGridEvents_mouseUpEventHandler mouseUp;
    }
}
