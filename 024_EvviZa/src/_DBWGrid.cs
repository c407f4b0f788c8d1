/*
 * Declares a late-bound COM dispatch interface through which managed code drives an existing
 * component. Every member is only a signature: the runtime turns each call into IDispatch::Invoke
 * on the wrapped COM object, chosen by the member's DispId rather than by its name or position.
 * Arguments travel as VARIANTs. Ints and bools go by value, strings go as BSTRs, and object
 * parameters go either as IDispatch pointers or as whole VARIANTs. A ref object parameter is a
 * by-reference VARIANT that the component may overwrite. Nothing is cached on the managed side, so
 * every getter asks the component again and reflects its state at the moment of the call.
 */
using System;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace EvviZa {
    /// <summary>
    /// ComImport means no managed class implements this interface; a COM object's runtime wrapper
    /// is cast to it instead. The cast queries the object for the GUID below and throws
    /// InvalidCastException if the object does not expose it. Because the interface is
    /// dispatch-only, reordering members in this file shifts no call. Only the DispId on each
    /// member decides which function of the component runs.
    /// </summary>
    [ComImport]
    [Guid("D1B701A8-37D0-465B-AF5C-4E787226897B")]
    [InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    [TypeLibType((short)0x1000)]
    public interface _DBWGrid {
        /// <summary>
        /// InternalCall on every member means the runtime's COM call path supplies the body, so no
        /// managed code runs here. The argument crosses as an IDispatch pointer, so a managed
        /// object passed in must be exposable to COM through IDispatch. A null reference crosses as
        /// a null pointer.
        /// </summary>
        [DispId(100)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void add([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0);

        /// <summary>
        /// hide and show sit at consecutive DispIds 102 and 103. Dispatch matches on these numbers
        /// alone, so swapping the two attributes would swap the behaviour while the C# names stayed
        /// put.
        /// </summary>
        [DispId(102)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void hide();

        [DispId(103)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void show();

        /// <summary>
        /// Both arguments are optional by-reference VARIANTs, so C# allows a bare wait() on this
        /// imported interface. The runtime then fills each omitted slot with Type.Missing, which
        /// reaches the component as a parameter that was not supplied. Because of In and Out,
        /// anything the component writes into a supplied argument is copied back into the caller's
        /// variable.
        /// </summary>
        [DispId(105)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object wait([In, Out, MarshalAs(UnmanagedType.Struct), Optional] ref object Parameter0, [In, Out, MarshalAs(UnmanagedType.Struct), Optional] ref object Parameter1);

        /// <summary>
        /// All three arguments and the result are 32-bit ints passed by value, so nothing the
        /// component changes flows back through the parameters. The result is whatever integer the
        /// component returns; no meaning is assigned to it on this side.
        /// </summary>
        [DispId(106)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        int sendMessage([In] int Parameter0, [In] int Parameter1, [In] int Parameter2);

        /// <summary>
        /// Boolean results come back inside the result VARIANT as VARIANT_BOOL and are converted to
        /// a C# bool. Any nonzero value the component reports therefore reads as true.
        /// </summary>
        [DispId(107)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        bool getRecreatingHandle();

        [DispId(108)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        bool getIsMDIChild();

        /// <summary>
        /// The extra TypeLibFunc attribute only records a type-library flag for tools that browse
        /// the interface. Dispatch does not consult it, so this member is invoked exactly like
        /// those without it.
        /// </summary>
        [DispId(109)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [TypeLibFunc((short)0x40)]
        bool getHelpButton();

        /// <summary>
        /// The result arrives as a BSTR, which the runtime copies into a new managed string and
        /// then frees. A null BSTR becomes a null string, so callers must allow for null.
        /// </summary>
        [DispId(110)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string getWorkingSet();

        /// <summary>
        /// The mode is a plain int with no enum declared here. The component alone defines which
        /// values it accepts, and an out-of-range number is not caught before the call.
        /// </summary>
        [DispId(111)]
        [TypeLibFunc((short)0x40)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void setPaletteMode([In] int Parameter0);

        /// <summary>
        /// The parent travels as an IDispatch pointer, so any COM-visible object compiles here.
        /// Only the component can reject an unsuitable one, and it does so at run time.
        /// </summary>
        [DispId(113)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void setParent([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0);

        [DispId(114)]
        [TypeLibFunc((short)0x40)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void resetForeColor();

        /// <summary>
        /// close (115), dispose (302) and freeResources (192) are three separate dispatch entries,
        /// and calling one does not call the others from this side. None of them releases the
        /// managed runtime wrapper itself. That reference stays until Marshal.ReleaseComObject is
        /// called or the wrapper is collected.
        /// </summary>
        [DispId(115)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void close();

        /// <summary>
        /// The bool result is the component's own answer; no check is made on the managed side
        /// before or after the call.
        /// </summary>
        [DispId(116)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        bool focus();

        /// <summary>
        /// Results marshalled as IDispatch arrive typed only as object, each backed by its own
        /// runtime wrapper. To use their members, a caller needs dynamic or another dispatch
        /// interface, and each wrapper holds its own reference to the underlying COM object.
        /// </summary>
        [DispId(117)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object createWindowGraphics();

        [DispId(118)]
        [TypeLibFunc((short)0x40)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        int getStartPosition();

        /// <summary>
        /// The first argument is required and the second is optional, so a one-argument call sends
        /// Type.Missing in the second slot. The returned VARIANT becomes the matching managed type,
        /// for example int for VT_I4 or null for VT_EMPTY, so callers should test the type before
        /// casting.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(119)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object scale([In, Out, MarshalAs(UnmanagedType.Struct)] ref object Parameter0, [In, Out, MarshalAs(UnmanagedType.Struct), Optional] ref object Parameter1);

        /// <summary>
        /// Like setParent and setOwner, this takes an IDispatch pointer. The three calls use
        /// different DispIds (120, 113, 146), so each reaches a different function of the
        /// component.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(120)]
        void setMDIParent([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0);

        /// <summary>
        /// Each coordinate getter is a separate round trip. Reading getLeft, getTop, getWidth and
        /// getHeight one after another can therefore mix values from before and after a move made
        /// in between.
        /// </summary>
        [DispId(121)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        int getBottom();

        [DispId(122)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object getBounds();

        /// <summary>
        /// The handle is passed as a 32-bit int by value. A caller holding an IntPtr must convert
        /// it to int before the call, and the conversion throws OverflowException when the value
        /// does not fit.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(123)]
        void setParenthHandle([In] int Parameter0);

        [DispId(124)]
        [TypeLibFunc((short)0x40)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void setPaletteSource([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0);

        /// <summary>
        /// resumeLayout and suspendLayout (222) are independent dispatch calls. Nothing on this
        /// side counts or pairs them, so any balancing between them is left to the caller.
        /// </summary>
        [DispId(125)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void resumeLayout();

        /// <summary>
        /// hashCode, equals (175) and toString (172) are ordinary dispatch members of the
        /// component, not overrides of Object's methods. Calling GetHashCode, Equals or ToString on
        /// the managed wrapper never reaches them.
        /// </summary>
        [DispId(126)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        int hashCode();

        /// <summary>
        /// The callback object is handed over as an IDispatch pointer. removeOnCreateHandle at
        /// DispId 281 takes the same kind of argument.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(127)]
        void addOnCreateHandle([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0);

        /// <summary>
        /// The region crosses as an IDispatch pointer. getRegion (224) returns one the same way, as
        /// a fresh wrapper on each call.
        /// </summary>
        [DispId(128)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void setRegion([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0);

        [DispId(129)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void notifyPaletteChange();

        [DispId(130)]
        [TypeLibFunc((short)0x40)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void setControlBox([In] bool Parameter0);

        /// <summary>
        /// selectAll, invertSelection (167), setRow (273) and setSelectFirstRow (171) all change
        /// selection inside the component. The managed side keeps no copy of the selection, so read
        /// it back with getSelectedRows or getSelectedUids after calling any of them.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(131)]
        void selectAll();

        /// <summary>
        /// canSelect and canFocus (297) return the component's answer at the moment of the call.
        /// The state can change before a following select or focus call runs.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(133)]
        bool canSelect();

        [DispId(134)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        bool getCapture();

        /// <summary>
        /// The result is a whole VARIANT, so its managed type depends on what the component stores
        /// in it. A SAFEARRAY arrives as a managed array and an empty VARIANT arrives as null, so
        /// test the type before casting.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(135)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object getControls();

        /// <summary>
        /// The point crosses as an IDispatch pointer and comes back the same way. pointToScreen
        /// (242) has the same shape but a different DispId.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(136)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object pointToClient([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0);

        /// <summary>
        /// Although named as a setter, this returns a VARIANT and takes a required first argument
        /// and an optional second. Omitting the second sends Type.Missing, and values the component
        /// writes into supplied arguments flow back to the caller.
        /// </summary>
        [DispId(137)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object setClientSize([In, Out, MarshalAs(UnmanagedType.Struct)] ref object Parameter0, [In, Out, MarshalAs(UnmanagedType.Struct), Optional] ref object Parameter1);

        /// <summary>
        /// The dialog result is a bare int. setDialogResult (233) sends an int back the same way,
        /// and the component defines which values are meaningful.
        /// </summary>
        [DispId(138)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        int getDialogResult();

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(139)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object rectToClient([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0);

        [DispId(140)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object getMDIClient();

        [DispId(141)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        bool getFocused();

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(142)]
        void setBrush([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0);

        [DispId(143)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void setActiveControl([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0);

        [DispId(144)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [TypeLibFunc((short)0x40)]
        void setIsMDIContainer([In] bool Parameter0);

        /// <summary>
        /// The four bool flags are positional and unnamed, so their order must match the
        /// component's. Swapping two of them still compiles but changes the request.
        /// </summary>
        [DispId(145)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        bool selectNextControl([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In] bool Parameter1, [In] bool Parameter2, [In] bool Parameter3, [In] bool Parameter4);

        [DispId(146)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void setOwner([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0);

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(147)]
        [TypeLibFunc((short)0x40)]
        bool shouldPersistAutoScrollPosition();

        /// <summary>
        /// Width goes across as a 32-bit int by value; no bounds check is made before the call, so
        /// a negative value reaches the component unchanged.
        /// </summary>
        [DispId(148)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void setWidth([In] int Parameter0);

        [DispId(149)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [TypeLibFunc((short)0x40)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object getAutoScrollPosition();

        /// <summary>
        /// getParentForm, getForm (184), getTopLevelControl (170) and getParent (211) each return
        /// their own IDispatch wrapper. Two calls can yield different managed references even when
        /// they point to the same COM object, so reference equality between them is not reliable.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(151)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object getParentForm();

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [TypeLibFunc((short)0x40)]
        [DispId(152)]
        void setAutoScale([In] bool Parameter0);

        [DispId(153)]
        [TypeLibFunc((short)0x40)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        bool getControlBox();

        /// <summary>
        /// The argument is a VARIANT passed by value without Out, so changes the component makes
        /// are not copied back. A managed array given here is marshalled as a SAFEARRAY.
        /// </summary>
        [DispId(154)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void setControls([In, MarshalAs(UnmanagedType.Struct)] object Parameter0);

        /// <summary>
        /// The single by-reference VARIANT is required, unlike the optional arguments of nearby
        /// members. Whatever the component writes into it replaces the caller's variable after the
        /// call.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(155)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object setAutoScaleBaseSize([In, Out, MarshalAs(UnmanagedType.Struct)] ref object Parameter0);

        /// <summary>
        /// One required and one optional by-reference VARIANT. A call that supplies only the first
        /// passes Type.Missing in place of the second.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(156)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object setAutoScrollMargin([In, Out, MarshalAs(UnmanagedType.Struct)] ref object Parameter0, [In, Out, MarshalAs(UnmanagedType.Struct), Optional] ref object Parameter1);

        /// <summary>
        /// The recordset travels as an IDispatch pointer, so any COM-visible object is accepted at
        /// compile time. No type check happens on this side; only the component decides whether the
        /// object is usable.
        /// </summary>
        [DispId(157)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void setRecordset([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0);

        /// <summary>
        /// getHandleCreated and getCreated (246) are separate dispatch entries. Their answers come
        /// from the component and are not tied together on this side.
        /// </summary>
        [DispId(158)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        bool getHandleCreated();

        /// <summary>
        /// An int goes in by value and a whole VARIANT comes back. Its managed type depends on what
        /// the component stores, and an empty result arrives as null.
        /// </summary>
        [DispId(159)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object iconToPicture([In] int Parameter0);

        [DispId(160)]
        [TypeLibFunc((short)0x40)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object getPaletteSource();

        [DispId(161)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object getClientRect();

        [DispId(162)]
        [TypeLibFunc((short)0x40)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object getClientSize();

        /// <summary>
        /// Only the first of four by-reference VARIANTs is required. A one-argument call sends
        /// Type.Missing in the other three slots. Because all four are In and Out, values the
        /// component writes into supplied arguments replace the caller's variables.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(163)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object setDesktopBounds([In, Out, MarshalAs(UnmanagedType.Struct)] ref object Parameter0, [In, Out, MarshalAs(UnmanagedType.Struct), Optional] ref object Parameter1, [In, Out, MarshalAs(UnmanagedType.Struct), Optional] ref object Parameter2, [In, Out, MarshalAs(UnmanagedType.Struct), Optional] ref object Parameter3);

        /// <summary>
        /// The handle comes back as a 32-bit int; the managed side does no conversion beyond
        /// reading that int.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(164)]
        int getHandle();

        [DispId(166)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        int getHeight();

        [DispId(167)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void invertSelection();

        /// <summary>
        /// The sole argument is optional, so createGraphics() is valid and sends Type.Missing. The
        /// result VARIANT is converted according to its variant type.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(168)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object createGraphics([In, Out, Optional, MarshalAs(UnmanagedType.Struct)] ref object Parameter0);

        /// <summary>
        /// The message object crosses as an IDispatch pointer, and the bool result is the
        /// component's VARIANT_BOOL converted for C#.
        /// </summary>
        [DispId(169)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        bool preProcessMessage([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0);

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(170)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object getTopLevelControl();

        /// <summary>
        /// The flag crosses as VARIANT_BOOL. When it takes effect relative to setRecordset or
        /// DataRefresh depends on the component, not on anything in this interface.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(171)]
        void setSelectFirstRow([In] bool Parameter0);

        [DispId(172)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string toString();

        /// <summary>
        /// The index is a plain int. getControlIndex (288) reads it back with a separate call.
        /// </summary>
        [DispId(173)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void setControlIndex([In] int Parameter0);

        /// <summary>
        /// invokeAsync and invoke (203) share one signature: a required first VARIANT and an
        /// optional second, both by reference. Both return a VARIANT that is converted by its
        /// variant type.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(174)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object invokeAsync([In, Out, MarshalAs(UnmanagedType.Struct)] ref object Parameter0, [In, Out, MarshalAs(UnmanagedType.Struct), Optional] ref object Parameter1);

        /// <summary>
        /// The other object crosses as an IDispatch pointer and the component does the comparison.
        /// C# == on the wrappers is a separate check that never calls this member.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(175)]
        bool equals([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0);

        [DispId(176)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object getMergedMenu();

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(177)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object getActiveControl();

        [DispId(178)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        bool getAcceptsChildren();

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(179)]
        bool getChildOf([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0);

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [TypeLibFunc((short)0x40)]
        [DispId(180)]
        int getBorderStyle();

        /// <summary>
        /// getRow (181), setRow (273), getRows (189) and getSelectedRows (228) all exchange plain
        /// ints. Nothing here fixes whether rows count from zero or from one, so row arithmetic
        /// should start from values returned by the component rather than from an assumed base.
        /// </summary>
        [DispId(181)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        int getRow();

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(182)]
        int getTop();

        /// <summary>
        /// The service key and the result both cross as IDispatch pointers. A null result arrives
        /// as a null reference.
        /// </summary>
        [DispId(183)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object getService([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0);

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(184)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object getForm();

        [TypeLibFunc((short)0x40)]
        [DispId(185)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object getIcon();

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(186)]
        int getLeft();

        [DispId(187)]
        [TypeLibFunc((short)0x40)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object getMenu();

        /// <summary>
        /// getName returns a BSTR copied into a managed string, and setName (264) sends one across.
        /// A null string on either side crosses as a null BSTR.
        /// </summary>
        [DispId(188)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string getName();

        /// <summary>
        /// The count is read fresh on every call. A value read before setRecordset or DataRefresh
        /// describes the component's state at that earlier moment.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(189)]
        int getRows();

        /// <summary>
        /// The selection listener crosses as an IDispatch pointer. removeOnChangeSelection at
        /// DispId 266 takes the same kind of argument.
        /// </summary>
        [DispId(190)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void addOnChangeSelection([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0);

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(191)]
        [TypeLibFunc((short)0x40)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object getCancelButton();

        /// <summary>
        /// freeResources takes no arguments. Releasing the managed wrapper still needs
        /// Marshal.ReleaseComObject or collection.
        /// </summary>
        [DispId(192)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void freeResources();

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [TypeLibFunc((short)0x40)]
        [DispId(193)]
        void setShowInTaskbar([In] bool Parameter0);

        [DispId(194)]
        [TypeLibFunc((short)0x40)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object getAcceptButton();

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(195)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object getDesktopBounds();

        /// <summary>
        /// The flag is passed by value as VARIANT_BOOL and no result comes back, so the effect can
        /// only be observed through later calls.
        /// </summary>
        [DispId(196)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void notifyWhenNeedToOpenDocument([In] bool Parameter0);

        [TypeLibFunc((short)0x40)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(198)]
        int getWindowState();

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(199)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object getTabList();

        /// <summary>
        /// invalidate, performLayout (243) and showDialog (278) each take one optional by-reference
        /// VARIANT. A bare call sends Type.Missing, and each returns a VARIANT converted by its
        /// variant type.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(201)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object invalidate([In, Out, Optional, MarshalAs(UnmanagedType.Struct)] ref object Parameter0);

        /// <summary>
        /// The key goes across as a BSTR, and a null string becomes a null BSTR. The result is an
        /// IDispatch wrapper, or null when the component returns none.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(202)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object getResource([In, MarshalAs(UnmanagedType.BStr)] string Parameter0);

        [DispId(203)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object invoke([In, Out, MarshalAs(UnmanagedType.Struct)] ref object Parameter0, [In, Out, MarshalAs(UnmanagedType.Struct), Optional] ref object Parameter1);

        [TypeLibFunc((short)0x40)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(204)]
        void setBorderStyle([In] int Parameter0);

        /// <summary>
        /// Takes an IDispatch control and a bool direction flag by value, and returns another
        /// IDispatch or null.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(205)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object getNextControl([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In] bool Parameter1);

        [DispId(206)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        bool checkCloseDialog();

        [DispId(207)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object getActiveMDIChild();

        [DispId(208)]
        [TypeLibFunc((short)0x40)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        bool getIsMDIContainer();

        [DispId(209)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void removeOwnedForm([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0);

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(210)]
        void sendToBack();

        [DispId(211)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object getParent();

        [DispId(212)]
        [TypeLibFunc((short)0x40)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void setWindowState([In] int Parameter0);

        [DispId(213)]
        [TypeLibFunc((short)0x40)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void setKeyPreview([In] bool Parameter0);

        [DispId(214)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object setDesktopLocation([In, Out, MarshalAs(UnmanagedType.Struct)] ref object Parameter0, [In, Out, MarshalAs(UnmanagedType.Struct), Optional] ref object Parameter1);

        [TypeLibFunc((short)0x40)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(215)]
        bool shouldPersistBackColor();

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(216)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object getDisplayRect();

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [TypeLibFunc((short)0x40)]
        [DispId(217)]
        bool shouldPersistForeColor();

        /// <summary>
        /// The data object crosses as IDispatch and the effect flags as an int. The int result is
        /// whatever the component reports.
        /// </summary>
        [DispId(218)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        int doDragDrop([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In] int Parameter1);

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [TypeLibFunc((short)0x40)]
        [DispId(219)]
        bool getShowInTaskbar();

        [DispId(220)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object getMDIParent();

        [DispId(221)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void addOnDestroyHandle([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0);

        [DispId(222)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void suspendLayout();

        /// <summary>
        /// The index goes as a 32-bit int; the component alone decides the valid range and what an
        /// out-of-range index produces.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(223)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object getControl([In] int Parameter0);

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(224)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object getRegion();

        /// <summary>
        /// Same shape as setDesktopBounds: one required and three optional by-reference VARIANTs.
        /// Omitted ones are sent as Type.Missing, and any value written back replaces the caller's
        /// variable.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(225)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object setBounds([In, Out, MarshalAs(UnmanagedType.Struct)] ref object Parameter0, [In, Out, MarshalAs(UnmanagedType.Struct), Optional] ref object Parameter1, [In, Out, MarshalAs(UnmanagedType.Struct), Optional] ref object Parameter2, [In, Out, MarshalAs(UnmanagedType.Struct), Optional] ref object Parameter3);

        [DispId(226)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void addOwnedForm([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0);

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [TypeLibFunc((short)0x40)]
        [DispId(227)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object getAutoScaleBaseSize();

        /// <summary>
        /// Returns a single int read on demand. It is a separate call from getSelectedUids, so the
        /// two answers can disagree if the selection changes between them.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(228)]
        int getSelectedRows();

        /// <summary>
        /// All selected identifiers arrive in one BSTR. Any layout inside that string is set by the
        /// component, so parsing must follow its actual output, and a null result must be handled.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(229)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string getSelectedUids();

        [DispId(230)]
        [TypeLibFunc((short)0x40)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object getAutoScrollMargin();

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(231)]
        bool getIsMenuBarContainer();

        /// <summary>
        /// notify and notifyAll (269) are dispatch members of the component and are unrelated to
        /// Monitor.Pulse or other .NET synchronisation.
        /// </summary>
        [DispId(232)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void notify();

        [DispId(233)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void setDialogResult([In] int Parameter0);

        /// <summary>
        /// The point goes in as IDispatch and the result comes back as IDispatch, or null when the
        /// component returns none.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(234)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object getChildAtPoint([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0);

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(235)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object getMDIChildren();

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(236)]
        bool getDesignMode();

        [DispId(238)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        bool contains([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0);

        [TypeLibFunc((short)0x40)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(239)]
        bool getKeyPreview();

        /// <summary>
        /// The capital D does not affect binding, because dispatch uses DispId 240 only. Renaming
        /// the method in C# would leave the call working, while changing the number would redirect
        /// it.
        /// </summary>
        [DispId(240)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void DataRefresh();

        /// <summary>
        /// getOwnedForms, getMDIChildren (235) and getTabList (199) return whole VARIANTs. A
        /// SAFEARRAY result becomes a managed array that is a copy, so changing its elements does
        /// not reach the component.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(241)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object getOwnedForms();

        [DispId(242)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object pointToScreen([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0);

        [DispId(243)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object performLayout([In, Out, Optional, MarshalAs(UnmanagedType.Struct)] ref object Parameter0);

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(244)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object rectToScreen([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0);

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(245)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object getPalette();

        [DispId(246)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        bool getCreated();

        [DispId(247)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object getContainer();

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(248)]
        void setComponentSite([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0);

        [TypeLibFunc((short)0x40)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(249)]
        bool getAutoScale();

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(250)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object getBrush();

        /// <summary>
        /// The two coordinates are plain ints by value and both are required. setDesktopLocation
        /// (214), by contrast, takes by-reference VARIANTs with an optional second argument.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(251)]
        void setLocation([In] int Parameter0, [In] int Parameter1);

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(252)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object getClass();

        [DispId(253)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        bool getModal();

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(254)]
        bool getTopLevel();

        [DispId(255)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object getOwner();

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(256)]
        int getRight();

        /// <summary>
        /// The user value crosses as a BSTR, and a null string becomes a null BSTR. The component
        /// receives a copy, so later changes to the managed string do not affect it.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(257)]
        void setCurrentUser([In, MarshalAs(UnmanagedType.BStr)] string Parameter0);

        [TypeLibFunc((short)0x40)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(258)]
        bool shouldPersistFont();

        [DispId(259)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        int getWidth();

        [TypeLibFunc((short)0x40)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(260)]
        void setTopMost([In] bool Parameter0);

        [DispId(261)]
        [TypeLibFunc((short)0x40)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void setIcon([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0);

        [DispId(262)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void setLeft([In] int Parameter0);

        [TypeLibFunc((short)0x40)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(263)]
        void setMenu([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0);

        [DispId(264)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void setName([In, MarshalAs(UnmanagedType.BStr)] string Parameter0);

        /// <summary>
        /// Two required ints passed by value in a fixed order. Unlike setBounds, neither can be
        /// omitted, and nothing is copied back.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(265)]
        void setSize([In] int Parameter0, [In] int Parameter1);

        [DispId(266)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void removeOnChangeSelection([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0);

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(267)]
        void remove([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0);

        [TypeLibFunc((short)0x40)]
        [DispId(268)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        bool getMinimizeBox();

        [DispId(269)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void notifyAll();

        [DispId(270)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void componentChanged();

        /// <summary>
        /// Like setControls, this takes a by-value VARIANT with no copy-back, so a managed array
        /// passed here reaches the component as a SAFEARRAY copy.
        /// </summary>
        [DispId(271)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void setNewControls([In, MarshalAs(UnmanagedType.Struct)] object Parameter0);

        [DispId(272)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void select();

        [DispId(273)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void setRow([In] int Parameter0);

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(274)]
        void setTop([In] int Parameter0);

        /// <summary>
        /// The bool answer is produced by the component; the runtime wrapper itself does not switch
        /// threads based on it.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(275)]
        bool getInvokeRequired();

        [DispId(276)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void setTopLevel([In] bool Parameter0);

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(277)]
        void setHeight([In] int Parameter0);

        [DispId(278)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object showDialog([In, Out, Optional, MarshalAs(UnmanagedType.Struct)] ref object Parameter0);

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(279)]
        void layoutMDI([In] int Parameter0);

        [DispId(280)]
        [TypeLibFunc((short)0x40)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        bool getMaximizeBox();

        [DispId(281)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void removeOnCreateHandle([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0);

        [TypeLibFunc((short)0x40)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(282)]
        void setMinimizeBox([In] bool Parameter0);

        [DispId(283)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void update();

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [TypeLibFunc((short)0x40)]
        [DispId(284)]
        void setAutoScroll([In] bool Parameter0);

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(285)]
        void removeOnDispose([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0);

        [DispId(286)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        int getControlCount();

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(287)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object getComponentSite();

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(288)]
        int getControlIndex();

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(289)]
        [TypeLibFunc((short)0x40)]
        void setCancelButton([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0);

        [DispId(290)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object getDesktopLocation();

        [DispId(291)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [TypeLibFunc((short)0x40)]
        void setAcceptButton([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0);

        [DispId(292)]
        [TypeLibFunc((short)0x40)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void resetFont();

        [TypeLibFunc((short)0x40)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(293)]
        void setMaximizeBox([In] bool Parameter0);

        [TypeLibFunc((short)0x40)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(294)]
        void setStartPosition([In] int Parameter0);

        [DispId(295)]
        [TypeLibFunc((short)0x40)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        bool getTopMost();

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [TypeLibFunc((short)0x40)]
        [DispId(296)]
        void setHelpButton([In] bool Parameter0);

        [DispId(297)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        bool canFocus();

        [TypeLibFunc((short)0x40)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(298)]
        void setAutoScrollPosition([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0);

        [DispId(299)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [TypeLibFunc((short)0x40)]
        void resetBackColor();

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [TypeLibFunc((short)0x40)]
        [DispId(300)]
        int getPaletteMode();

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(301)]
        bool getDisposing();

        /// <summary>
        /// Calling dispose through dispatch does not make the wrapper IDisposable and does not
        /// release it. The managed reference remains valid for calls until it is released or
        /// collected.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(302)]
        void dispose();

        /// <summary>
        /// The callback crosses as IDispatch. removeOnDispose at DispId 285 takes the same kind of
        /// argument.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(303)]
        void addOnDispose([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0);

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(304)]
        void createControl();

        [TypeLibFunc((short)0x40)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(305)]
        bool getAutoScroll();

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(306)]
        void setCapture([In] bool Parameter0);

        [DispId(307)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void removeOnDestroyHandle([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0);

        /// <summary>
        /// The flag crosses by value as VARIANT_BOOL. No result comes back, so whether preview is
        /// active can only be seen through the component's later behaviour.
        /// </summary>
        [DispId(308)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void setQuickPreviewEnabled([In] bool Parameter0);

        [DispId(309)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void bringToFront();

        /// <summary>
        /// Takes one BSTR and returns one BSTR, and a null argument crosses as a null BSTR. The
        /// returned value is copied into a new managed string, so changing it never alters the
        /// component's data.
        /// </summary>
        [DispId(310)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string getValueForSelectedRow([In, MarshalAs(UnmanagedType.BStr)] string Parameter0);
    }
}
