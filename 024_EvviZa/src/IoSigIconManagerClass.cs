/*
 * Declares the managed class through which host code creates and drives a COM component identified
 * by the class GUID below. It has no fields and no method bodies. Every member is an extern call
 * that the runtime forwards to the COM object, so all state lives in that object rather than in
 * managed memory. Callers pass and receive integers, booleans, BSTR strings, IDispatch object
 * references or VARIANTs. Callbacks are handed over as IDispatch objects through the add and
 * remove pairs, and events arrive through the source interface named on the class. Apart from
 * those pairs, the signatures impose no call order.
 */
namespace EvviZa
{
    using System;
    using System.Runtime.InteropServices;
    using System.Runtime.CompilerServices;

    /// <summary>
    /// ComImport together with the Guid makes the C# new operator create the COM object registered
    /// under this CLSID instead of a managed instance. ClassInterfaceType.None means no class
    /// interface is generated, so calls go through the implemented interfaces. ComSourceInterfaces
    /// names the outgoing interface used for events, with the trailing double null terminating the
    /// list. The type library flags mark the class as creatable and as a control.
    /// </summary>
    [ComImport, TypeLibType(TypeLibTypeFlags.FCanCreate | TypeLibTypeFlags.FControl), Guid("06EA229E-B655-4120-BDD2-62294BD2072D"), ComSourceInterfaces("EvviZa._IoSigIconManagerEvents\0\0"), ClassInterface(ClassInterfaceType.None)]
    public class IoSigIconManagerClass : _IoSigIconManager, IoSigIconManager, _IoSigIconManagerEvents_Event
    {
        // Methods
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(100)]
        public virtual extern void add([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        /// <summary>
        /// hide and show (DispId 103) take and return nothing, so their outcome can only be read
        /// back through getters such as getCreated, getHandleCreated or getFocused.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(102)]
        public virtual extern void hide();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(103)]
        public virtual extern void show();
        /// <summary>
        /// Both arguments are optional VARIANTs passed by reference and marked In/Out, so the
        /// component may overwrite the caller's variables. An omitted argument is passed as
        /// System.Reflection.Missing.Value, which reaches COM as a missing parameter. The returned
        /// VARIANT becomes a managed object, for example a boxed int for VT_I4 or null for
        /// VT_EMPTY.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(105)]
        [return: MarshalAs(UnmanagedType.Struct)]
        public virtual extern object wait([In, Out, Optional, MarshalAs(UnmanagedType.Struct)] ref object Parameter0, [In, Out, Optional, MarshalAs(UnmanagedType.Struct)] ref object Parameter1);
        /// <summary>
        /// Neither takes nor returns anything. Whatever it does is visible only inside the COM
        /// object, so callers learn nothing from the signature itself.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(106)]
        public virtual extern void getRecordsets();
        /// <summary>
        /// All three arguments and the result are plain 32-bit integers passed by value. The
        /// wrapper attaches no meaning to them beyond position, so Parameter0 through Parameter2
        /// must be supplied in the order the component expects.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(107)]
        public virtual extern int sendMessage([In] int Parameter0, [In] int Parameter1, [In] int Parameter2);
        /// <summary>
        /// On members of a COM type, a bool return is marshaled as VARIANT_BOOL by default. Any
        /// nonzero value the component returns therefore arrives as true.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(108)]
        public virtual extern bool getRecreatingHandle();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(109)]
        public virtual extern bool getIsMDIChild();
        /// <summary>
        /// Counterpart of addOnCancel (DispId 176), and takes the same IDispatch-typed argument.
        /// Pairing each add with a remove is left entirely to the caller, because the wrapper keeps
        /// no list of registrations.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(110)]
        public virtual extern void removeOnCancel([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        /// <summary>
        /// FHidden only hides the member from type-library browsers. It is still an ordinary public
        /// method and can be called from C# like any other.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(111), TypeLibFunc(TypeLibFuncFlags.FHidden)]
        public virtual extern bool getHelpButton();
        /// <summary>
        /// Takes a bare int. The matching reader is getPaletteMode (DispId 290), and the wrapper
        /// performs no range check on the value.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(112), TypeLibFunc(TypeLibFuncFlags.FHidden)]
        public virtual extern void setPaletteMode([In] int Parameter0);
        /// <summary>
        /// The argument is marshaled as IDispatch. A managed object passed here is exposed through
        /// a COM-callable wrapper, so its type must be COM-visible for the call to marshal, and
        /// null passes a null interface pointer.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(114)]
        public virtual extern void setParent([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(115), TypeLibFunc(TypeLibFuncFlags.FHidden)]
        public virtual extern void resetForeColor();
        /// <summary>
        /// close, dispose (DispId 292) and hide are separate COM calls. Nothing in the wrapper
        /// makes one imply another, and none of them releases the runtime callable wrapper itself.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(116)]
        public virtual extern void close();
        /// <summary>
        /// Returns a bool from the component, so the caller can tell whether the focus request was
        /// accepted without calling getFocused afterwards.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(117)]
        public virtual extern bool focus();
        /// <summary>
        /// Takes no arguments and returns an IDispatch reference. createGraphics (DispId 166), by
        /// contrast, takes an optional VARIANT and returns a VARIANT.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(118)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object createWindowGraphics();
        /// <summary>
        /// Returns the start position as a bare int. setStartPosition (DispId 284) writes it back,
        /// and both are hidden from type-library browsers.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), TypeLibFunc(TypeLibFuncFlags.FHidden), DispId(119)]
        public virtual extern int getStartPosition();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(120)]
        public virtual extern void loadPage();
        /// <summary>
        /// Unlike most VARIANT pairs here, the first argument is required (it has no Optional flag)
        /// while the second may be omitted. Both are In/Out references that the component can
        /// rewrite.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(121)]
        [return: MarshalAs(UnmanagedType.Struct)]
        public virtual extern object scale([In, Out, MarshalAs(UnmanagedType.Struct)] ref object Parameter0, [In, Out, Optional, MarshalAs(UnmanagedType.Struct)] ref object Parameter1);
        /// <summary>
        /// Accepts an IDispatch reference that getMDIParent (DispId 215) later returns. The
        /// returned reference arrives in a new runtime callable wrapper and is not necessarily the
        /// same managed instance that was passed in.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(122)]
        public virtual extern void setMDIParent([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        /// <summary>
        /// getBottom, getRight, getTop, getLeft, getWidth and getHeight each return a single int
        /// computed by the component. The wrapper does not cache them, so each read is a separate
        /// cross-boundary call.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(123)]
        public virtual extern int getBottom();
        /// <summary>
        /// Returns the bounds as an IDispatch object, whereas setBounds (DispId 220) takes up to
        /// four separate VARIANTs. Reading and writing the bounds therefore use different shapes.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(124)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object getBounds();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), TypeLibFunc(TypeLibFuncFlags.FHidden), DispId(125)]
        public virtual extern void setPaletteSource([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        /// <summary>
        /// Paired by name with suspendLayout (DispId 217). The wrapper keeps no count of the calls,
        /// so keeping them balanced is left to the caller.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(126)]
        public virtual extern void resumeLayout();
        /// <summary>
        /// The lowercase name does not override System.Object.GetHashCode, because C# names are
        /// case-sensitive. Hash-based collections therefore still use the wrapper's own hash and
        /// never call this method.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(127)]
        public virtual extern int hashCode();
        /// <summary>
        /// Registers an IDispatch callback with the component. Its counterpart is
        /// removeOnCreateHandle (DispId 271).
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(128)]
        public virtual extern void addOnCreateHandle([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        /// <summary>
        /// Writes an IDispatch region object. The matching reader is getRegion (DispId 219).
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(129)]
        public virtual extern void setRegion([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(130)]
        public virtual extern void notifyPaletteChange();
        /// <summary>
        /// Hidden from type-library browsers. Its reader is getControlBox (DispId 154), which
        /// returns the same bool.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(131), TypeLibFunc(TypeLibFuncFlags.FHidden)]
        public virtual extern void setControlBox([In] bool Parameter0);
        /// <summary>
        /// Returns the component's answer as a bool. canFocus (DispId 287) is the separate query
        /// for focus.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(133)]
        public virtual extern bool canSelect();
        /// <summary>
        /// Reads the capture flag that setCapture (DispId 296) writes.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(134)]
        public virtual extern bool getCapture();
        /// <summary>
        /// Returns a VARIANT, so the managed type of the result depends on what the component
        /// stores in it. Callers must check the runtime type before casting.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(135)]
        [return: MarshalAs(UnmanagedType.Struct)]
        public virtual extern object getControls();
        /// <summary>
        /// Both the argument and the result are IDispatch objects. pointToScreen (DispId 234) has
        /// the same shape for the opposite conversion.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(136)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object pointToClient([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        /// <summary>
        /// Writes through one required and one optional VARIANT. getClientSize (DispId 161) reads
        /// the size back as an IDispatch object instead.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(137)]
        [return: MarshalAs(UnmanagedType.Struct)]
        public virtual extern object setClientSize([In, Out, MarshalAs(UnmanagedType.Struct)] ref object Parameter0, [In, Out, Optional, MarshalAs(UnmanagedType.Struct)] ref object Parameter1);
        /// <summary>
        /// Returns the dialog result as a bare int. setDialogResult (DispId 226) writes it.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(138)]
        public virtual extern int getDialogResult();
        /// <summary>
        /// Takes and returns IDispatch rectangles. rectToScreen (DispId 236) has the same shape.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(139)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object rectToClient([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(140)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object getMDIClient();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(141)]
        public virtual extern bool getFocused();
        /// <summary>
        /// Writes an IDispatch brush. getBrush (DispId 242) reads it back, wrapped in a new runtime
        /// callable wrapper.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(142)]
        public virtual extern void setBrush([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        /// <summary>
        /// Writes the active control. getActiveControl (DispId 174) reads it.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(143)]
        public virtual extern void setActiveControl([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        /// <summary>
        /// Registers an IDispatch callback. removeOnOk (DispId 178) unregisters one and takes the
        /// same argument shape.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(144)]
        public virtual extern void addOnOk([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        /// <summary>
        /// Hidden writer whose reader is getIsMDIContainer (DispId 203).
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(145), TypeLibFunc(TypeLibFuncFlags.FHidden)]
        public virtual extern void setIsMDIContainer([In] bool Parameter0);
        /// <summary>
        /// Takes an IDispatch starting point followed by four unnamed bools. Their meaning is fixed
        /// only by position, so swapping any two of them changes the request without any
        /// compile-time error.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(146)]
        public virtual extern bool selectNextControl([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In] bool Parameter1, [In] bool Parameter2, [In] bool Parameter3, [In] bool Parameter4);
        /// <summary>
        /// Writes the owner reference returned later by getOwner (DispId 247). addOwnedForm (221)
        /// and removeOwnedForm (204) work from the other side of the relationship.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(147)]
        public virtual extern void setOwner([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        /// <summary>
        /// Hidden query returning a bool. It belongs with the other shouldPersist members (DispIds
        /// 210, 212 and 249).
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(148), TypeLibFunc(TypeLibFuncFlags.FHidden)]
        public virtual extern bool shouldPersistAutoScrollPosition();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(149)]
        public virtual extern void setWidth([In] int Parameter0);
        /// <summary>
        /// Hidden reader returning an IDispatch object. setAutoScrollPosition (DispId 288) writes
        /// the value.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), TypeLibFunc(TypeLibFuncFlags.FHidden), DispId(150)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object getAutoScrollPosition();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(152)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object getParentForm();
        /// <summary>
        /// Hidden writer whose reader is getAutoScale (DispId 241).
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), TypeLibFunc(TypeLibFuncFlags.FHidden), DispId(153)]
        public virtual extern void setAutoScale([In] bool Parameter0);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(154), TypeLibFunc(TypeLibFuncFlags.FHidden)]
        public virtual extern bool getControlBox();
        /// <summary>
        /// Unlike most VARIANT parameters here, this one is passed by value and marked In only, so
        /// the component cannot write back into the caller's variable. setNewControls (DispId 261)
        /// has the same shape.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(155)]
        public virtual extern void setControls([In, MarshalAs(UnmanagedType.Struct)] object Parameter0);
        /// <summary>
        /// Takes exactly one required In/Out VARIANT. getAutoScaleBaseSize (DispId 222) reads the
        /// value back as an IDispatch object.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(156)]
        [return: MarshalAs(UnmanagedType.Struct)]
        public virtual extern object setAutoScaleBaseSize([In, Out, MarshalAs(UnmanagedType.Struct)] ref object Parameter0);
        /// <summary>
        /// The first VARIANT is required and the second optional. getAutoScrollMargin (DispId 223)
        /// returns the margin as an IDispatch object.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(157)]
        [return: MarshalAs(UnmanagedType.Struct)]
        public virtual extern object setAutoScrollMargin([In, Out, MarshalAs(UnmanagedType.Struct)] ref object Parameter0, [In, Out, Optional, MarshalAs(UnmanagedType.Struct)] ref object Parameter1);
        /// <summary>
        /// Returns a bool. getCreated (DispId 238) is a separate query.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(158)]
        public virtual extern bool getHandleCreated();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(159), TypeLibFunc(TypeLibFuncFlags.FHidden)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object getPaletteSource();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(160)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object getClientRect();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), TypeLibFunc(TypeLibFuncFlags.FHidden), DispId(161)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object getClientSize();
        /// <summary>
        /// Only the first of the four VARIANTs is required. The other three may be passed as
        /// Missing.Value, and each may be rewritten in place by the component.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(162)]
        [return: MarshalAs(UnmanagedType.Struct)]
        public virtual extern object setDesktopBounds([In, Out, MarshalAs(UnmanagedType.Struct)] ref object Parameter0, [In, Out, Optional, MarshalAs(UnmanagedType.Struct)] ref object Parameter1, [In, Out, Optional, MarshalAs(UnmanagedType.Struct)] ref object Parameter2, [In, Out, Optional, MarshalAs(UnmanagedType.Struct)] ref object Parameter3);
        /// <summary>
        /// The handle comes back as a 32-bit int, because that is how the signature declares it.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(163)]
        public virtual extern int getHandle();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(165)]
        public virtual extern int getHeight();
        /// <summary>
        /// The single optional VARIANT may be omitted with Missing.Value. The VARIANT result must
        /// be type-checked before use.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(166)]
        [return: MarshalAs(UnmanagedType.Struct)]
        public virtual extern object createGraphics([In, Out, Optional, MarshalAs(UnmanagedType.Struct)] ref object Parameter0);
        /// <summary>
        /// Takes an IDispatch message object and returns the component's bool answer.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(167)]
        public virtual extern bool preProcessMessage([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(168)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object getTopLevelControl();
        /// <summary>
        /// Lowercase, so it does not override System.Object.ToString. String interpolation and
        /// concatenation never call it, and only an explicit call returns the component's BSTR.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(169)]
        [return: MarshalAs(UnmanagedType.BStr)]
        public virtual extern string toString();
        /// <summary>
        /// Writes an int index. getControlIndex (DispId 278) reads it, and the wrapper applies no
        /// bounds check.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(170)]
        public virtual extern void setControlIndex([In] int Parameter0);
        /// <summary>
        /// The first VARIANT is required and the second optional, the same shape as invoke (DispId
        /// 198). The result is returned as a VARIANT.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(171)]
        [return: MarshalAs(UnmanagedType.Struct)]
        public virtual extern object invokeAsync([In, Out, MarshalAs(UnmanagedType.Struct)] ref object Parameter0, [In, Out, Optional, MarshalAs(UnmanagedType.Struct)] ref object Parameter1);
        /// <summary>
        /// Lowercase, so it does not override System.Object.Equals. The == operator and collections
        /// still compare wrapper references, and only an explicit call asks the component.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(172)]
        public virtual extern bool equals([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(173)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object getMergedMenu();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(174)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object getActiveControl();
        /// <summary>
        /// Returns the component's bool answer.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(175)]
        public virtual extern bool getAcceptsChildren();
        /// <summary>
        /// Counterpart of removeOnCancel (DispId 110).
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(176)]
        public virtual extern void addOnCancel([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        /// <summary>
        /// Takes an IDispatch object and returns the component's bool verdict about it.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(177)]
        public virtual extern bool getChildOf([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(178)]
        public virtual extern void removeOnOk([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        /// <summary>
        /// Hidden int reader. setBorderStyle (DispId 199) writes the value.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(179), TypeLibFunc(TypeLibFuncFlags.FHidden)]
        public virtual extern int getBorderStyle();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(180)]
        public virtual extern int getTop();
        /// <summary>
        /// Takes an IDispatch key and returns an IDispatch result. A null result from COM arrives
        /// as null.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(181)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object getService([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(182)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object getForm();
        /// <summary>
        /// Hidden reader for the icon that setIcon (DispId 252) writes.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), TypeLibFunc(TypeLibFuncFlags.FHidden), DispId(183)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object getIcon();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(184)]
        public virtual extern int getLeft();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(185), TypeLibFunc(TypeLibFuncFlags.FHidden)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object getMenu();
        /// <summary>
        /// Returns a BSTR, which is marshaled to a managed string. setName (DispId 255) writes it,
        /// and a null string passed there becomes a null BSTR.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(186)]
        [return: MarshalAs(UnmanagedType.BStr)]
        public virtual extern string getName();
        /// <summary>
        /// Takes two BSTR strings and returns nothing. Their roles are fixed only by position, and
        /// any outcome has to be observed outside the call.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(187)]
        public virtual extern void convertBitmapIntoGif([In, MarshalAs(UnmanagedType.BStr)] string Parameter0, [In, MarshalAs(UnmanagedType.BStr)] string Parameter1);
        /// <summary>
        /// Hidden reader. setCancelButton (DispId 279) writes the value, and getAcceptButton and
        /// setAcceptButton (DispIds 190 and 281) form the matching pair for the accept side.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), TypeLibFunc(TypeLibFuncFlags.FHidden), DispId(188)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object getCancelButton();
        /// <summary>
        /// Hidden writer whose reader is getShowInTaskbar (DispId 214).
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(189), TypeLibFunc(TypeLibFuncFlags.FHidden)]
        public virtual extern void setShowInTaskbar([In] bool Parameter0);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(190), TypeLibFunc(TypeLibFuncFlags.FHidden)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object getAcceptButton();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(191)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object getDesktopBounds();
        /// <summary>
        /// Hidden int reader. setWindowState (DispId 207) writes the value, and no enum is
        /// declared, so callers work with raw numbers.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(193), TypeLibFunc(TypeLibFuncFlags.FHidden)]
        public virtual extern int getWindowState();
        /// <summary>
        /// Returns a VARIANT whose concrete managed type has to be checked by the caller.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(194)]
        [return: MarshalAs(UnmanagedType.Struct)]
        public virtual extern object getTabList();
        /// <summary>
        /// The single VARIANT is optional, so the method can be called with Missing.Value.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(196)]
        [return: MarshalAs(UnmanagedType.Struct)]
        public virtual extern object invalidate([In, Out, Optional, MarshalAs(UnmanagedType.Struct)] ref object Parameter0);
        /// <summary>
        /// Takes a BSTR key and returns an IDispatch object.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(197)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object getResource([In, MarshalAs(UnmanagedType.BStr)] string Parameter0);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(198)]
        [return: MarshalAs(UnmanagedType.Struct)]
        public virtual extern object invoke([In, Out, MarshalAs(UnmanagedType.Struct)] ref object Parameter0, [In, Out, Optional, MarshalAs(UnmanagedType.Struct)] ref object Parameter1);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(199), TypeLibFunc(TypeLibFuncFlags.FHidden)]
        public virtual extern void setBorderStyle([In] int Parameter0);
        /// <summary>
        /// Takes an IDispatch starting control and a bool, and returns an IDispatch object or null.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(200)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object getNextControl([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In] bool Parameter1);
        /// <summary>
        /// Returns the component's bool answer and takes no arguments.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(201)]
        public virtual extern bool checkCloseDialog();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(202)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object getActiveMDIChild();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), TypeLibFunc(TypeLibFuncFlags.FHidden), DispId(203)]
        public virtual extern bool getIsMDIContainer();
        /// <summary>
        /// Counterpart of addOwnedForm (DispId 221).
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(204)]
        public virtual extern void removeOwnedForm([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        /// <summary>
        /// sendToBack and bringToFront (DispId 298) both take no arguments and return nothing.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(205)]
        public virtual extern void sendToBack();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(206)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object getParent();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), TypeLibFunc(TypeLibFuncFlags.FHidden), DispId(207)]
        public virtual extern void setWindowState([In] int Parameter0);
        /// <summary>
        /// Hidden writer. getKeyPreview (DispId 232) reads the value.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(208), TypeLibFunc(TypeLibFuncFlags.FHidden)]
        public virtual extern void setKeyPreview([In] bool Parameter0);
        /// <summary>
        /// The first VARIANT is required and the second optional. setLocation (DispId 243) takes
        /// two plain ints instead, and getDesktopLocation (DispId 280) reads the location back as
        /// an IDispatch object.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(209)]
        [return: MarshalAs(UnmanagedType.Struct)]
        public virtual extern object setDesktopLocation([In, Out, MarshalAs(UnmanagedType.Struct)] ref object Parameter0, [In, Out, Optional, MarshalAs(UnmanagedType.Struct)] ref object Parameter1);
        /// <summary>
        /// Hidden bool queries. shouldPersistBackColor, shouldPersistForeColor (263) and
        /// shouldPersistFont (249) pair by name with resetBackColor (289), resetForeColor (115) and
        /// resetFont (282).
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(210), TypeLibFunc(TypeLibFuncFlags.FHidden)]
        public virtual extern bool shouldPersistBackColor();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(211)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object getDisplayRect();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(212), TypeLibFunc(TypeLibFuncFlags.FHidden)]
        public virtual extern bool shouldPersistForeColor();
        /// <summary>
        /// Takes an IDispatch object and an int, and returns an int chosen by the component.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(213)]
        public virtual extern int doDragDrop([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In] int Parameter1);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(214), TypeLibFunc(TypeLibFuncFlags.FHidden)]
        public virtual extern bool getShowInTaskbar();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(215)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object getMDIParent();
        /// <summary>
        /// Registers an IDispatch callback. removeOnDestroyHandle (DispId 297) is its counterpart.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(216)]
        public virtual extern void addOnDestroyHandle([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        /// <summary>
        /// Counterpart of resumeLayout (DispId 126). Each call is independent, and the wrapper
        /// keeps no count of them.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(217)]
        public virtual extern void suspendLayout();
        /// <summary>
        /// Takes a bare int index. getControlCount (DispId 276) is the only shown source for the
        /// upper end, and the wrapper does not check the index.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(218)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object getControl([In] int Parameter0);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(219)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object getRegion();
        /// <summary>
        /// Only the first of the four VARIANTs is required. getBounds (DispId 124) reads the bounds
        /// back as an IDispatch object.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(220)]
        [return: MarshalAs(UnmanagedType.Struct)]
        public virtual extern object setBounds([In, Out, MarshalAs(UnmanagedType.Struct)] ref object Parameter0, [In, Out, Optional, MarshalAs(UnmanagedType.Struct)] ref object Parameter1, [In, Out, Optional, MarshalAs(UnmanagedType.Struct)] ref object Parameter2, [In, Out, Optional, MarshalAs(UnmanagedType.Struct)] ref object Parameter3);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(221)]
        public virtual extern void addOwnedForm([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), TypeLibFunc(TypeLibFuncFlags.FHidden), DispId(222)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object getAutoScaleBaseSize();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(223), TypeLibFunc(TypeLibFuncFlags.FHidden)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object getAutoScrollMargin();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(224)]
        public virtual extern bool getIsMenuBarContainer();
        /// <summary>
        /// notify and notifyAll (DispId 259) are plain COM calls with no arguments. They are
        /// unrelated to any managed Monitor methods.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(225)]
        public virtual extern void notify();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(226)]
        public virtual extern void setDialogResult([In] int Parameter0);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(227)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object getChildAtPoint([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(228)]
        [return: MarshalAs(UnmanagedType.Struct)]
        public virtual extern object getMDIChildren();
        /// <summary>
        /// Returns the component's bool answer.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(229)]
        public virtual extern bool getDesignMode();
        /// <summary>
        /// Takes an IDispatch object and returns a bool.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(231)]
        public virtual extern bool contains([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(232), TypeLibFunc(TypeLibFuncFlags.FHidden)]
        public virtual extern bool getKeyPreview();
        /// <summary>
        /// Returns a VARIANT, so the managed result must be type-checked before use.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(233)]
        [return: MarshalAs(UnmanagedType.Struct)]
        public virtual extern object getOwnedForms();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(234)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object pointToScreen([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        /// <summary>
        /// The single VARIANT is optional, and the result is returned as a VARIANT.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(235)]
        [return: MarshalAs(UnmanagedType.Struct)]
        public virtual extern object performLayout([In, Out, Optional, MarshalAs(UnmanagedType.Struct)] ref object Parameter0);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(236)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object rectToScreen([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(237)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object getPalette();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(238)]
        public virtual extern bool getCreated();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(239)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object getContainer();
        /// <summary>
        /// Writes an IDispatch site. getComponentSite (DispId 277) reads it back.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(240)]
        public virtual extern void setComponentSite([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), TypeLibFunc(TypeLibFuncFlags.FHidden), DispId(241)]
        public virtual extern bool getAutoScale();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(242)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object getBrush();
        /// <summary>
        /// Takes two plain ints passed by value. The desktop variant (DispId 209) uses VARIANTs
        /// instead.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(243)]
        public virtual extern void setLocation([In] int Parameter0, [In] int Parameter1);
        /// <summary>
        /// Lowercase and returns an IDispatch object. It is unrelated to System.Object.GetType,
        /// which still reports this wrapper's managed type.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(244)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object getClass();
        /// <summary>
        /// Returns the component's bool answer.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(245)]
        public virtual extern bool getModal();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(246)]
        public virtual extern bool getTopLevel();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(247)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object getOwner();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(248)]
        public virtual extern int getRight();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), TypeLibFunc(TypeLibFuncFlags.FHidden), DispId(249)]
        public virtual extern bool shouldPersistFont();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(250)]
        public virtual extern int getWidth();
        /// <summary>
        /// Hidden writer whose reader is getTopMost (DispId 285).
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(251), TypeLibFunc(TypeLibFuncFlags.FHidden)]
        public virtual extern void setTopMost([In] bool Parameter0);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), TypeLibFunc(TypeLibFuncFlags.FHidden), DispId(252)]
        public virtual extern void setIcon([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(253)]
        public virtual extern void setLeft([In] int Parameter0);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), TypeLibFunc(TypeLibFuncFlags.FHidden), DispId(254)]
        public virtual extern void setMenu([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(255)]
        public virtual extern void setName([In, MarshalAs(UnmanagedType.BStr)] string Parameter0);
        /// <summary>
        /// Takes two ints in a fixed positional order. setWidth and setHeight (DispIds 149 and 267)
        /// set the same values one at a time.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(256)]
        public virtual extern void setSize([In] int Parameter0, [In] int Parameter1);
        /// <summary>
        /// Counterpart of add (DispId 100). Both take an IDispatch object.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(257)]
        public virtual extern void remove([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), TypeLibFunc(TypeLibFuncFlags.FHidden), DispId(258)]
        public virtual extern bool getMinimizeBox();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(259)]
        public virtual extern void notifyAll();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(260)]
        public virtual extern void componentChanged();
        /// <summary>
        /// The VARIANT is passed by value and marked In only, the same as setControls (DispId 155).
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(261)]
        public virtual extern void setNewControls([In, MarshalAs(UnmanagedType.Struct)] object Parameter0);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(262)]
        public virtual extern void select();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(263)]
        public virtual extern void setTop([In] int Parameter0);
        /// <summary>
        /// Sends a single BSTR to the component and returns nothing. No reader is declared, so the
        /// stored value cannot be read back through this wrapper.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(264)]
        public virtual extern void setLANDAFENCustDSN([In, MarshalAs(UnmanagedType.BStr)] string Parameter0);
        /// <summary>
        /// Returns the component's bool answer as VARIANT_BOOL.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(265)]
        public virtual extern bool getInvokeRequired();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(266)]
        public virtual extern void setTopLevel([In] bool Parameter0);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(267)]
        public virtual extern void setHeight([In] int Parameter0);
        /// <summary>
        /// The single VARIANT is optional and In/Out. The VARIANT result comes back as a managed
        /// object, so a boxed int or null must be handled by the caller.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(268)]
        [return: MarshalAs(UnmanagedType.Struct)]
        public virtual extern object showDialog([In, Out, Optional, MarshalAs(UnmanagedType.Struct)] ref object Parameter0);
        /// <summary>
        /// Takes a bare int with no enum or range check in the wrapper.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(269)]
        public virtual extern void layoutMDI([In] int Parameter0);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(270), TypeLibFunc(TypeLibFuncFlags.FHidden)]
        public virtual extern bool getMaximizeBox();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(271)]
        public virtual extern void removeOnCreateHandle([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        /// <summary>
        /// Hidden writer whose reader is getMinimizeBox (DispId 258). setMaximizeBox (283) and
        /// getMaximizeBox (270) form the matching pair.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), TypeLibFunc(TypeLibFuncFlags.FHidden), DispId(272)]
        public virtual extern void setMinimizeBox([In] bool Parameter0);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(273)]
        public virtual extern void update();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(274), TypeLibFunc(TypeLibFuncFlags.FHidden)]
        public virtual extern void setAutoScroll([In] bool Parameter0);
        /// <summary>
        /// Counterpart of addOnDispose (DispId 293).
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(275)]
        public virtual extern void removeOnDispose([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        /// <summary>
        /// Returns the count as an int. It is the upper end for the index passed to getControl.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(276)]
        public virtual extern int getControlCount();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(277)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object getComponentSite();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(278)]
        public virtual extern int getControlIndex();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), TypeLibFunc(TypeLibFuncFlags.FHidden), DispId(279)]
        public virtual extern void setCancelButton([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(280)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object getDesktopLocation();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(281), TypeLibFunc(TypeLibFuncFlags.FHidden)]
        public virtual extern void setAcceptButton([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(282), TypeLibFunc(TypeLibFuncFlags.FHidden)]
        public virtual extern void resetFont();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), TypeLibFunc(TypeLibFuncFlags.FHidden), DispId(283)]
        public virtual extern void setMaximizeBox([In] bool Parameter0);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(284), TypeLibFunc(TypeLibFuncFlags.FHidden)]
        public virtual extern void setStartPosition([In] int Parameter0);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(285), TypeLibFunc(TypeLibFuncFlags.FHidden)]
        public virtual extern bool getTopMost();
        /// <summary>
        /// Hidden writer whose reader is getHelpButton (DispId 111).
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(286), TypeLibFunc(TypeLibFuncFlags.FHidden)]
        public virtual extern void setHelpButton([In] bool Parameter0);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(287)]
        public virtual extern bool canFocus();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), TypeLibFunc(TypeLibFuncFlags.FHidden), DispId(288)]
        public virtual extern void setAutoScrollPosition([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(289), TypeLibFunc(TypeLibFuncFlags.FHidden)]
        public virtual extern void resetBackColor();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(290), TypeLibFunc(TypeLibFuncFlags.FHidden)]
        public virtual extern int getPaletteMode();
        /// <summary>
        /// Returns the component's bool answer.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(291)]
        public virtual extern bool getDisposing();
        /// <summary>
        /// Lowercase and a COM call only. It does not implement IDisposable, so using blocks cannot
        /// call it, and the runtime callable wrapper stays alive until it is collected or released
        /// through Marshal.ReleaseComObject.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(292)]
        public virtual extern void dispose();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(293)]
        public virtual extern void addOnDispose([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        /// <summary>
        /// Takes no arguments and returns nothing. Its effect can be checked through getCreated or
        /// getHandleCreated.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(294)]
        public virtual extern void createControl();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), TypeLibFunc(TypeLibFuncFlags.FHidden), DispId(295)]
        public virtual extern bool getAutoScroll();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(296)]
        public virtual extern void setCapture([In] bool Parameter0);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(297)]
        public virtual extern void removeOnDestroyHandle([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        /// <summary>
        /// Counterpart of sendToBack (DispId 205).
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(298)]
        public virtual extern void bringToFront();

        // The events of _IoSigIconManagerEvents, advised through _IoSigIconManagerEvents_EventProvider.
        public virtual extern event _IoSigIconManagerEvents_clickEventHandler click;
        public virtual extern event _IoSigIconManagerEvents_helpEventHandler help;
        public virtual extern event _IoSigIconManagerEvents_moveEventHandler move;
        public virtual extern event _IoSigIconManagerEvents_keyUpEventHandler keyUp;
        public virtual extern event _IoSigIconManagerEvents_paintEventHandler paint;
        public virtual extern event _IoSigIconManagerEvents_keyDownEventHandler keyDown;
        public virtual extern event _IoSigIconManagerEvents_doubleClickEventHandler doubleClick;
        public virtual extern event _IoSigIconManagerEvents_layoutEventHandler layout;
        public virtual extern event _IoSigIconManagerEvents_mouseDownEventHandler mouseDown;
        public virtual extern event _IoSigIconManagerEvents_mouseMoveEventHandler mouseMove;
        public virtual extern event _IoSigIconManagerEvents_keyPressEventHandler keyPress;
        public virtual extern event _IoSigIconManagerEvents_resizeEventHandler resize;
        public virtual extern event _IoSigIconManagerEvents_mouseEnterEventHandler mouseEnter;
        public virtual extern event _IoSigIconManagerEvents_mouseLeaveEventHandler mouseLeave;
        public virtual extern event _IoSigIconManagerEvents_mouseWheelEventHandler mouseWheel;
        public virtual extern event _IoSigIconManagerEvents_mouseUpEventHandler mouseUp;
    }
}
