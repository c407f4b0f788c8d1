/*
 * Lets .NET code drive a COM dialog object late-bound. Every call goes through IDispatch::Invoke
 * under the member's DispId, and the runtime marshals each argument as an IDispatch pointer, a
 * BSTR string, a VARIANT or a plain integer or boolean. No member has a body: the COM object
 * behind the cast does all the work, and this type only fixes names, shapes and dispatch numbers.
 * Many members come in pairs that match by name, such as get and set accessors, add and remove
 * registrations for handlers, and show and hide. The caller must keep each argument's order and
 * runtime type, because VARIANT and object slots are not checked by the compiler.
 */
using System;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace EvviZa
{
    /// <summary>
    /// With [ComImport] and the Guid, the runtime does not build this type itself; casting a COM
    /// object to it asks the object for that interface identifier, and the cast fails with
    /// InvalidCastException if the object does not support it. InterfaceIsIDispatch makes every
    /// call go by DispId rather than by the order of the methods, so members may be reordered
    /// freely. Each DispId, however, must stay exactly as the server defines it, or the call
    /// reaches a different member.
    /// </summary>
    [Guid("29F8B766-36EB-459D-AEB7-E5481760175D")]
    [ComImport]
    [TypeLibType(TypeLibTypeFlags.FDispatchable)]
    [InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    public interface _IoSigPreviousChoices
    {
        /// <summary>
        /// Passes one COM object as an IDispatch pointer. A managed object given here is exposed to
        /// the server through a COM-callable wrapper, and null crosses as a null pointer. Its
        /// counterpart by name is remove (DispId 262).
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(100)]
        void add([In][MarshalAs(UnmanagedType.IDispatch)] object Parameter0);

        /// <summary>
        /// Takes and returns nothing, and neither does show (DispId 103), so neither call hands
        /// back anything to inspect. Use showDialog (DispId 274) when a result is needed.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(102)]
        void hide();

        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(103)]
        void show();

        /// <summary>
        /// Both arguments are optional in/out VARIANTs, so the server may write to them and the
        /// caller's variables then hold the new values after the call. The VARIANT result must have
        /// its runtime type checked before any cast; an empty VARIANT arrives as null.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(105)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object wait([In][Out][Optional][MarshalAs(UnmanagedType.Struct)] ref object Parameter0, [In][Out][Optional][MarshalAs(UnmanagedType.Struct)] ref object Parameter1);

        /// <summary>
        /// Despite the get prefix it returns nothing, so any effect stays inside the COM object
        /// rather than coming back to the caller.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(106)]
        void getRecordsets();

        /// <summary>
        /// Three 32-bit integers go in by value and one comes back. Their meaning is up to the
        /// server, and the compiler cannot catch two arguments that are swapped.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(107)]
        int sendMessage([In] int Parameter0, [In] int Parameter1, [In] int Parameter2);

        /// <summary>
        /// The VARIANT_BOOL that Invoke returns is converted to a .NET bool; the same conversion
        /// applies to every bool getter here.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(108)]
        bool getRecreatingHandle();

        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(109)]
        bool getIsMDIChild();

        /// <summary>
        /// Counterpart by name of addOnCancel (DispId 178), with the same single IDispatch
        /// argument.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(110)]
        void removeOnCancel([In][MarshalAs(UnmanagedType.IDispatch)] object Parameter0);

        /// <summary>
        /// FHidden only keeps the member out of type-library browsers; it can still be called
        /// through this interface like any other. The same holds for every hidden member below.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(111)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        bool getHelpButton();

        /// <summary>
        /// Takes a plain int, and getPaletteMode (DispId 296) reads it back as one. Any mapping to
        /// named modes is left to the caller.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(112)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        void setPaletteMode([In] int Parameter0);

        /// <summary>
        /// Takes the new parent as an IDispatch; getParent (DispId 208) reads it back. setMDIParent
        /// (DispId 122) and setOwner (DispId 209) have the same shape but separate DispIds.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(114)]
        void setParent([In][MarshalAs(UnmanagedType.IDispatch)] object Parameter0);

        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(115)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        void resetForeColor();

        /// <summary>
        /// Takes no argument and returns nothing, so it gives the caller no result to act on.
        /// checkCloseDialog (DispId 203), by contrast, returns a bool.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(116)]
        void close();

        /// <summary>
        /// Returns a bool, whereas select (DispId 267) returns nothing. canFocus (DispId 293) and
        /// canSelect (DispId 133) are the matching queries by name.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(117)]
        bool focus();

        /// <summary>
        /// Returns its object directly as an IDispatch. createGraphics (DispId 167) instead takes
        /// an optional VARIANT and returns a VARIANT that must be type-checked.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(118)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object createWindowGraphics();

        /// <summary>
        /// Plain int. It pairs by name with the hidden setStartPosition (DispId 290).
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(119)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        int getStartPosition();

        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(120)]
        void loadPage();

        /// <summary>
        /// The first in/out VARIANT is required and the second optional. The same shape recurs in
        /// setClientSize, setDesktopLocation, setAutoScrollMargin, invoke and invokeAsync, and in
        /// each of them the server may write back to both.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(121)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object scale([In][Out][MarshalAs(UnmanagedType.Struct)] ref object Parameter0, [In][Out][Optional][MarshalAs(UnmanagedType.Struct)] ref object Parameter1);

        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(122)]
        void setMDIParent([In][MarshalAs(UnmanagedType.IDispatch)] object Parameter0);

        /// <summary>
        /// Returns a plain 32-bit int, as do getTop, getLeft, getRight, getWidth and getHeight.
        /// getBounds (DispId 124) returns the whole rectangle as one IDispatch object instead.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(123)]
        int getBottom();

        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(124)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object getBounds();

        /// <summary>
        /// Hidden setter. getPaletteSource (DispId 160) reads the value back as an IDispatch.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        [DispId(125)]
        void setPaletteSource([In][MarshalAs(UnmanagedType.IDispatch)] object Parameter0);

        /// <summary>
        /// Pairs by name with suspendLayout (DispId 219). Neither takes a parameter or reports
        /// whether layout is suspended, so the caller must keep track of the calls itself.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(126)]
        void resumeLayout();

        /// <summary>
        /// An ordinary dispatch member with its own DispId. Calling GetHashCode on the runtime
        /// wrapper never reaches it; only an explicit call through this interface does.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(127)]
        int hashCode();

        /// <summary>
        /// Registers an IDispatch object with the COM side; removeOnCreateHandle (DispId 277) is
        /// the counterpart with the same argument shape.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(128)]
        void addOnCreateHandle([In][MarshalAs(UnmanagedType.IDispatch)] object Parameter0);

        /// <summary>
        /// Takes the region as an IDispatch; getRegion (DispId 221) returns one.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(129)]
        void setRegion([In][MarshalAs(UnmanagedType.IDispatch)] object Parameter0);

        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(130)]
        void notifyPaletteChange();

        /// <summary>
        /// Hidden bool setter; getControlBox (DispId 155) is the matching getter.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(131)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        void setControlBox([In] bool Parameter0);

        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(133)]
        bool canSelect();

        /// <summary>
        /// Pairs by name with setCapture (DispId 302). Both carry a single bool.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(134)]
        bool getCapture();

        /// <summary>
        /// Returns a VARIANT whose runtime type the caller must check. setControls (DispId 156) and
        /// setNewControls (DispId 266) take a VARIANT by value, while getControl (DispId 220) and
        /// getControlCount (DispId 282) give access one item at a time.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(135)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object getControls();

        /// <summary>
        /// IDispatch in and IDispatch out. pointToScreen (DispId 238), rectToClient (DispId 139)
        /// and rectToScreen (DispId 240) share this exact shape, so calling the wrong one still
        /// compiles.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(136)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object pointToClient([In][MarshalAs(UnmanagedType.IDispatch)] object Parameter0);

        /// <summary>
        /// One required and one optional in/out VARIANT. The hidden getClientSize (DispId 162)
        /// reads the size back as an IDispatch rather than as VARIANTs.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(137)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object setClientSize([In][Out][MarshalAs(UnmanagedType.Struct)] ref object Parameter0, [In][Out][Optional][MarshalAs(UnmanagedType.Struct)] ref object Parameter1);

        /// <summary>
        /// Plain int result, and setDialogResult (DispId 228) writes one. Any mapping to named
        /// results is left to the caller.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(138)]
        int getDialogResult();

        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(139)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object rectToClient([In][MarshalAs(UnmanagedType.IDispatch)] object Parameter0);

        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(140)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object getMDIClient();

        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(141)]
        bool getFocused();

        /// <summary>
        /// Takes an IDispatch; getBrush (DispId 246) is the reader.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(142)]
        void setBrush([In][MarshalAs(UnmanagedType.IDispatch)] object Parameter0);

        /// <summary>
        /// Takes the control as an IDispatch; getActiveControl (DispId 176) reads it back.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(143)]
        void setActiveControl([In][MarshalAs(UnmanagedType.IDispatch)] object Parameter0);

        /// <summary>
        /// Registers an IDispatch object; removeOnOk (DispId 180) takes the same shape, and
        /// addOnCancel (DispId 178) is its twin for the other button.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(144)]
        void addOnOk([In][MarshalAs(UnmanagedType.IDispatch)] object Parameter0);

        /// <summary>
        /// Only a reference to the IDispatch object crosses the boundary. Whether the server keeps
        /// it after the call returns is up to the server.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(145)]
        void setChoices([In][MarshalAs(UnmanagedType.IDispatch)] object Parameter0);

        /// <summary>
        /// Hidden setter; getIsMDIContainer (DispId 205) is the reader.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        [DispId(146)]
        void setIsMDIContainer([In] bool Parameter0);

        /// <summary>
        /// Takes a starting object and four booleans in a fixed positional order. Because all four
        /// are bool, swapping two still compiles, so keep the order exactly as declared.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(147)]
        bool selectNextControl([In][MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In] bool Parameter1, [In] bool Parameter2, [In] bool Parameter3, [In] bool Parameter4);

        /// <summary>
        /// Takes the owner as an IDispatch; getOwner (DispId 252) reads it. addOwnedForm (DispId
        /// 223) and removeOwnedForm (DispId 206) manage the other side by name.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(148)]
        void setOwner([In][MarshalAs(UnmanagedType.IDispatch)] object Parameter0);

        /// <summary>
        /// Hidden bool query with no argument. shouldPersistBackColor, shouldPersistForeColor and
        /// shouldPersistFont share this shape.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(149)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        bool shouldPersistAutoScrollPosition();

        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(150)]
        void setWidth([In] int Parameter0);

        /// <summary>
        /// Hidden getter returning an IDispatch; setAutoScrollPosition (DispId 294) is the matching
        /// setter.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        [DispId(151)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object getAutoScrollPosition();

        /// <summary>
        /// Returns an IDispatch, which arrives as null when the server returns a null dispatch
        /// pointer; check for it before use. getParent (DispId 208) and getForm (DispId 184) are
        /// separate members with the same return shape.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(153)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object getParentForm();

        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(154)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        void setAutoScale([In] bool Parameter0);

        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(155)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        bool getControlBox();

        /// <summary>
        /// Takes its VARIANT by value rather than by ref, so nothing the server does to it is
        /// copied back to the caller.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(156)]
        void setControls([In][MarshalAs(UnmanagedType.Struct)] object Parameter0);

        /// <summary>
        /// The only member with exactly one required in/out VARIANT. The hidden
        /// getAutoScaleBaseSize (DispId 224) returns the value as an IDispatch.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(157)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object setAutoScaleBaseSize([In][Out][MarshalAs(UnmanagedType.Struct)] ref object Parameter0);

        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(158)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object setAutoScrollMargin([In][Out][MarshalAs(UnmanagedType.Struct)] ref object Parameter0, [In][Out][Optional][MarshalAs(UnmanagedType.Struct)] ref object Parameter1);

        /// <summary>
        /// Bool query with no argument. getCreated (DispId 242) has the same shape but a separate
        /// DispId.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(159)]
        bool getHandleCreated();

        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(160)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object getPaletteSource();

        /// <summary>
        /// Returns the rectangle as an IDispatch, as getDisplayRect (DispId 213) does.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(161)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object getClientRect();

        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(162)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object getClientSize();

        /// <summary>
        /// The first in/out VARIANT is required and the next three optional, the same shape as
        /// setBounds (DispId 222). Every slot is object, so the compiler checks no types and the
        /// server alone decides what it accepts.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(163)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object setDesktopBounds([In][Out][MarshalAs(UnmanagedType.Struct)] ref object Parameter0, [In][Out][Optional][MarshalAs(UnmanagedType.Struct)] ref object Parameter1, [In][Out][Optional][MarshalAs(UnmanagedType.Struct)] ref object Parameter2, [In][Out][Optional][MarshalAs(UnmanagedType.Struct)] ref object Parameter3);

        /// <summary>
        /// Returns the handle as a plain 32-bit int.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(164)]
        int getHandle();

        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(166)]
        int getHeight();

        /// <summary>
        /// The single optional in/out VARIANT may be left out. The VARIANT result must be
        /// type-checked before any cast.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(167)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object createGraphics([In][Out][Optional][MarshalAs(UnmanagedType.Struct)] ref object Parameter0);

        /// <summary>
        /// Takes one IDispatch and returns a bool converted from the server's VARIANT_BOOL.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(168)]
        bool preProcessMessage([In][MarshalAs(UnmanagedType.IDispatch)] object Parameter0);

        /// <summary>
        /// Returns an IDispatch, unlike getTopLevel (DispId 250), which returns a bool and is set
        /// through setTopLevel (DispId 271).
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(169)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object getTopLevelControl();

        /// <summary>
        /// Bool setter; getSimplifiedView (DispId 230) reads it, and setSimplifiedViewLabel (DispId
        /// 251) takes a separate BSTR.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(170)]
        void setSimplifiedView([In] bool Parameter0);

        /// <summary>
        /// The BSTR result is copied into a managed string and the native string freed by the
        /// marshaler. Calling ToString on the runtime wrapper never reaches this member.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(171)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string toString();

        /// <summary>
        /// Plain int setter; getControlIndex (DispId 284) reads it back.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(172)]
        void setControlIndex([In] int Parameter0);

        /// <summary>
        /// The same argument shape as invoke (DispId 200), one required and one optional in/out
        /// VARIANT, but a separate DispId. Mixing the two up still compiles.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(173)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object invokeAsync([In][Out][MarshalAs(UnmanagedType.Struct)] ref object Parameter0, [In][Out][Optional][MarshalAs(UnmanagedType.Struct)] ref object Parameter1);

        /// <summary>
        /// Takes an IDispatch and returns a bool. It is a dispatch member, so Object.Equals on the
        /// runtime wrapper never calls it.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(174)]
        bool equals([In][MarshalAs(UnmanagedType.IDispatch)] object Parameter0);

        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(175)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object getMergedMenu();

        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(176)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object getActiveControl();

        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(177)]
        bool getAcceptsChildren();

        /// <summary>
        /// Registers an IDispatch object; removeOnCancel (DispId 110) is the counterpart by name.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(178)]
        void addOnCancel([In][MarshalAs(UnmanagedType.IDispatch)] object Parameter0);

        /// <summary>
        /// Takes one IDispatch and returns a bool.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(179)]
        bool getChildOf([In][MarshalAs(UnmanagedType.IDispatch)] object Parameter0);

        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(180)]
        void removeOnOk([In][MarshalAs(UnmanagedType.IDispatch)] object Parameter0);

        /// <summary>
        /// Hidden int getter; setBorderStyle (DispId 201) writes the same int.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(181)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        int getBorderStyle();

        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(182)]
        int getTop();

        /// <summary>
        /// IDispatch in and IDispatch out; the result may arrive as null and needs checking.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(183)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object getService([In][MarshalAs(UnmanagedType.IDispatch)] object Parameter0);

        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(184)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object getForm();

        /// <summary>
        /// Hidden getter; setIcon (DispId 257) takes the same IDispatch shape.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        [DispId(185)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object getIcon();

        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(186)]
        int getLeft();

        /// <summary>
        /// Hidden getter; setMenu (DispId 259) is its setter.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        [DispId(187)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object getMenu();

        /// <summary>
        /// The BSTR result is copied to a managed string; setName (DispId 260) writes a BSTR.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(188)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string getName();

        /// <summary>
        /// Both strings are marshaled as BSTRs in the order declared, and a null string crosses as
        /// a null BSTR. Because both are strings, swapping them still compiles.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(189)]
        void convertBitmapIntoGif([In][MarshalAs(UnmanagedType.BStr)] string Parameter0, [In][MarshalAs(UnmanagedType.BStr)] string Parameter1);

        /// <summary>
        /// Hidden getter; setCancelButton (DispId 285) is its setter, and getAcceptButton (DispId
        /// 192) with setAcceptButton (DispId 287) form the matching pair.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(190)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object getCancelButton();

        /// <summary>
        /// Hidden bool setter; getShowInTaskbar (DispId 216) reads it.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(191)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        void setShowInTaskbar([In] bool Parameter0);

        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(192)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object getAcceptButton();

        /// <summary>
        /// Returns the bounds as one IDispatch, whereas setDesktopBounds (DispId 163) takes up to
        /// four VARIANTs.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(193)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object getDesktopBounds();

        /// <summary>
        /// Hidden int getter; setWindowState (DispId 209) writes the same int.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(195)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        int getWindowState();

        /// <summary>
        /// Returns a VARIANT whose runtime type must be checked.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(196)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object getTabList();

        /// <summary>
        /// The one optional in/out VARIANT may be left out; performLayout (DispId 239) has the same
        /// shape.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(198)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object invalidate([In][Out][Optional][MarshalAs(UnmanagedType.Struct)] ref object Parameter0);

        /// <summary>
        /// Passes a BSTR and returns an IDispatch, which may arrive as null.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(199)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object getResource([In][MarshalAs(UnmanagedType.BStr)] string Parameter0);

        /// <summary>
        /// One required and one optional in/out VARIANT, returning a VARIANT.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(200)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object invoke([In][Out][MarshalAs(UnmanagedType.Struct)] ref object Parameter0, [In][Out][Optional][MarshalAs(UnmanagedType.Struct)] ref object Parameter1);

        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        [DispId(201)]
        void setBorderStyle([In] int Parameter0);

        /// <summary>
        /// An IDispatch followed by a bool, returning an IDispatch that may be null.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(202)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object getNextControl([In][MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In] bool Parameter1);

        /// <summary>
        /// Returns a bool, unlike close (DispId 116), which returns nothing.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(203)]
        bool checkCloseDialog();

        /// <summary>
        /// Returns an IDispatch; getMDIChildren (DispId 231) returns all of them as one VARIANT.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(204)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object getActiveMDIChild();

        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(205)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        bool getIsMDIContainer();

        /// <summary>
        /// Counterpart by name of addOwnedForm (DispId 223).
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(206)]
        void removeOwnedForm([In][MarshalAs(UnmanagedType.IDispatch)] object Parameter0);

        /// <summary>
        /// Takes and returns nothing; bringToFront (DispId 304) is the opposite by name.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(207)]
        void sendToBack();

        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(208)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object getParent();

        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(209)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        void setWindowState([In] int Parameter0);

        /// <summary>
        /// Hidden bool setter; getKeyPreview (DispId 235) reads it.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(210)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        void setKeyPreview([In] bool Parameter0);

        /// <summary>
        /// One required and one optional in/out VARIANT; getDesktopLocation (DispId 286) returns
        /// the location as an IDispatch.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(211)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object setDesktopLocation([In][Out][MarshalAs(UnmanagedType.Struct)] ref object Parameter0, [In][Out][Optional][MarshalAs(UnmanagedType.Struct)] ref object Parameter1);

        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(212)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        bool shouldPersistBackColor();

        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(213)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object getDisplayRect();

        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        [DispId(214)]
        bool shouldPersistForeColor();

        /// <summary>
        /// Takes an IDispatch and an int and returns an int, all passed by value.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(215)]
        int doDragDrop([In][MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In] int Parameter1);

        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(216)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        bool getShowInTaskbar();

        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(217)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object getMDIParent();

        /// <summary>
        /// Registers an IDispatch; removeOnDestroyHandle (DispId 303) is the counterpart.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(218)]
        void addOnDestroyHandle([In][MarshalAs(UnmanagedType.IDispatch)] object Parameter0);

        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(219)]
        void suspendLayout();

        /// <summary>
        /// Takes a 32-bit index and returns an IDispatch that may be null; getControlCount (DispId
        /// 282) is the count by name.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(220)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object getControl([In] int Parameter0);

        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(221)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object getRegion();

        /// <summary>
        /// The first in/out VARIANT is required and three are optional, the same shape as
        /// setDesktopBounds (DispId 163) under a separate DispId.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(222)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object setBounds([In][Out][MarshalAs(UnmanagedType.Struct)] ref object Parameter0, [In][Out][Optional][MarshalAs(UnmanagedType.Struct)] ref object Parameter1, [In][Out][Optional][MarshalAs(UnmanagedType.Struct)] ref object Parameter2, [In][Out][Optional][MarshalAs(UnmanagedType.Struct)] ref object Parameter3);

        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(223)]
        void addOwnedForm([In][MarshalAs(UnmanagedType.IDispatch)] object Parameter0);

        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(224)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object getAutoScaleBaseSize();

        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        [DispId(225)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object getAutoScrollMargin();

        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(226)]
        bool getIsMenuBarContainer();

        /// <summary>
        /// Takes and returns nothing, as does notifyAll (DispId 264).
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(227)]
        void notify();

        /// <summary>
        /// Writes a plain int; getDialogResult (DispId 138) is the reader.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(228)]
        void setDialogResult([In] int Parameter0);

        /// <summary>
        /// IDispatch in and IDispatch out; the result may be null.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(229)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object getChildAtPoint([In][MarshalAs(UnmanagedType.IDispatch)] object Parameter0);

        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(230)]
        bool getSimplifiedView();

        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(231)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object getMDIChildren();

        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(232)]
        bool getDesignMode();

        /// <summary>
        /// Takes an IDispatch and returns a bool.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(234)]
        bool contains([In][MarshalAs(UnmanagedType.IDispatch)] object Parameter0);

        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(235)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        bool getKeyPreview();

        /// <summary>
        /// Hands the server one IDispatch object; only the reference crosses the boundary.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(236)]
        void setDBWPar([In][MarshalAs(UnmanagedType.IDispatch)] object Parameter0);

        /// <summary>
        /// Returns a VARIANT whose runtime type must be checked.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(237)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object getOwnedForms();

        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(238)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object pointToScreen([In][MarshalAs(UnmanagedType.IDispatch)] object Parameter0);

        /// <summary>
        /// The one optional in/out VARIANT may be omitted; the VARIANT result must be type-checked.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(239)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object performLayout([In][Out][Optional][MarshalAs(UnmanagedType.Struct)] ref object Parameter0);

        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(240)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object rectToScreen([In][MarshalAs(UnmanagedType.IDispatch)] object Parameter0);

        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(241)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object getPalette();

        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(242)]
        bool getCreated();

        /// <summary>
        /// Returns an IDispatch that may be null. getComponentSite (DispId 283) and
        /// setComponentSite (DispId 244) are a separate pair.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(243)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object getContainer();

        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(244)]
        void setComponentSite([In][MarshalAs(UnmanagedType.IDispatch)] object Parameter0);

        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(245)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        bool getAutoScale();

        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(246)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object getBrush();

        /// <summary>
        /// Two ints in a fixed order, the same shape as setSize (DispId 261), so a caller that
        /// swaps them still compiles.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(247)]
        void setLocation([In] int Parameter0, [In] int Parameter1);

        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(248)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object getClass();

        /// <summary>
        /// Bool query with no argument.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(249)]
        bool getModal();

        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(250)]
        bool getTopLevel();

        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(251)]
        void setSimplifiedViewLabel([In][MarshalAs(UnmanagedType.BStr)] string Parameter0);

        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(252)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object getOwner();

        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(253)]
        int getRight();

        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        [DispId(254)]
        bool shouldPersistFont();

        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(255)]
        int getWidth();

        /// <summary>
        /// Hidden bool setter; getTopMost (DispId 291) reads it.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(256)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        void setTopMost([In] bool Parameter0);

        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        [DispId(257)]
        void setIcon([In][MarshalAs(UnmanagedType.IDispatch)] object Parameter0);

        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(258)]
        void setLeft([In] int Parameter0);

        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        [DispId(259)]
        void setMenu([In][MarshalAs(UnmanagedType.IDispatch)] object Parameter0);

        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(260)]
        void setName([In][MarshalAs(UnmanagedType.BStr)] string Parameter0);

        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(261)]
        void setSize([In] int Parameter0, [In] int Parameter1);

        /// <summary>
        /// Counterpart by name of add (DispId 100), with the same IDispatch argument.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(262)]
        void remove([In][MarshalAs(UnmanagedType.IDispatch)] object Parameter0);

        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(263)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        bool getMinimizeBox();

        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(264)]
        void notifyAll();

        /// <summary>
        /// Takes and returns nothing.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(265)]
        void componentChanged();

        /// <summary>
        /// Takes a VARIANT by value, so nothing is copied back to the caller.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(266)]
        void setNewControls([In][MarshalAs(UnmanagedType.Struct)] object Parameter0);

        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(267)]
        void select();

        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(268)]
        void setTop([In] int Parameter0);

        /// <summary>
        /// Passes one BSTR; a null string crosses as a null BSTR.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(269)]
        void setDBWCustDSN([In][MarshalAs(UnmanagedType.BStr)] string Parameter0);

        /// <summary>
        /// Bool query with no argument.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(270)]
        bool getInvokeRequired();

        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(271)]
        void setTopLevel([In] bool Parameter0);

        /// <summary>
        /// Passes one BSTR; a null string crosses as a null BSTR.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(272)]
        void setHeader([In][MarshalAs(UnmanagedType.BStr)] string Parameter0);

        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(273)]
        void setHeight([In] int Parameter0);

        /// <summary>
        /// The single optional in/out VARIANT may be left out. The VARIANT result must be
        /// type-checked, and getDialogResult (DispId 138) is the int-typed reader by name.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(274)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object showDialog([In][Out][Optional][MarshalAs(UnmanagedType.Struct)] ref object Parameter0);

        /// <summary>
        /// Takes a plain int.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(275)]
        void layoutMDI([In] int Parameter0);

        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(276)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        bool getMaximizeBox();

        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(277)]
        void removeOnCreateHandle([In][MarshalAs(UnmanagedType.IDispatch)] object Parameter0);

        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(278)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        void setMinimizeBox([In] bool Parameter0);

        /// <summary>
        /// Takes and returns nothing.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(279)]
        void update();

        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        [DispId(280)]
        void setAutoScroll([In] bool Parameter0);

        /// <summary>
        /// Counterpart by name of addOnDispose (DispId 299).
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(281)]
        void removeOnDispose([In][MarshalAs(UnmanagedType.IDispatch)] object Parameter0);

        /// <summary>
        /// Plain int result.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(282)]
        int getControlCount();

        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(283)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object getComponentSite();

        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(284)]
        int getControlIndex();

        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(285)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        void setCancelButton([In][MarshalAs(UnmanagedType.IDispatch)] object Parameter0);

        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(286)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object getDesktopLocation();

        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        [DispId(287)]
        void setAcceptButton([In][MarshalAs(UnmanagedType.IDispatch)] object Parameter0);

        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        [DispId(288)]
        void resetFont();

        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(289)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        void setMaximizeBox([In] bool Parameter0);

        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(290)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        void setStartPosition([In] int Parameter0);

        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(291)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        bool getTopMost();

        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(292)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        void setHelpButton([In] bool Parameter0);

        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(293)]
        bool canFocus();

        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        [DispId(294)]
        void setAutoScrollPosition([In][MarshalAs(UnmanagedType.IDispatch)] object Parameter0);

        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(295)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        void resetBackColor();

        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(296)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        int getPaletteMode();

        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(297)]
        bool getDisposing();

        /// <summary>
        /// A COM call like any other: it does not release the runtime callable wrapper, which lives
        /// on until the garbage collector or Marshal.ReleaseComObject frees it. This interface does
        /// not implement IDisposable, so a using block cannot make this call.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(298)]
        void dispose();

        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(299)]
        void addOnDispose([In][MarshalAs(UnmanagedType.IDispatch)] object Parameter0);

        /// <summary>
        /// Takes and returns nothing.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(300)]
        void createControl();

        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(301)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        bool getAutoScroll();

        /// <summary>
        /// Bool setter; getCapture (DispId 134) is the reader.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(302)]
        void setCapture([In] bool Parameter0);

        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(303)]
        void removeOnDestroyHandle([In][MarshalAs(UnmanagedType.IDispatch)] object Parameter0);

        /// <summary>
        /// Takes and returns nothing; sendToBack (DispId 207) is its opposite by name.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(304)]
        void bringToFront();
    }

}
