/*
 * Declares a late-bound dispatch contract through which managed code drives a form object
 * implemented in COM. Every call is packed into an IDispatch::Invoke carrying the member's DISPID,
 * so the DispIdAttribute values, not the C# names or the order of declaration, decide which COM
 * member runs. The members mirror a Windows Forms-style form surface: geometry getters and
 * setters, layout suspension, focus and control navigation, owner, parent and MDI links, handle
 * and dispose hooks, modal display and getSQLCondition. Arguments use three marshaling styles:
 * plain int and bool values, IDispatch pointers for object handles, and VARIANTs, often by
 * reference, for loosely typed or optional values. The interface holds no managed state, so every
 * getter is a fresh round trip to the COM object.
 */
namespace EvviZa
{
    using System;
    using System.Windows.Forms;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;
    
    
    /// <summary>
    /// ComImport tells the runtime that an existing COM object implements this interface, so the
    /// Guid must match the interface id that object answers to, or casting its runtime wrapper to
    /// this type throws InvalidCastException. InterfaceIsIDispatch means there is no vtable layout
    /// to keep in step: members may be reordered or renamed in C# without effect, but each
    /// DispIdAttribute value must stay exactly as the COM side numbers it. The TypeLibType value
    /// 4096 is the FDispatchable flag of TypeLibTypeFlags.
    /// </summary>
    [InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    [Guid("F7F3EBB5-5F1A-4037-9AF8-BB0E0FCBB87A")]
    [ComImport()]
    [TypeLibType(((short)(4096)))]
    public interface _CustomCondition
    {
        
        /// <summary>
        /// Every member carries InternalCall | PreserveSig, so the runtime supplies the body
        /// through the COM call path and the declared return type is the call's result. Parameter0
        /// is marshaled as an IDispatch pointer, so the argument must be a COM object or a managed
        /// object that can be exposed through IDispatch. remove (DISPID 255) takes the same kind of
        /// argument.
        /// </summary>
        [MethodImplAttribute(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispIdAttribute(100)]
        void add([In(), MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        
        /// <summary>
        /// hide and show each send a single Invoke with an empty argument list. This declaration
        /// imposes no order between them and does not track visibility on the managed side.
        /// </summary>
        [MethodImplAttribute(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispIdAttribute(102)]
        void hide();
        
        [MethodImplAttribute(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispIdAttribute(103)]
        void show();
        
        /// <summary>
        /// Both arguments and the result are VARIANTs. Optional lets a C# caller leave the
        /// arguments out, in which case Type.Missing is sent. Because they are In/Out by reference,
        /// anything the COM side writes into them is copied back into the caller's variables when
        /// the call returns.
        /// </summary>
        [MethodImplAttribute(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispIdAttribute(105)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object wait([In(), Out(), Optional(), MarshalAs(UnmanagedType.Struct)] ref object Parameter0, [In(), Out(), Optional(), MarshalAs(UnmanagedType.Struct)] ref object Parameter1);
        
        /// <summary>
        /// The three ints are sent positionally as 32-bit integer arguments, and a 32-bit int comes
        /// back. For example, sendMessage(a, b, c) delivers a as Parameter0 and c as Parameter2.
        /// Nothing here widens or checks the values.
        /// </summary>
        [MethodImplAttribute(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispIdAttribute(106)]
        int sendMessage([In()] int Parameter0, [In()] int Parameter1, [In()] int Parameter2);
        
        /// <summary>
        /// Boolean getters such as this one return the Invoke result after it has been converted to
        /// a CLR bool. There is no out parameter and no cached copy.
        /// </summary>
        [MethodImplAttribute(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispIdAttribute(107)]
        bool getRecreatingHandle();
        
        [MethodImplAttribute(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispIdAttribute(108)]
        bool getIsMDIChild();
        
        /// <summary>
        /// The TypeLibFunc value 64 is the FHidden flag of TypeLibFuncFlags. It only hides the
        /// member from type-library browsers; C# still binds and calls it like any other member.
        /// setHelpButton (DISPID 284) is its setter.
        /// </summary>
        [MethodImplAttribute(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [TypeLibFunc(((short)(64)))]
        [DispIdAttribute(109)]
        bool getHelpButton();
        
        /// <summary>
        /// The int is passed through unchanged, and the COM object defines what each value means.
        /// getPaletteMode (DISPID 288) reads the value back.
        /// </summary>
        [MethodImplAttribute(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [TypeLibFunc(((short)(64)))]
        [DispIdAttribute(110)]
        void setPaletteMode([In()] int Parameter0);
        
        /// <summary>
        /// Parent, owner and MDI parent are three separate relationships with their own setters and
        /// getters: setParent/getParent (202), setOwner (143)/getOwner (245) and setMDIParent
        /// (119)/getMDIParent (211). Setting one does not set another on the managed side.
        /// </summary>
        [MethodImplAttribute(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispIdAttribute(112)]
        void setParent([In(), MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        
        /// <summary>
        /// The reset and shouldPersist members come in matching pairs: resetForeColor with
        /// shouldPersistForeColor (208), resetBackColor (287) with shouldPersistBackColor (206),
        /// and resetFont (280) with shouldPersistFont (247). All of them are flagged hidden.
        /// </summary>
        [MethodImplAttribute(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [TypeLibFunc(((short)(64)))]
        [DispIdAttribute(113)]
        void resetForeColor();
        
        /// <summary>
        /// close and dispose (DISPID 290) are separate dispatch calls. Nothing in this declaration
        /// makes one imply the other. getDisposing (289) is the only way shown here to query the
        /// COM side's disposal state.
        /// </summary>
        [MethodImplAttribute(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispIdAttribute(114)]
        void close();
        
        /// <summary>
        /// The returned bool is the COM side's answer for this call. canFocus (285) and getFocused
        /// (138) are independent round trips, so their answers can disagree if the form's state
        /// changes between calls.
        /// </summary>
        [MethodImplAttribute(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispIdAttribute(115)]
        bool focus();
        
        /// <summary>
        /// An IDispatch result arrives as a runtime-callable wrapper around the COM object. The
        /// underlying object is released when the wrapper is collected or passed to
        /// Marshal.ReleaseComObject.
        /// </summary>
        [MethodImplAttribute(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        [DispIdAttribute(116)]
        object createWindowGraphics();
        
        /// <summary>
        /// getStartPosition and setStartPosition (282) exchange a plain int whose meaning is
        /// defined by the COM object. Both are flagged hidden.
        /// </summary>
        [MethodImplAttribute(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [TypeLibFunc(((short)(64)))]
        [DispIdAttribute(117)]
        int getStartPosition();
        
        /// <summary>
        /// Parameter0 has no Optional attribute, so a C# caller must supply it, while Parameter1
        /// may be left out and is then sent as Type.Missing. setClientSize, setAutoScrollMargin,
        /// setDesktopLocation, invoke and invokeAsync share this required-then-optional shape.
        /// </summary>
        [MethodImplAttribute(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispIdAttribute(118)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object scale([In(), Out(), MarshalAs(UnmanagedType.Struct)] ref object Parameter0, [In(), Out(), Optional(), MarshalAs(UnmanagedType.Struct)] ref object Parameter1);
        
        [MethodImplAttribute(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispIdAttribute(119)]
        void setMDIParent([In(), MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        
        /// <summary>
        /// getBottom, getTop (175), getLeft (180), getRight (246), getWidth (248) and getHeight
        /// (162) are each a separate round trip. Reading a rectangle through them can mix values
        /// taken before and after a move, whereas getBounds returns the bounds as one object in one
        /// call.
        /// </summary>
        [MethodImplAttribute(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispIdAttribute(120)]
        int getBottom();
        
        [MethodImplAttribute(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        [DispIdAttribute(121)]
        object getBounds();
        
        /// <summary>
        /// setPaletteSource and getPaletteSource (156) pass the source as an IDispatch object in
        /// both directions. Both are flagged hidden.
        /// </summary>
        [MethodImplAttribute(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [TypeLibFunc(((short)(64)))]
        [DispIdAttribute(122)]
        void setPaletteSource([In(), MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        
        /// <summary>
        /// resumeLayout and suspendLayout (213) are independent calls with no managed counter.
        /// Nothing here pairs them, so a caller that suspends layout must issue the matching resume
        /// itself, including on error paths.
        /// </summary>
        [MethodImplAttribute(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispIdAttribute(123)]
        void resumeLayout();
        
        /// <summary>
        /// This is a COM member with its own DISPID, not an override of Object.GetHashCode. Calling
        /// GetHashCode on the wrapper never reaches it, so hash-based collections keyed on the
        /// wrapper use the wrapper's own hash. equals (169) and toString (166) behave the same way
        /// with respect to Equals and ToString.
        /// </summary>
        [MethodImplAttribute(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispIdAttribute(124)]
        int hashCode();
        
        /// <summary>
        /// Handler registration is split into add/remove pairs: addOnCreateHandle with
        /// removeOnCreateHandle (269), addOnDestroyHandle (212) with removeOnDestroyHandle (295),
        /// and addOnDispose (291) with removeOnDispose (273). No managed bookkeeping keeps the
        /// registered object, so a caller that wants to remove a handler later must hold on to it.
        /// </summary>
        [MethodImplAttribute(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispIdAttribute(125)]
        void addOnCreateHandle([In(), MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        
        /// <summary>
        /// setRegion and getRegion (215) exchange the region as an IDispatch object rather than as
        /// a managed Region.
        /// </summary>
        [MethodImplAttribute(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispIdAttribute(126)]
        void setRegion([In(), MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        
        [MethodImplAttribute(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispIdAttribute(127)]
        void notifyPaletteChange();
        
        /// <summary>
        /// setControlBox and getControlBox (150) form a hidden-flagged bool pair. The same pattern
        /// holds for the minimize, maximize, help, taskbar, top-most and key-preview flags.
        /// </summary>
        [MethodImplAttribute(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [TypeLibFunc(((short)(64)))]
        [DispIdAttribute(128)]
        void setControlBox([In()] bool Parameter0);
        
        /// <summary>
        /// canSelect is a query only. select (261) is the separate call that acts, and nothing ties
        /// the two together.
        /// </summary>
        [MethodImplAttribute(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispIdAttribute(130)]
        bool canSelect();
        
        /// <summary>
        /// getCapture and setCapture (294) exchange a plain bool.
        /// </summary>
        [MethodImplAttribute(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispIdAttribute(131)]
        bool getCapture();
        
        /// <summary>
        /// A VARIANT result arrives typed as object, so the caller must test or cast its runtime
        /// type before using it. getTabList, getOwnedForms and getMDIChildren return the same way.
        /// </summary>
        [MethodImplAttribute(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispIdAttribute(132)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object getControls();
        
        /// <summary>
        /// pointToClient, pointToScreen (231), rectToClient (136) and rectToScreen (233) take and
        /// return IDispatch objects rather than managed Point or Rectangle values.
        /// </summary>
        [MethodImplAttribute(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispIdAttribute(133)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object pointToClient([In(), MarshalAs(UnmanagedType.IDispatch)] object Parameter0);

        /// <summary>
        /// The setter takes two VARIANTs, while getClientSize (158) returns a single IDispatch
        /// object. A value read from the getter therefore cannot be passed straight back to this
        /// setter without being split into its parts.
        /// </summary>
        [MethodImplAttribute(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispIdAttribute(134)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object setClientSize([In(), Out(), MarshalAs(UnmanagedType.Struct)] ref object Parameter0, [In(), Out(), Optional(), MarshalAs(UnmanagedType.Struct)] ref object Parameter1);

        /// <summary>
        /// The dialog result is exchanged as a plain int through getDialogResult and
        /// setDialogResult (223), while showDialog (266) returns a VARIANT. The two need not carry
        /// the same type.
        /// </summary>
        [MethodImplAttribute(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispIdAttribute(135)]
        int getDialogResult();

        [MethodImplAttribute(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispIdAttribute(136)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object rectToClient([In(), MarshalAs(UnmanagedType.IDispatch)] object Parameter0);

        [MethodImplAttribute(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        [DispIdAttribute(137)]
        object getMDIClient();

        [MethodImplAttribute(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispIdAttribute(138)]
        bool getFocused();
        
        /// <summary>
        /// setBrush and getBrush (239) exchange the brush as an IDispatch object.
        /// </summary>
        [MethodImplAttribute(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispIdAttribute(139)]
        void setBrush([In(), MarshalAs(UnmanagedType.IDispatch)] object Parameter0);

        /// <summary>
        /// setActiveControl and getActiveControl (171) pass a control object as IDispatch in both
        /// directions.
        /// </summary>
        [MethodImplAttribute(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispIdAttribute(140)]
        void setActiveControl([In(), MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        
        /// <summary>
        /// setIsMDIContainer and getIsMDIContainer (199) form a hidden-flagged bool pair. MDI
        /// children are reached through getActiveMDIChild (198) and getMDIChildren (225).
        /// </summary>
        [MethodImplAttribute(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispIdAttribute(141)]
        [TypeLibFunc(((short)(64)))]
        void setIsMDIContainer([In()] bool Parameter0);
        
        /// <summary>
        /// The four bools are positional, and their names carry no meaning, so swapping two of them
        /// still compiles. For example, selectNextControl(c, true, false, true, false) sends
        /// Parameter1=true and Parameter2=false, and only the order tells them apart.
        /// </summary>
        [MethodImplAttribute(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispIdAttribute(142)]
        bool selectNextControl([In(), MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In()] bool Parameter1, [In()] bool Parameter2, [In()] bool Parameter3, [In()] bool Parameter4);

        /// <summary>
        /// Owned forms are managed through addOwnedForm (218), removeOwnedForm (200) and
        /// getOwnedForms (230). getOwnedForms returns a VARIANT that the caller must cast.
        /// </summary>
        [MethodImplAttribute(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispIdAttribute(143)]
        void setOwner([In(), MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        
        [MethodImplAttribute(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [TypeLibFunc(((short)(64)))]
        [DispIdAttribute(144)]
        bool shouldPersistAutoScrollPosition();

        /// <summary>
        /// Width and height have single-value setters (setWidth, setHeight at 265) and a combined
        /// setSize (254). setSize(300, 200) sends 300 as Parameter0 and 200 as Parameter1 in one
        /// Invoke, where the single setters take two round trips.
        /// </summary>
        [MethodImplAttribute(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispIdAttribute(145)]
        void setWidth([In()] int Parameter0);
        
        /// <summary>
        /// getAutoScrollPosition and setAutoScrollPosition (286) exchange an IDispatch point
        /// object. Both are flagged hidden.
        /// </summary>
        [MethodImplAttribute(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [TypeLibFunc(((short)(64)))]
        [DispIdAttribute(146)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object getAutoScrollPosition();
        
        /// <summary>
        /// getParentForm, getParent (202), getTopLevelControl (165) and getForm (177) each have
        /// their own DISPID. The COM object may answer each one differently.
        /// </summary>
        [MethodImplAttribute(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        [DispIdAttribute(148)]
        object getParentForm();
        
        /// <summary>
        /// setAutoScale and getAutoScale (238) form a hidden-flagged bool pair.
        /// </summary>
        [MethodImplAttribute(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [TypeLibFunc(((short)(64)))]
        [DispIdAttribute(149)]
        void setAutoScale([In()] bool Parameter0);
        
        [MethodImplAttribute(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [TypeLibFunc(((short)(64)))]
        [DispIdAttribute(150)]
        bool getControlBox();
        
        /// <summary>
        /// Unlike the by-reference VARIANT members, setControls and setNewControls (260) take a
        /// VARIANT by value, so nothing the COM side does to the argument is copied back.
        /// </summary>
        [MethodImplAttribute(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispIdAttribute(151)]
        void setControls([In(), MarshalAs(UnmanagedType.Struct)] object Parameter0);

        /// <summary>
        /// The single VARIANT argument is required and passed In/Out by reference.
        /// getAutoScaleBaseSize (219) returns the value as an IDispatch object instead.
        /// </summary>
        [MethodImplAttribute(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispIdAttribute(152)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object setAutoScaleBaseSize([In(), Out(), MarshalAs(UnmanagedType.Struct)] ref object Parameter0);

        /// <summary>
        /// The margin follows the same set-by-VARIANT, get-by-IDispatch split as the scale base
        /// size: getAutoScrollMargin (220) returns an object.
        /// </summary>
        [MethodImplAttribute(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispIdAttribute(153)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object setAutoScrollMargin([In(), Out(), MarshalAs(UnmanagedType.Struct)] ref object Parameter0, [In(), Out(), Optional(), MarshalAs(UnmanagedType.Struct)] ref object Parameter1);
        
        /// <summary>
        /// refreshControl, update (271) and invalidate (191) are three distinct dispatch calls.
        /// Only invalidate takes an argument, an optional VARIANT.
        /// </summary>
        [MethodImplAttribute(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispIdAttribute(154)]
        void refreshControl();
        
        /// <summary>
        /// getHandleCreated, getCreated (235) and createControl (292) are separate round trips.
        /// Reading either flag does not create anything.
        /// </summary>
        [MethodImplAttribute(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispIdAttribute(155)]
        bool getHandleCreated();
        
        [MethodImplAttribute(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [TypeLibFunc(((short)(64)))]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        [DispIdAttribute(156)]
        object getPaletteSource();

        /// <summary>
        /// getClientRect and getDisplayRect (207) are distinct members that each return an
        /// IDispatch rectangle.
        /// </summary>
        [MethodImplAttribute(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        [DispIdAttribute(157)]
        object getClientRect();
        
        [MethodImplAttribute(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        [DispIdAttribute(158)]
        [TypeLibFunc(((short)(64)))]
        object getClientSize();
        
        /// <summary>
        /// The first of the four VARIANT arguments is required and the other three are optional.
        /// Passing only Parameter0 sends Type.Missing for the rest. setBounds (216) has the same
        /// shape, and getDesktopBounds (186) returns one IDispatch object.
        /// </summary>
        [MethodImplAttribute(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispIdAttribute(159)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object setDesktopBounds([In(), Out(), MarshalAs(UnmanagedType.Struct)] ref object Parameter0, [In(), Out(), Optional(), MarshalAs(UnmanagedType.Struct)] ref object Parameter1, [In(), Out(), Optional(), MarshalAs(UnmanagedType.Struct)] ref object Parameter2, [In(), Out(), Optional(), MarshalAs(UnmanagedType.Struct)] ref object Parameter3);
        
        /// <summary>
        /// The handle comes back as a 32-bit int. Code that needs an IntPtr builds one from this
        /// value.
        /// </summary>
        [MethodImplAttribute(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispIdAttribute(160)]
        int getHandle();
        
        [MethodImplAttribute(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispIdAttribute(162)]
        int getHeight();
        
        /// <summary>
        /// Unlike createWindowGraphics, which returns an IDispatch object, this takes one optional
        /// by-reference VARIANT and returns a VARIANT that the caller must cast.
        /// </summary>
        [MethodImplAttribute(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispIdAttribute(163)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object createGraphics([In(), Out(), Optional(), MarshalAs(UnmanagedType.Struct)] ref object Parameter0);
        
        /// <summary>
        /// The message is passed as an IDispatch object rather than as a
        /// System.Windows.Forms.Message value.
        /// </summary>
        [MethodImplAttribute(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispIdAttribute(164)]
        bool preProcessMessage([In(), MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        
        [MethodImplAttribute(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        [DispIdAttribute(165)]
        object getTopLevelControl();
        
        /// <summary>
        /// The BSTR result is copied into a managed string and the native string is freed by the
        /// marshaler, so the caller receives an ordinary string. This is a dispatch member; calling
        /// ToString on the wrapper does not reach it.
        /// </summary>
        [return: MarshalAs(UnmanagedType.BStr)]
        [MethodImplAttribute(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispIdAttribute(166)]
        string toString();
        
        /// <summary>
        /// setControlIndex, getControlIndex (276), getControl (214) and getControlCount (274)
        /// exchange plain ints. This declaration does not check any index against the count.
        /// </summary>
        [MethodImplAttribute(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispIdAttribute(167)]
        void setControlIndex([In()] int Parameter0);

        /// <summary>
        /// invokeAsync and invoke (193) are ordinary dispatch members with their own DISPIDs, not
        /// IDispatch::Invoke itself. Each has a required first VARIANT and an optional second one,
        /// both copied back after the call.
        /// </summary>
        [MethodImplAttribute(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispIdAttribute(168)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object invokeAsync([In(), Out(), MarshalAs(UnmanagedType.Struct)] ref object Parameter0, [In(), Out(), Optional(), MarshalAs(UnmanagedType.Struct)] ref object Parameter1);
        
        /// <summary>
        /// The argument is marshaled as IDispatch and compared by the COM side. Equals on the
        /// wrapper and the == operator never call this member.
        /// </summary>
        [MethodImplAttribute(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispIdAttribute(169)]
        bool equals([In(), MarshalAs(UnmanagedType.IDispatch)] object Parameter0);

        [MethodImplAttribute(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispIdAttribute(170)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object getMergedMenu();
        
        [MethodImplAttribute(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispIdAttribute(171)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object getActiveControl();
        
        /// <summary>
        /// getAcceptsChildren and getChildOf (173) are queries answered by the COM object.
        /// getChildOf takes the candidate object as IDispatch.
        /// </summary>
        [MethodImplAttribute(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispIdAttribute(172)]
        bool getAcceptsChildren();
        
        [MethodImplAttribute(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispIdAttribute(173)]
        bool getChildOf([In(), MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        
        /// <summary>
        /// getBorderStyle and setBorderStyle (194) exchange a plain int. Both are flagged hidden.
        /// </summary>
        [MethodImplAttribute(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [TypeLibFunc(((short)(64)))]
        [DispIdAttribute(174)]
        int getBorderStyle();
        
        [MethodImplAttribute(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispIdAttribute(175)]
        int getTop();
        
        /// <summary>
        /// The service key is passed as an IDispatch object rather than as a System.Type, and the
        /// result returns as an IDispatch wrapper.
        /// </summary>
        [MethodImplAttribute(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispIdAttribute(176)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object getService([In(), MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        
        [MethodImplAttribute(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispIdAttribute(177)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object getForm();
        
        /// <summary>
        /// getGuid and getName (182) return BSTRs copied into managed strings. setName (253) sends
        /// a managed string marshaled as a BSTR.
        /// </summary>
        [return: MarshalAs(UnmanagedType.BStr)]
        [MethodImplAttribute(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispIdAttribute(178)]
        string getGuid();
        
        [MethodImplAttribute(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [TypeLibFunc(((short)(64)))]
        [DispIdAttribute(179)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object getIcon();
        
        [MethodImplAttribute(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispIdAttribute(180)]
        int getLeft();
        
        [MethodImplAttribute(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [TypeLibFunc(((short)(64)))]
        [DispIdAttribute(181)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object getMenu();
        
        [return: MarshalAs(UnmanagedType.BStr)]
        [MethodImplAttribute(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispIdAttribute(182)]
        string getName();
        
        /// <summary>
        /// Dialog buttons use IDispatch pairs: getCancelButton with setCancelButton (277), and
        /// getAcceptButton (185) with setAcceptButton (279). All four are flagged hidden.
        /// </summary>
        [MethodImplAttribute(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        [DispIdAttribute(183)]
        [TypeLibFunc(((short)(64)))]
        object getCancelButton();
        
        /// <summary>
        /// setShowInTaskbar and getShowInTaskbar (210) form a hidden-flagged bool pair.
        /// </summary>
        [MethodImplAttribute(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispIdAttribute(184)]
        [TypeLibFunc(((short)(64)))]
        void setShowInTaskbar([In()] bool Parameter0);
        
        [MethodImplAttribute(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        [DispIdAttribute(185)]
        [TypeLibFunc(((short)(64)))]
        object getAcceptButton();
        
        [MethodImplAttribute(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        [DispIdAttribute(186)]
        object getDesktopBounds();
        
        /// <summary>
        /// getWindowState and setWindowState (203) exchange a plain int whose values the COM object
        /// defines.
        /// </summary>
        [MethodImplAttribute(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [TypeLibFunc(((short)(64)))]
        [DispIdAttribute(188)]
        int getWindowState();

        [MethodImplAttribute(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispIdAttribute(189)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object getTabList();
        
        [MethodImplAttribute(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispIdAttribute(191)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object invalidate([In(), Out(), Optional(), MarshalAs(UnmanagedType.Struct)] ref object Parameter0);
        
        /// <summary>
        /// The key goes out as a BSTR and the resource comes back as an IDispatch wrapper.
        /// </summary>
        [MethodImplAttribute(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        [DispIdAttribute(192)]
        object getResource([In(), MarshalAs(UnmanagedType.BStr)] string Parameter0);

        [MethodImplAttribute(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispIdAttribute(193)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object invoke([In(), Out(), MarshalAs(UnmanagedType.Struct)] ref object Parameter0, [In(), Out(), Optional(), MarshalAs(UnmanagedType.Struct)] ref object Parameter1);
        
        [MethodImplAttribute(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispIdAttribute(194)]
        [TypeLibFunc(((short)(64)))]
        void setBorderStyle([In()] int Parameter0);
        
        /// <summary>
        /// The IDispatch starting control plus a bool matches the first two arguments of
        /// selectNextControl. This member returns the found control instead of a bool.
        /// </summary>
        [MethodImplAttribute(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        [DispIdAttribute(195)]
        object getNextControl([In(), MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In()] bool Parameter1);
        
        [MethodImplAttribute(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispIdAttribute(196)]
        bool checkCloseDialog();
        
        /// <summary>
        /// The single VARIANT is required, In/Out by reference, and the member returns nothing, so
        /// the COM side can report back only by rewriting the argument. getXMLElement (217) returns
        /// the element as an IDispatch object.
        /// </summary>
        [MethodImplAttribute(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispIdAttribute(197)]
        void setXMLElement([In(), Out(), MarshalAs(UnmanagedType.Struct)] ref object Parameter0);
        
        /// <summary>
        /// getActiveMDIChild returns one child as IDispatch, getMDIChildren (225) returns a
        /// VARIANT, and layoutMDI (267) takes a plain int.
        /// </summary>
        [MethodImplAttribute(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        [DispIdAttribute(198)]
        object getActiveMDIChild();
        
        [MethodImplAttribute(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [TypeLibFunc(((short)(64)))]
        [DispIdAttribute(199)]
        bool getIsMDIContainer();
        
        [MethodImplAttribute(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispIdAttribute(200)]
        void removeOwnedForm([In(), MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        
        /// <summary>
        /// sendToBack and bringToFront (296) take no arguments and are independent calls.
        /// </summary>
        [MethodImplAttribute(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispIdAttribute(201)]
        void sendToBack();
        
        [MethodImplAttribute(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        [DispIdAttribute(202)]
        object getParent();
        
        [MethodImplAttribute(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispIdAttribute(203)]
        [TypeLibFunc(((short)(64)))]
        void setWindowState([In()] int Parameter0);
        
        /// <summary>
        /// setKeyPreview and getKeyPreview (229) form a hidden-flagged bool pair.
        /// </summary>
        [MethodImplAttribute(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [TypeLibFunc(((short)(64)))]
        [DispIdAttribute(204)]
        void setKeyPreview([In()] bool Parameter0);
        
        [MethodImplAttribute(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispIdAttribute(205)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object setDesktopLocation([In(), Out(), MarshalAs(UnmanagedType.Struct)] ref object Parameter0, [In(), Out(), Optional(), MarshalAs(UnmanagedType.Struct)] ref object Parameter1);
        
        [MethodImplAttribute(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [TypeLibFunc(((short)(64)))]
        [DispIdAttribute(206)]
        bool shouldPersistBackColor();
        
        [MethodImplAttribute(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        [DispIdAttribute(207)]
        object getDisplayRect();
        
        [MethodImplAttribute(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispIdAttribute(208)]
        [TypeLibFunc(((short)(64)))]
        bool shouldPersistForeColor();
        
        /// <summary>
        /// The data object goes out as IDispatch and the int effect value is sent as is. The int
        /// result is the COM side's answer.
        /// </summary>
        [MethodImplAttribute(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispIdAttribute(209)]
        int doDragDrop([In(), MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In()] int Parameter1);
        
        [MethodImplAttribute(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [TypeLibFunc(((short)(64)))]
        [DispIdAttribute(210)]
        bool getShowInTaskbar();
        
        [MethodImplAttribute(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        [DispIdAttribute(211)]
        object getMDIParent();
        
        [MethodImplAttribute(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispIdAttribute(212)]
        void addOnDestroyHandle([In(), MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        
        /// <summary>
        /// Each suspendLayout call sends one Invoke. Any nesting count is kept, if at all, on the
        /// COM side.
        /// </summary>
        [MethodImplAttribute(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispIdAttribute(213)]
        void suspendLayout();
        
        [MethodImplAttribute(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        [DispIdAttribute(214)]
        object getControl([In()] int Parameter0);
        
        [MethodImplAttribute(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        [DispIdAttribute(215)]
        object getRegion();
        
        [MethodImplAttribute(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [return: MarshalAs(UnmanagedType.Struct)]
        [DispIdAttribute(216)]
        object setBounds([In(), Out(), MarshalAs(UnmanagedType.Struct)] ref object Parameter0, [In(), Out(), Optional(), MarshalAs(UnmanagedType.Struct)] ref object Parameter1, [In(), Out(), Optional(), MarshalAs(UnmanagedType.Struct)] ref object Parameter2, [In(), Out(), Optional(), MarshalAs(UnmanagedType.Struct)] ref object Parameter3);
        
        [MethodImplAttribute(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        [DispIdAttribute(217)]
        object getXMLElement();
        
        /// <summary>
        /// Adding an owned form sends the form as IDispatch. removeOwnedForm (200) takes the same
        /// object back.
        /// </summary>
        [MethodImplAttribute(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispIdAttribute(218)]
        void addOwnedForm([In(), MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        
        [MethodImplAttribute(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        [TypeLibFunc(((short)(64)))]
        [DispIdAttribute(219)]
        object getAutoScaleBaseSize();
        
        [MethodImplAttribute(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispIdAttribute(220)]
        [TypeLibFunc(((short)(64)))]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object getAutoScrollMargin();
        
        [MethodImplAttribute(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispIdAttribute(221)]
        bool getIsMenuBarContainer();

        /// <summary>
        /// notify and notifyAll (257) are dispatch members with their own DISPIDs. They have no
        /// link to System.Threading.Monitor.
        /// </summary>
        [MethodImplAttribute(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispIdAttribute(222)]
        void notify();

        /// <summary>
        /// The int is sent unchanged. getDialogResult (135) reads it back as an int.
        /// </summary>
        [MethodImplAttribute(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispIdAttribute(223)]
        void setDialogResult([In()] int Parameter0);
        
        /// <summary>
        /// The point goes out as IDispatch, and the found child comes back as an IDispatch wrapper.
        /// </summary>
        [MethodImplAttribute(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispIdAttribute(224)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object getChildAtPoint([In(), MarshalAs(UnmanagedType.IDispatch)] object Parameter0);

        [MethodImplAttribute(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispIdAttribute(225)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object getMDIChildren();
        
        [MethodImplAttribute(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispIdAttribute(226)]
        bool getDesignMode();

        /// <summary>
        /// contains takes the candidate as IDispatch. The test runs on the COM side and does not
        /// compare wrappers.
        /// </summary>
        [MethodImplAttribute(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispIdAttribute(228)]
        bool contains([In(), MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        
        [MethodImplAttribute(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispIdAttribute(229)]
        [TypeLibFunc(((short)(64)))]
        bool getKeyPreview();
        
        [MethodImplAttribute(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispIdAttribute(230)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object getOwnedForms();
        
        [MethodImplAttribute(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        [DispIdAttribute(231)]
        object pointToScreen([In(), MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        
        /// <summary>
        /// The single optional VARIANT is sent as Type.Missing when omitted and copied back
        /// otherwise.
        /// </summary>
        [MethodImplAttribute(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispIdAttribute(232)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object performLayout([In(), Out(), Optional(), MarshalAs(UnmanagedType.Struct)] ref object Parameter0);
        
        [MethodImplAttribute(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispIdAttribute(233)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object rectToScreen([In(), MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        
        [MethodImplAttribute(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        [DispIdAttribute(234)]
        object getPalette();
        
        [MethodImplAttribute(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispIdAttribute(235)]
        bool getCreated();
        
        /// <summary>
        /// getContainer, setComponentSite (237) and getComponentSite (275) each pass an IDispatch
        /// object.
        /// </summary>
        [MethodImplAttribute(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        [DispIdAttribute(236)]
        object getContainer();
        
        [MethodImplAttribute(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispIdAttribute(237)]
        void setComponentSite([In(), MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        
        [MethodImplAttribute(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispIdAttribute(238)]
        [TypeLibFunc(((short)(64)))]
        bool getAutoScale();
        
        [MethodImplAttribute(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        [DispIdAttribute(239)]
        object getBrush();
        
        /// <summary>
        /// Both coordinates are plain ints. setLocation(10, 20) sends 10 as Parameter0 and 20 as
        /// Parameter1. setDesktopLocation takes VARIANTs instead, so the two setters cannot share
        /// argument variables without boxing.
        /// </summary>
        [MethodImplAttribute(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispIdAttribute(240)]
        void setLocation([In()] int Parameter0, [In()] int Parameter1);
        
        /// <summary>
        /// The result is an IDispatch object, not a System.Type. GetType on the wrapper returns the
        /// wrapper's managed type.
        /// </summary>
        [MethodImplAttribute(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispIdAttribute(241)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object getClass();
        
        /// <summary>
        /// The BSTR result is copied into a managed string exactly as the COM side built it, and
        /// this declaration does not change it. A null BSTR arrives as a null string, so code that
        /// builds a query from it must handle both null and empty.
        /// </summary>
        [return: MarshalAs(UnmanagedType.BStr)]
        [MethodImplAttribute(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispIdAttribute(242)]
        string getSQLCondition();
        
        /// <summary>
        /// getModal is a separate query from showDialog (266). Reading it does not show the form.
        /// </summary>
        [MethodImplAttribute(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispIdAttribute(243)]
        bool getModal();
        
        /// <summary>
        /// getTopLevel and setTopLevel (264) form a bool pair.
        /// </summary>
        [MethodImplAttribute(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispIdAttribute(244)]
        bool getTopLevel();
        
        [MethodImplAttribute(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispIdAttribute(245)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object getOwner();
        
        [MethodImplAttribute(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispIdAttribute(246)]
        int getRight();
        
        [MethodImplAttribute(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispIdAttribute(247)]
        [TypeLibFunc(((short)(64)))]
        bool shouldPersistFont();
        
        [MethodImplAttribute(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispIdAttribute(248)]
        int getWidth();
        
        /// <summary>
        /// setTopMost and getTopMost (283) form a hidden-flagged bool pair.
        /// </summary>
        [MethodImplAttribute(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispIdAttribute(249)]
        [TypeLibFunc(((short)(64)))]
        void setTopMost([In()] bool Parameter0);
        
        /// <summary>
        /// setIcon and getIcon (179) exchange an IDispatch icon object. setMenu (252) and getMenu
        /// (181) do the same for the menu, and getMergedMenu (170) has no setter.
        /// </summary>
        [MethodImplAttribute(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispIdAttribute(250)]
        [TypeLibFunc(((short)(64)))]
        void setIcon([In(), MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        
        [MethodImplAttribute(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispIdAttribute(251)]
        void setLeft([In()] int Parameter0);
        
        [MethodImplAttribute(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [TypeLibFunc(((short)(64)))]
        [DispIdAttribute(252)]
        void setMenu([In(), MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        
        [MethodImplAttribute(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispIdAttribute(253)]
        void setName([In(), MarshalAs(UnmanagedType.BStr)] string Parameter0);
        
        [MethodImplAttribute(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispIdAttribute(254)]
        void setSize([In()] int Parameter0, [In()] int Parameter1);
        
        /// <summary>
        /// remove takes the same IDispatch kind of argument that add sends.
        /// </summary>
        [MethodImplAttribute(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispIdAttribute(255)]
        void remove([In(), MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        
        /// <summary>
        /// getMinimizeBox with setMinimizeBox (270), and getMaximizeBox (268) with setMaximizeBox
        /// (281), are hidden-flagged bool pairs.
        /// </summary>
        [MethodImplAttribute(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [TypeLibFunc(((short)(64)))]
        [DispIdAttribute(256)]
        bool getMinimizeBox();
        
        [MethodImplAttribute(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispIdAttribute(257)]
        void notifyAll();
        
        [MethodImplAttribute(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispIdAttribute(258)]
        void componentChanged();
        
        /// <summary>
        /// componentChanged and validate take no arguments and return nothing, so their effects can
        /// be observed only through other members.
        /// </summary>
        [MethodImplAttribute(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispIdAttribute(259)]
        void validate();

        [MethodImplAttribute(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispIdAttribute(260)]
        void setNewControls([In(), MarshalAs(UnmanagedType.Struct)] object Parameter0);

        [MethodImplAttribute(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispIdAttribute(261)]
        void select();
        
        [MethodImplAttribute(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispIdAttribute(262)]
        void setTop([In()] int Parameter0);
        
        /// <summary>
        /// The answer comes from the COM object on each call and is not cached.
        /// </summary>
        [MethodImplAttribute(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispIdAttribute(263)]
        bool getInvokeRequired();
        
        [MethodImplAttribute(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispIdAttribute(264)]
        void setTopLevel([In()] bool Parameter0);
        
        [MethodImplAttribute(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispIdAttribute(265)]
        void setHeight([In()] int Parameter0);
        
        /// <summary>
        /// The optional VARIANT argument is copied back after the call, and the VARIANT result must
        /// be cast by the caller.
        /// </summary>
        [MethodImplAttribute(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispIdAttribute(266)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object showDialog([In(), Out(), Optional(), MarshalAs(UnmanagedType.Struct)] ref object Parameter0);
        
        [MethodImplAttribute(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispIdAttribute(267)]
        void layoutMDI([In()] int Parameter0);
        
        [MethodImplAttribute(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispIdAttribute(268)]
        [TypeLibFunc(((short)(64)))]
        bool getMaximizeBox();
        
        [MethodImplAttribute(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispIdAttribute(269)]
        void removeOnCreateHandle([In(), MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        
        [MethodImplAttribute(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [TypeLibFunc(((short)(64)))]
        [DispIdAttribute(270)]
        void setMinimizeBox([In()] bool Parameter0);
        
        [MethodImplAttribute(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispIdAttribute(271)]
        void update();
        
        /// <summary>
        /// setAutoScroll and getAutoScroll (293) form a hidden-flagged bool pair.
        /// </summary>
        [MethodImplAttribute(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [TypeLibFunc(((short)(64)))]
        [DispIdAttribute(272)]
        void setAutoScroll([In()] bool Parameter0);
        
        [MethodImplAttribute(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispIdAttribute(273)]
        void removeOnDispose([In(), MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        
        [MethodImplAttribute(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispIdAttribute(274)]
        int getControlCount();
        
        [MethodImplAttribute(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispIdAttribute(275)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object getComponentSite();
        
        [MethodImplAttribute(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispIdAttribute(276)]
        int getControlIndex();
        
        [MethodImplAttribute(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [TypeLibFunc(((short)(64)))]
        [DispIdAttribute(277)]
        void setCancelButton([In(), MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        
        [MethodImplAttribute(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        [DispIdAttribute(278)]
        object getDesktopLocation();
        
        [MethodImplAttribute(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [TypeLibFunc(((short)(64)))]
        [DispIdAttribute(279)]
        void setAcceptButton([In(), MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        
        [MethodImplAttribute(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [TypeLibFunc(((short)(64)))]
        [DispIdAttribute(280)]
        void resetFont();
        
        [MethodImplAttribute(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispIdAttribute(281)]
        [TypeLibFunc(((short)(64)))]
        void setMaximizeBox([In()] bool Parameter0);
        
        [MethodImplAttribute(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [TypeLibFunc(((short)(64)))]
        [DispIdAttribute(282)]
        void setStartPosition([In()] int Parameter0);
        
        [MethodImplAttribute(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [TypeLibFunc(((short)(64)))]
        [DispIdAttribute(283)]
        bool getTopMost();
        
        [MethodImplAttribute(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispIdAttribute(284)]
        [TypeLibFunc(((short)(64)))]
        void setHelpButton([In()] bool Parameter0);
        
        [MethodImplAttribute(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispIdAttribute(285)]
        bool canFocus();
        
        [MethodImplAttribute(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispIdAttribute(286)]
        [TypeLibFunc(((short)(64)))]
        void setAutoScrollPosition([In(), MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        
        [MethodImplAttribute(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispIdAttribute(287)]
        [TypeLibFunc(((short)(64)))]
        void resetBackColor();
        
        [MethodImplAttribute(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispIdAttribute(288)]
        [TypeLibFunc(((short)(64)))]
        int getPaletteMode();
        
        [MethodImplAttribute(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispIdAttribute(289)]
        bool getDisposing();
        
        /// <summary>
        /// This is a dispatch member, not IDisposable.Dispose. The interface does not implement
        /// IDisposable, so a using block cannot call it, and releasing the runtime wrapper is a
        /// separate step.
        /// </summary>
        [MethodImplAttribute(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispIdAttribute(290)]
        void dispose();
        
        [MethodImplAttribute(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispIdAttribute(291)]
        void addOnDispose([In(), MarshalAs(UnmanagedType.IDispatch)] object Parameter0);

        [MethodImplAttribute(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispIdAttribute(292)]
        void createControl();

        [MethodImplAttribute(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [TypeLibFunc(((short)(64)))]
        [DispIdAttribute(293)]
        bool getAutoScroll();
        
        /// <summary>
        /// setCapture sends a plain bool that getCapture (131) reads back.
        /// </summary>
        [MethodImplAttribute(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispIdAttribute(294)]
        void setCapture([In()] bool Parameter0);
        
        [MethodImplAttribute(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispIdAttribute(295)]
        void removeOnDestroyHandle([In(), MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        
        /// <summary>
        /// bringToFront is the counterpart of sendToBack (201). Each call sends a single Invoke
        /// with no arguments.
        /// </summary>
        [MethodImplAttribute(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispIdAttribute(296)]
        void bringToFront();
    }
}
