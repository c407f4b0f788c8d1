/*
 * Declares a dispatch-only COM interface through which managed code drives a form-like buttons
 * bar. Callers get an object implementing it from the COM side and then call its members. Each
 * call is packed into an IDispatch invoke that carries the member's DispId, with the arguments
 * converted to COM types: IDispatch pointers, VARIANTs, BSTRs, integers and booleans. The
 * bar-specific members toggle the OK and Back buttons and set label and status text. The rest
 * forward ordinary window, layout, ownership and disposal requests. Paired calls such as
 * suspendLayout and resumeLayout, or the add and remove registrations, are not enforced here and
 * are left to the caller to match.
 */
namespace EvviZa
{
    using System;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    /// <summary>
    /// ComImport with the Guid marks this as an existing COM type, so there is no managed
    /// implementation and every call goes to the wrapped COM object. InterfaceType 2 is
    /// ComInterfaceType.InterfaceIsIDispatch, so calls go through IDispatch.Invoke by DispId rather
    /// than by vtable slot. Declaration order therefore does not matter and members may be
    /// reordered. Each DispId, however, must match the number the COM object gives that member.
    /// TypeLibType 0x1000 is the FDispatchable flag.
    /// </summary>
    [ComImport, Guid("3C37E2C8-648E-43B8-A6F2-2925CAE42A49"), InterfaceType((short) 2), TypeLibType((short) 0x1000)]
    public interface _IoSigButtonsBar
    {
        /// <summary>
        /// Every member carries PreserveSig with InternalCall, which means it has no managed body:
        /// the runtime performs the dispatch call and hands back the declared return value. The
        /// argument is sent as an IDispatch pointer, so the runtime must be able to expose the
        /// passed object through IDispatch. A null argument goes across as a null pointer, and the
        /// bar decides what that means. The @ prefix only lets the contextual keyword add serve as
        /// the name; binding uses DispId 100, not the name.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(100)]
        void @add([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        /// <summary>
        /// hide here (0x66, which is 102) and show at 0x67 (103) take no arguments. The
        /// single-button calls are hideBack, hideOkButton and showOkButton further down.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0x66)]
        void hide();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0x67)]
        void show();
        /// <summary>
        /// Both parameters are optional ref VARIANTs. In C# the ref keyword may be left off for COM
        /// interop calls. An omitted argument is sent as Type.Missing, which reaches the COM side
        /// as a missing-parameter marker rather than as null. Because the parameters are In and
        /// Out, the callee may write new values back into the caller's variables. The result is a
        /// VARIANT, so its managed type depends on what the bar returns and must be checked before
        /// casting.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0x69)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object wait([In, Out, Optional, MarshalAs(UnmanagedType.Struct)] ref object Parameter0, [In, Out, Optional, MarshalAs(UnmanagedType.Struct)] ref object Parameter1);
        /// <summary>
        /// The three 32-bit integers are passed unchanged, and the integer result comes straight
        /// back. Nothing on this side checks their range or meaning, so the caller must supply
        /// values the bar accepts.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0x6a)]
        int sendMessage([In] int Parameter0, [In] int Parameter1, [In] int Parameter2);
        /// <summary>
        /// The VARIANT_BOOL result of the dispatch call arrives here as a C# bool. Every
        /// bool-returning getter below is converted the same way.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0x6b)]
        bool getRecreatingHandle();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0x6c)]
        bool getIsMDIChild();
        /// <summary>
        /// TypeLibFunc 0x40 is the FHidden flag. It hides the member from type-library browsers,
        /// but the member stays callable through its DispId exactly like the unflagged ones. The
        /// same flag recurs on the palette, menu, border, start-position and auto-scroll members
        /// below.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), TypeLibFunc((short) 0x40), DispId(0x6d)]
        bool getHelpButton();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), TypeLibFunc((short) 0x40), DispId(110)]
        void setPaletteMode([In] int Parameter0);
        /// <summary>
        /// setParent, setMDIParent at 0x77 and setOwner at 0x90 each send another object as an
        /// IDispatch pointer. Their getters, getParent at 0xcc, getMDIParent at 0xd5 and getOwner
        /// at 0xf8, return plain object references.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0x70)]
        void setParent([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), TypeLibFunc((short) 0x40), DispId(0x71)]
        void resetForeColor();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0x72)]
        void close();
        /// <summary>
        /// focus returns the bar's bool answer. canFocus at 290 and canSelect at 130 are separate
        /// queries, and no call here checks them before focus is sent.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0x73)]
        bool focus();
        /// <summary>
        /// IDispatch results such as this one arrive as plain object references, and a null pointer
        /// arrives as null. Callers reach their members through a matching interface cast or
        /// dynamic binding.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0x74)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object createWindowGraphics();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), TypeLibFunc((short) 0x40), DispId(0x75)]
        int getStartPosition();
        /// <summary>
        /// Unlike wait, the first ref VARIANT here is required and only the second is Optional, so
        /// at least one argument must be given. setClientSize, setAutoScrollMargin,
        /// setDesktopLocation, invoke and invokeAsync use the same shape.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0x76)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object scale([In, Out, MarshalAs(UnmanagedType.Struct)] ref object Parameter0, [In, Out, Optional, MarshalAs(UnmanagedType.Struct)] ref object Parameter1);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0x77)]
        void setMDIParent([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        /// <summary>
        /// DispIds written in decimal or hex mean the same thing: 120 here equals 0x78, following
        /// 0x77 just above.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(120)]
        int getBottom();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0x79)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object getBounds();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), TypeLibFunc((short) 0x40), DispId(0x7a)]
        void setPaletteSource([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        /// <summary>
        /// resumeLayout (0x7b, 123) pairs with suspendLayout at 0xd8 (216). Nothing here tracks or
        /// enforces the pairing, so matching each suspend with a resume is up to the caller.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0x7b)]
        void resumeLayout();
        /// <summary>
        /// hashCode, toString at 0xa6 and equals at 0xa9 are ordinary dispatch calls answered by
        /// the COM object. They are separate from GetHashCode, ToString and Equals on the managed
        /// wrapper, which these declarations do not change.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0x7c)]
        int hashCode();
        /// <summary>
        /// addOnCreateHandle pairs with removeOnCreateHandle at 0x110. In the same way
        /// addOnDestroyHandle (0xd6) pairs with removeOnDestroyHandle (300), and addOnDispose
        /// (0x128) with removeOnDispose (0x114). Each sends its argument as an IDispatch pointer.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0x7d)]
        void addOnCreateHandle([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0x7e)]
        void setRegion([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0x7f)]
        void notifyPaletteChange();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), TypeLibFunc((short) 0x40), DispId(0x80)]
        void setControlBox([In] bool Parameter0);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(130)]
        bool canSelect();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0x83)]
        bool getCapture();
        /// <summary>
        /// The result is a VARIANT. An array returned by the bar arrives as a managed array, and a
        /// single object arrives as an object, so callers check the type before casting.
        /// getTabList, getMDIChildren and getOwnedForms return the same way.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0x84)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object getControls();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0x85)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object pointToClient([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0x86)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object setClientSize([In, Out, MarshalAs(UnmanagedType.Struct)] ref object Parameter0, [In, Out, Optional, MarshalAs(UnmanagedType.Struct)] ref object Parameter1);
        /// <summary>
        /// The dialog result is a plain integer, and setDialogResult at 0xe1 (225) is its setter.
        /// No enum maps the numbers, so callers use the values the bar defines.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0x87)]
        int getDialogResult();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0x88)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object rectToClient([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0x89)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object getMDIClient();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0x8a)]
        bool getFocused();
        /// <summary>
        /// hideBack (0x8b, 139) takes no arguments and acts on the Back button alone. The interface
        /// offers no call that reads whether that button is visible or enabled, so a caller that
        /// needs this state keeps it itself.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0x8b)]
        void hideBack();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(140)]
        void setBrush([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0x8d)]
        void setActiveControl([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), TypeLibFunc((short) 0x40), DispId(0x8e)]
        void setIsMDIContainer([In] bool Parameter0);
        /// <summary>
        /// Arguments go in declaration order: a start control as IDispatch, then four booleans.
        /// Dispatch arguments are matched by position, so swapping two of the booleans still
        /// type-checks but changes the request the bar receives.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0x8f)]
        bool selectNextControl([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In] bool Parameter1, [In] bool Parameter2, [In] bool Parameter3, [In] bool Parameter4);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0x90)]
        void setOwner([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), TypeLibFunc((short) 0x40), DispId(0x91)]
        bool shouldPersistAutoScrollPosition();
        /// <summary>
        /// setWidth, setHeight (0x10b), setLeft (0xfe) and setTop (0x108) each send one integer
        /// unchanged. setLocation (0xf3) and setSize (0x101) send two at once, and the matching
        /// getters return integers.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0x92)]
        void setWidth([In] int Parameter0);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), TypeLibFunc((short) 0x40), DispId(0x93)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object getAutoScrollPosition();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0x95)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object getParentForm();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), TypeLibFunc((short) 0x40), DispId(150)]
        void setAutoScale([In] bool Parameter0);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), TypeLibFunc((short) 0x40), DispId(0x97)]
        bool getControlBox();
        /// <summary>
        /// This takes a VARIANT by value, marked In only, unlike the ref VARIANT setters, so
        /// nothing is written back to the caller. setNewControls at 0x106 has the same shape.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0x98)]
        void setControls([In, MarshalAs(UnmanagedType.Struct)] object Parameter0);
        /// <summary>
        /// setAutoScaleBaseSize takes one required ref VARIANT and returns a VARIANT. As with the
        /// other ref parameters, the callee may overwrite the caller's variable.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0x99)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object setAutoScaleBaseSize([In, Out, MarshalAs(UnmanagedType.Struct)] ref object Parameter0);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0x9a)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object setAutoScrollMargin([In, Out, MarshalAs(UnmanagedType.Struct)] ref object Parameter0, [In, Out, Optional, MarshalAs(UnmanagedType.Struct)] ref object Parameter1);
        /// <summary>
        /// getHandleCreated (0x9b), getCreated (0xee) and getRecreatingHandle (0x6b) each return a
        /// separate bool straight from the COM side. They are not combined or cached here.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0x9b)]
        bool getHandleCreated();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), TypeLibFunc((short) 0x40), DispId(0x9c)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object getPaletteSource();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0x9d)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object getClientRect();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), TypeLibFunc((short) 0x40), DispId(0x9e)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object getClientSize();
        /// <summary>
        /// This takes four ref VARIANTs and only the first is required; setBounds at 0xdb has the
        /// same shape. Omitted ones are sent as missing markers, and the bar decides how to treat
        /// them.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0x9f)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object setDesktopBounds([In, Out, MarshalAs(UnmanagedType.Struct)] ref object Parameter0, [In, Out, Optional, MarshalAs(UnmanagedType.Struct)] ref object Parameter1, [In, Out, Optional, MarshalAs(UnmanagedType.Struct)] ref object Parameter2, [In, Out, Optional, MarshalAs(UnmanagedType.Struct)] ref object Parameter3);
        /// <summary>
        /// The handle comes back as a 32-bit int, so a caller that wants an IntPtr converts it
        /// itself.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(160)]
        int getHandle();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0xa2)]
        int getHeight();
        /// <summary>
        /// createGraphics takes an optional ref VARIANT and returns a VARIANT. createWindowGraphics
        /// at 0x74 takes nothing and returns an IDispatch reference.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0xa3)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object createGraphics([In, Out, Optional, MarshalAs(UnmanagedType.Struct)] ref object Parameter0);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0xa4)]
        bool preProcessMessage([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0xa5)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object getTopLevelControl();
        /// <summary>
        /// The marshaler converts the BSTR result to a managed string and frees the native string.
        /// getName at 0xb6 returns its text the same way.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0xa6)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string toString();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0xa7)]
        void setControlIndex([In] int Parameter0);
        /// <summary>
        /// invokeAsync and invoke (0xc3) take one required and one optional ref VARIANT. They are
        /// unrelated to the managed Control.Invoke methods, and the call goes to the COM object
        /// like every other member here.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0xa8)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object invokeAsync([In, Out, MarshalAs(UnmanagedType.Struct)] ref object Parameter0, [In, Out, Optional, MarshalAs(UnmanagedType.Struct)] ref object Parameter1);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0xa9)]
        bool equals([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(170)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object getMergedMenu();
        /// <summary>
        /// disableBack (0xab, 171) is undone by enableBack at 0xf5 (245). The OK button has its own
        /// pair: disableOk at 0x10f and enableOk at 0xbc.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0xab)]
        void disableBack();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0xac)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object getActiveControl();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0xad)]
        bool getAcceptsChildren();
        /// <summary>
        /// getChildOf and contains (230) both send another object as IDispatch and return a bool
        /// converted from the COM result.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0xae)]
        bool getChildOf([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), TypeLibFunc((short) 0x40), DispId(0xaf)]
        int getBorderStyle();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0xb0)]
        int getTop();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0xb1)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object getService([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0xb2)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object getForm();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), TypeLibFunc((short) 0x40), DispId(0xb3)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object getIcon();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(180)]
        int getLeft();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), TypeLibFunc((short) 0x40), DispId(0xb5)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object getMenu();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0xb6)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string getName();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), TypeLibFunc((short) 0x40), DispId(0xb7)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object getCancelButton();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0xb8)]
        void freeResources();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), TypeLibFunc((short) 0x40), DispId(0xb9)]
        void setShowInTaskbar([In] bool Parameter0);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), TypeLibFunc((short) 0x40), DispId(0xba)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object getAcceptButton();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0xbb)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object getDesktopBounds();
        /// <summary>
        /// enableOk (0xbc, 188) reverses disableOk at 0x10f (271). Whether the OK button is shown
        /// is a separate matter, handled by hideOkButton at 0xca (202) and showOkButton at 0xd7
        /// (215).
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0xbc)]
        void enableOk();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), TypeLibFunc((short) 0x40), DispId(190)]
        int getWindowState();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0xbf)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object getTabList();
        /// <summary>
        /// The optional ref VARIANT may be left off, which sends a missing marker. The returned
        /// VARIANT's managed type depends on the bar.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0xc1)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object invalidate([In, Out, Optional, MarshalAs(UnmanagedType.Struct)] ref object Parameter0);
        /// <summary>
        /// The resource name goes across as a BSTR. The result comes back as an IDispatch
        /// reference, which is null when the bar returns a null pointer.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0xc2)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object getResource([In, MarshalAs(UnmanagedType.BStr)] string Parameter0);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0xc3)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object invoke([In, Out, MarshalAs(UnmanagedType.Struct)] ref object Parameter0, [In, Out, Optional, MarshalAs(UnmanagedType.Struct)] ref object Parameter1);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), TypeLibFunc((short) 0x40), DispId(0xc4)]
        void setBorderStyle([In] int Parameter0);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0xc5)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object getNextControl([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In] bool Parameter1);
        /// <summary>
        /// checkCloseDialog returns a bool from the COM side. Nothing here ties it to close at
        /// 0x72, so the caller decides the order of the two calls.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0xc6)]
        bool checkCloseDialog();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0xc7)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object getActiveMDIChild();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), TypeLibFunc((short) 0x40), DispId(200)]
        bool getIsMDIContainer();
        /// <summary>
        /// removeOwnedForm is the counterpart of addOwnedForm at 220 (0xdc); both send the other
        /// form as an IDispatch pointer.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0xc9)]
        void removeOwnedForm([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        /// <summary>
        /// hideOkButton (202) is reversed by showOkButton at 0xd7 (215). These change whether the
        /// OK button is shown, while enableOk and disableOk change whether it is enabled.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0xca)]
        void hideOkButton();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0xcb)]
        void sendToBack();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0xcc)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object getParent();
        /// <summary>
        /// setWindowState sends a plain integer that getWindowState at 190 returns. As with
        /// setBorderStyle and setStartPosition, no enum checks the value on this side.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), TypeLibFunc((short) 0x40), DispId(0xcd)]
        void setWindowState([In] int Parameter0);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), TypeLibFunc((short) 0x40), DispId(0xce)]
        void setKeyPreview([In] bool Parameter0);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0xcf)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object setDesktopLocation([In, Out, MarshalAs(UnmanagedType.Struct)] ref object Parameter0, [In, Out, Optional, MarshalAs(UnmanagedType.Struct)] ref object Parameter1);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), TypeLibFunc((short) 0x40), DispId(0xd0)]
        bool shouldPersistBackColor();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0xd1)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object getDisplayRect();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), TypeLibFunc((short) 0x40), DispId(210)]
        bool shouldPersistForeColor();
        /// <summary>
        /// doDragDrop sends an IDispatch data object and an integer, and returns an integer. Both
        /// integers are passed unchanged with no enum mapping.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0xd3)]
        int doDragDrop([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In] int Parameter1);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), TypeLibFunc((short) 0x40), DispId(0xd4)]
        bool getShowInTaskbar();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0xd5)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object getMDIParent();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0xd6)]
        void addOnDestroyHandle([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0xd7)]
        void showOkButton();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0xd8)]
        void suspendLayout();
        /// <summary>
        /// The index is passed unchanged, with no range check on this side. getControlCount at
        /// 0x115 reports how many controls there are.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0xd9)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object getControl([In] int Parameter0);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0xda)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object getRegion();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0xdb)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object setBounds([In, Out, MarshalAs(UnmanagedType.Struct)] ref object Parameter0, [In, Out, Optional, MarshalAs(UnmanagedType.Struct)] ref object Parameter1, [In, Out, Optional, MarshalAs(UnmanagedType.Struct)] ref object Parameter2, [In, Out, Optional, MarshalAs(UnmanagedType.Struct)] ref object Parameter3);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(220)]
        void addOwnedForm([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), TypeLibFunc((short) 0x40), DispId(0xdd)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object getAutoScaleBaseSize();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), TypeLibFunc((short) 0x40), DispId(0xde)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object getAutoScrollMargin();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0xdf)]
        bool getIsMenuBarContainer();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0xe0)]
        void notify();
        /// <summary>
        /// setDialogResult sends a plain integer; getDialogResult at 0x87 (135) is its getter.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0xe1)]
        void setDialogResult([In] int Parameter0);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0xe2)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object getChildAtPoint([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0xe3)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object getMDIChildren();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0xe4)]
        bool getDesignMode();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(230)]
        bool contains([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), TypeLibFunc((short) 0x40), DispId(0xe7)]
        bool getKeyPreview();
        /// <summary>
        /// setDBWPar sends its argument as an IDispatch pointer, like the other object setters.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0xe8)]
        void setDBWPar([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0xe9)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object getOwnedForms();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0xea)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object pointToScreen([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        /// <summary>
        /// The optional ref VARIANT may be omitted, and the returned VARIANT's type is decided by
        /// the bar. This can follow resumeLayout, but nothing here requires it.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0xeb)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object performLayout([In, Out, Optional, MarshalAs(UnmanagedType.Struct)] ref object Parameter0);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0xec)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object rectToScreen([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0xed)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object getPalette();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0xee)]
        bool getCreated();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0xef)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object getContainer();
        /// <summary>
        /// setComponentSite and getComponentSite (0x116) form a setter and getter pair that pass
        /// the site as an IDispatch reference.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(240)]
        void setComponentSite([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), TypeLibFunc((short) 0x40), DispId(0xf1)]
        bool getAutoScale();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0xf2)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object getBrush();
        /// <summary>
        /// The two integers are sent in their declared order without checks. setSize at 0x101 sends
        /// its pair the same way.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0xf3)]
        void setLocation([In] int Parameter0, [In] int Parameter1);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0xf4)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object getClass();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0xf5)]
        void enableBack();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0xf6)]
        bool getModal();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0xf7)]
        bool getTopLevel();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0xf8)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object getOwner();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0xf9)]
        int getRight();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), TypeLibFunc((short) 0x40), DispId(250)]
        bool shouldPersistFont();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0xfb)]
        int getWidth();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), TypeLibFunc((short) 0x40), DispId(0xfc)]
        void setTopMost([In] bool Parameter0);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), TypeLibFunc((short) 0x40), DispId(0xfd)]
        void setIcon([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0xfe)]
        void setLeft([In] int Parameter0);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), TypeLibFunc((short) 0x40), DispId(0xff)]
        void setMenu([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        /// <summary>
        /// setName sends a BSTR; getName at 0xb6 returns one.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0x100)]
        void setName([In, MarshalAs(UnmanagedType.BStr)] string Parameter0);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0x101)]
        void setSize([In] int Parameter0, [In] int Parameter1);
        /// <summary>
        /// The @ prefix only allows the contextual keyword remove as a name. Binding uses DispId
        /// 0x102 (258), the counterpart of add at 100.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0x102)]
        void @remove([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), TypeLibFunc((short) 0x40), DispId(0x103)]
        bool getMinimizeBox();
        /// <summary>
        /// notify (0xe0) and notifyAll (260) take no arguments and return nothing. They are
        /// dispatch calls to the COM object and have no tie to managed Monitor methods.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(260)]
        void notifyAll();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0x105)]
        void componentChanged();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0x106)]
        void setNewControls([In, MarshalAs(UnmanagedType.Struct)] object Parameter0);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0x107)]
        void select();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0x108)]
        void setTop([In] int Parameter0);
        /// <summary>
        /// The bool is the COM object's own answer. A true result is only reported, and nothing
        /// here moves the following call onto another thread.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0x109)]
        bool getInvokeRequired();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0x10a)]
        void setTopLevel([In] bool Parameter0);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0x10b)]
        void setHeight([In] int Parameter0);
        /// <summary>
        /// The optional ref VARIANT may be omitted. The managed type of the VARIANT result follows
        /// what the bar returns. getDialogResult at 0x87 is a separate integer getter.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0x10c)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object showDialog([In, Out, Optional, MarshalAs(UnmanagedType.Struct)] ref object Parameter0);
        /// <summary>
        /// layoutMDI sends one integer unchanged, with no enum mapping on this side.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0x10d)]
        void layoutMDI([In] int Parameter0);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), TypeLibFunc((short) 0x40), DispId(270)]
        bool getMaximizeBox();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0x10f)]
        void disableOk();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0x110)]
        void removeOnCreateHandle([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), TypeLibFunc((short) 0x40), DispId(0x111)]
        void setMinimizeBox([In] bool Parameter0);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0x112)]
        void update();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), TypeLibFunc((short) 0x40), DispId(0x113)]
        void setAutoScroll([In] bool Parameter0);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0x114)]
        void removeOnDispose([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        /// <summary>
        /// The count comes back as a plain integer and is read fresh on each call, so it can change
        /// between calls.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0x115)]
        int getControlCount();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0x116)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object getComponentSite();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0x117)]
        int getControlIndex();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), TypeLibFunc((short) 0x40), DispId(280)]
        void setCancelButton([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0x119)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object getDesktopLocation();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), TypeLibFunc((short) 0x40), DispId(0x11a)]
        void setAcceptButton([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), TypeLibFunc((short) 0x40), DispId(0x11b)]
        void resetFont();
        /// <summary>
        /// The label text goes across as a BSTR. A null string is sent as a null BSTR, and the bar
        /// decides what that means.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0x11c)]
        void setCancelButtonLabel([In, MarshalAs(UnmanagedType.BStr)] string Parameter0);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), TypeLibFunc((short) 0x40), DispId(0x11d)]
        void setMaximizeBox([In] bool Parameter0);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), TypeLibFunc((short) 0x40), DispId(0x11e)]
        void setStartPosition([In] int Parameter0);
        /// <summary>
        /// setStatusBarText also sends a BSTR. The interface has no matching getter, so the text
        /// cannot be read back through it.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0x11f)]
        void setStatusBarText([In, MarshalAs(UnmanagedType.BStr)] string Parameter0);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), TypeLibFunc((short) 0x40), DispId(0x120)]
        bool getTopMost();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), TypeLibFunc((short) 0x40), DispId(0x121)]
        void setHelpButton([In] bool Parameter0);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(290)]
        bool canFocus();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), TypeLibFunc((short) 0x40), DispId(0x123)]
        void setAutoScrollPosition([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), TypeLibFunc((short) 0x40), DispId(0x124)]
        void resetBackColor();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), TypeLibFunc((short) 0x40), DispId(0x125)]
        int getPaletteMode();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0x126)]
        bool getDisposing();
        /// <summary>
        /// dispose runs on the COM object itself. It does not release the managed wrapper's
        /// reference, which is a separate step such as Marshal.ReleaseComObject. getDisposing at
        /// 0x126 reports the object's own state.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0x127)]
        void dispose();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0x128)]
        void addOnDispose([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        /// <summary>
        /// createControl takes no arguments. Its effect can be seen through getCreated at 0xee and
        /// getHandleCreated at 0x9b, which are read separately.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0x129)]
        void createControl();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), TypeLibFunc((short) 0x40), DispId(0x12a)]
        bool getAutoScroll();
        /// <summary>
        /// setCapture sends a bool, and getCapture at 0x83 is its getter.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0x12b)]
        void setCapture([In] bool Parameter0);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(300)]
        void removeOnDestroyHandle([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        /// <summary>
        /// bringToFront (0x12d, 301) and sendToBack at 0xcb (203) take no arguments, and the bar
        /// decides the resulting order.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0x12d)]
        void bringToFront();
    }
}
