/*
 * Declares a managed view of a COM component whose members, named after window-form operations,
 * cover visibility, geometry, child and owned windows, focus, layout, palette and persistence
 * queries. No member has a managed body: the runtime's COM interop layer forwards each call to the
 * component, packs the arguments, and converts the reply back into managed values. Object
 * arguments cross as IDispatch pointers, strings as BSTRs, and loosely typed values as VARIANTs,
 * many of them by reference so the component can write back into the caller's variable. A caller
 * gets a runtime-callable wrapper for the component, casts it to this interface and calls members
 * in whatever order its logic needs, since nothing declared here enforces one.
 */
namespace EvviZa {
    using System;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;
    /// <summary>
    /// ComImport marks the interface as defined by an external COM component rather than by managed
    /// code, and the Guid is the interface identifier the runtime asks the object for when a
    /// wrapper is cast to this type. Changing the GUID makes that cast fail even if every member
    /// still matches. When a call travels through IDispatch, the DispId on each member, not its
    /// name, picks the member on the component side, so a DispId must never be edited to tidy the
    /// numbering.
    /// </summary>
    [System.Runtime.InteropServices.ComImport()]
    [System.Runtime.InteropServices.Guid("0A189B93-A963-481A-895D-E7DACD7B5AE1")]
    [System.Runtime.InteropServices.TypeLibType((System.Int16) (4096))] // (0x1000) Dispatchable
    [System.Runtime.InteropServices.InterfaceType((System.Int16) (2))]
    public interface _AnywhereBox {
        // Methods:

        [DispId(100)] // 0x00000064
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void add([In][MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)] Object Parameter0);
        /// <summary>
        /// The argument is passed as an IDispatch pointer. A COM wrapper hands over its underlying
        /// object, a managed object is exposed to the component through a COM-callable wrapper, and
        /// null arrives as a null pointer. The name Parameter0 carries no meaning on the COM side,
        /// because only position and DispId reach the component.
        /// </summary>
        [DispId(102)] // 0x00000066
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void hide();
        /// <summary>
        /// Neither hide nor show takes arguments or returns a value, so their effect can only be
        /// observed afterwards through the query members further down.
        /// </summary>
        [DispId(103)] // 0x00000067
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void show();
        /// <summary>
        /// Both arguments are optional VARIANTs passed by reference. When a caller omits one, the
        /// interop layer sends the conventional missing-argument VARIANT in its place, and a
        /// variable that is supplied may hold a different value after the call if the component
        /// writes to it. The result is converted from whatever VARIANT type the component returns:
        /// an empty VARIANT becomes null and a 4-byte integer becomes a boxed int. Check its type
        /// before casting it.
        /// </summary>
        [DispId(105)] // 0x00000069
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)]
        Object wait([In][Out][Optional][MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)] ref Object timeoutArg,[In][Out][Optional][MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)] ref Object timeoutsArg);
        /// <summary>
        /// All three arguments and the result are 32-bit signed integers passed by value, so
        /// nothing is written back into the caller's variables.
        /// </summary>
        [DispId(106)] // 0x0000006A
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        int sendMessage([In] int mArg, [In] int wparamArg, [In] int lparamArg);
        /// <summary>
        /// Boolean results cross as COM booleans and arrive as an ordinary bool. The same holds for
        /// every get, can and should member below that returns bool.
        /// </summary>
        [DispId(107)] // 0x0000006B
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        bool getRecreatingHandle();
        [DispId(108)] // 0x0000006C
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        bool getIsMDIChild();
        /// <summary>
        /// The TypeLibFunc flag is type-library metadata about the member. It does not change how
        /// the call is marshalled, so every member carrying it is called exactly like the others.
        /// </summary>
        [TypeLibFunc((System.Int16) (64))] // 0x0040
        [DispId(109)] // 0x0000006D
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        bool getHelpButton();
        [TypeLibFunc((System.Int16) (64))] // 0x0040
        [DispId(110)] // 0x0000006E
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void setPaletteMode([In] int paletteMode);
        /// <summary>
        /// Passing null sends a null IDispatch pointer. What the component does with a null parent
        /// is decided on its side.
        /// </summary>
        [DispId(112)] // 0x00000070
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void setParent([In][MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)] Object val);
        [TypeLibFunc((System.Int16) (64))] // 0x0040
        [DispId(113)] // 0x00000071
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void resetForeColor();
        [DispId(114)] // 0x00000072
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void close();
        /// <summary>
        /// Unlike select, which returns nothing, focus reports a bool, so the caller can tell
        /// whether the component accepted the request.
        /// </summary>
        [DispId(115)] // 0x00000073
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        bool focus();
        /// <summary>
        /// The result is an IDispatch pointer wrapped in a runtime-callable wrapper, or null.
        /// Compare createGraphics, whose result arrives as a VARIANT and may therefore be any type,
        /// not only an object.
        /// </summary>
        [DispId(116)] // 0x00000074
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)]
        Object createWindowGraphics();
        /// <summary>
        /// The start position, like the window state and border style below, comes back as a raw
        /// int. Nothing on this side maps it to an enum, so any mapping lives with the caller.
        /// </summary>
        [TypeLibFunc((System.Int16) (64))] // 0x0040
        [DispId(117)] // 0x00000075
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        int getStartPosition();
        /// <summary>
        /// factor is required and pargs is optional. Both go by reference, so either variable may
        /// be replaced by the component. The VARIANT type sent follows the boxed managed type:
        /// object f = 2 is sent as a 4-byte integer VARIANT, while object f = 2.0 is sent as a
        /// double. Box the numeric type the component expects.
        /// </summary>
        [DispId(118)] // 0x00000076
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)]
        Object scale(
            [In][Out][MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)] 
            ref Object factor,
            [In][Out][Optional][MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)] ref Object pargs);
        /// <summary>
        /// Like setParent and setOwner, this takes an object reference as an IDispatch pointer, so
        /// only objects that can be exposed to COM can be passed.
        /// </summary>
        [DispId(119)] // 0x00000077
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void setMDIParent([In][MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)] Object val);
        /// <summary>
        /// Edge coordinates are plain ints read one at a time. Reading several of them is several
        /// separate dispatch calls, not one snapshot, so values may change between calls.
        /// </summary>
        [DispId(120)] // 0x00000078
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        int getBottom();
        /// <summary>
        /// The bounds come back as a COM object, not a managed struct. Reading its fields needs
        /// further late-bound calls, for example through dynamic, or a cast to another interop
        /// interface.
        /// </summary>
        [DispId(121)] // 0x00000079
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)]
        Object getBounds();
        [TypeLibFunc((System.Int16) (64))] // 0x0040
        [DispId(122)] // 0x0000007A
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void setPaletteSource([In][MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)] Object val);
        [DispId(123)] // 0x0000007B
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void resumeLayout();
        /// <summary>
        /// hashCode, equals, toString and getClass all run on the component. They are separate from
        /// the wrapper's own GetHashCode, Equals and ToString, which belong to the managed wrapper
        /// object and never reach the component.
        /// </summary>
        [DispId(124)] // 0x0000007C
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        int hashCode();
        /// <summary>
        /// dh is passed as an IDispatch pointer, so a managed handler object reaches the component
        /// through a COM-callable wrapper. Pass the same object to removeOnCreateHandle later so
        /// the component has a way to match it.
        /// </summary>
        [DispId(125)] // 0x0000007D
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void addOnCreateHandle([In][MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)] Object dh);
        /// <summary>
        /// Setting the region takes an object reference, and getRegion returns one as a wrapper.
        /// Whether the component keeps the passed object or a copy of it is decided on its side.
        /// </summary>
        [DispId(126)] // 0x0000007E
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void setRegion([In][MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)] Object val);
        [DispId(127)] // 0x0000007F
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void notifyPaletteChange();
        [TypeLibFunc((System.Int16) (64))] // 0x0040
        [DispId(128)] // 0x00000080
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void setControlBox([In] bool val);
        /// <summary>
        /// canSelect and canFocus only query. Each is a separate dispatch call from select and
        /// focus, so the answer can be stale by the time the action is requested.
        /// </summary>
        [DispId(130)] // 0x00000082
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        bool canSelect();
        [DispId(131)] // 0x00000083
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        bool getCapture();
        /// <summary>
        /// The controls come back as a VARIANT. If the component returns a SAFEARRAY it arrives as
        /// a managed array, and an empty VARIANT arrives as null, so check for null before
        /// iterating.
        /// </summary>
        [DispId(132)] // 0x00000084
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)]
        Object getControls();
        /// <summary>
        /// The point goes in and comes out as COM objects. The result is a new wrapper, and the
        /// argument object is not changed through this signature.
        /// </summary>
        [DispId(133)] // 0x00000085
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)]
        Object pointToClient([In][MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)] Object p);
        /// <summary>
        /// sizeArg is required and passed by reference, and pargs is optional. After the call,
        /// sizeArg holds whatever the component left in it, and the method's return value is a
        /// separate VARIANT.
        /// </summary>
        [DispId(134)] // 0x00000086
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)]
        Object setClientSize([In][Out][MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)] ref Object sizeArg,[In][Out][Optional][MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)] ref Object pargs);
        /// <summary>
        /// The dialog result is a raw int, read here and written by setDialogResult. Both sides
        /// must agree on the numbering, because no enum is declared on this side.
        /// </summary>
        [DispId(135)] // 0x00000087
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        int getDialogResult();
        [DispId(136)] // 0x00000088
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)]
        Object rectToClient([In][MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)] Object r);
        [DispId(137)] // 0x00000089
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)]
        Object getMDIClient();
        /// <summary>
        /// The managed string is copied into a BSTR for the call, and null is sent as a null BSTR.
        /// </summary>
        [DispId(138)] // 0x0000008A
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void excludeField([In][MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string fieldName);
        [DispId(139)] // 0x0000008B
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        bool getFocused();
        [DispId(140)] // 0x0000008C
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void setBrush([In][MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)] Object val);
        [DispId(141)] // 0x0000008D
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void setActiveControl([In][MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)] Object val);
        /// <summary>
        /// The BSTR the component returns is copied into a managed string and released by the
        /// interop layer. A null BSTR arrives as null.
        /// </summary>
        [DispId(142)] // 0x0000008E
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)]
        string getCondition();
        [TypeLibFunc((System.Int16) (64))] // 0x0040
        [DispId(143)] // 0x0000008F
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void setIsMDIContainer([In] bool val);
        /// <summary>
        /// Five positional arguments: the control as IDispatch followed by four bools. Swapping two
        /// of the bools still compiles, so keep the order forward, tabStopOnly, nested, wrap when
        /// calling.
        /// </summary>
        [DispId(144)] // 0x00000090
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        bool selectNextControl([In][MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)] Object ctl,
            [In] bool forward,
            [In] bool tabStopOnly,
            [In] bool nested,
            [In] bool wrap);
        /// <summary>
        /// The owner is passed as an IDispatch pointer. Owned windows are managed separately
        /// through addOwnedForm and removeOwnedForm.
        /// </summary>
        [DispId(145)] // 0x00000091
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void setOwner([In][MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)] Object val);
        [TypeLibFunc((System.Int16) (64))] // 0x0040
        [DispId(146)] // 0x00000092
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        bool shouldPersistAutoScrollPosition();
        /// <summary>
        /// Width, height, left and top each have their own setter taking a plain int, while
        /// setSize, setLocation and setBounds change several values in one call. Separate setters
        /// mean separate dispatch calls.
        /// </summary>
        [DispId(147)] // 0x00000093
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void setWidth([In] int val);
        [TypeLibFunc((System.Int16) (64))] // 0x0040
        [DispId(148)] // 0x00000094
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)]
        Object getAutoScrollPosition();
        /// <summary>
        /// getParentForm, getParent, getTopLevelControl and getForm all return wrappers around
        /// IDispatch pointers. A null pointer arrives as null, so check each result before calling
        /// through it.
        /// </summary>
        [DispId(150)] // 0x00000096
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)]
        Object getParentForm();
        [TypeLibFunc((System.Int16) (64))] // 0x0040
        [DispId(151)] // 0x00000097
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void setAutoScale([In] bool val);
        [TypeLibFunc((System.Int16) (64))] // 0x0040
        [DispId(152)] // 0x00000098
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        bool getControlBox();
        /// <summary>
        /// The value is a VARIANT passed by value, not by reference, so the component cannot write
        /// back into the caller's variable. A managed array passed here is converted to a
        /// SAFEARRAY.
        /// </summary>
        [DispId(153)] // 0x00000099
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void setControls([In][MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)] Object val);
        /// <summary>
        /// val is required and passed by reference, and the result is a separate VARIANT. Unlike
        /// getAutoScaleBaseSize, which returns an IDispatch, the input here is a VARIANT.
        /// </summary>
        [DispId(154)] // 0x0000009A
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)]
        Object setAutoScaleBaseSize([In][Out][MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)] ref Object val);
        /// <summary>
        /// val is required and pargs is optional. Omitting pargs sends the missing-argument
        /// VARIANT, and a supplied variable may be overwritten by the component.
        /// </summary>
        [DispId(155)] // 0x0000009B
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)]
        Object setAutoScrollMargin([In][Out][MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)] ref Object val,[In][Out][Optional][MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)] ref Object pargs);
        /// <summary>
        /// getHandleCreated and getCreated are separate dispatch calls and may report different
        /// states. Read the one the calling logic actually depends on.
        /// </summary>
        [DispId(156)] // 0x0000009C
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        bool getHandleCreated();
        [TypeLibFunc((System.Int16) (64))] // 0x0040
        [DispId(157)] // 0x0000009D
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)]
        Object getPaletteSource();
        [DispId(158)] // 0x0000009E
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)]
        Object getClientRect();
        [TypeLibFunc((System.Int16) (64))] // 0x0040
        [DispId(159)] // 0x0000009F
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)]
        Object getClientSize();
        /// <summary>
        /// x is required; y, width and height are optional and positional. For example,
        /// setDesktopBounds(ref x) with x = 10 sends a 4-byte integer 10 followed by three
        /// missing-argument VARIANTs. Any supplied variable may be overwritten by the component.
        /// </summary>
        [DispId(160)] // 0x000000A0
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)]
        Object setDesktopBounds(
            [In][Out][MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)] ref object x,
            [In][Out][Optional][MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)] ref object y,
            [In][Out][Optional][MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)] ref object width,
            [In][Out][Optional][MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)] ref object height);
        /// <summary>
        /// The handle comes back as a 32-bit int rather than an IntPtr, and the caller converts it
        /// if it needs a pointer-sized value.
        /// </summary>
        [DispId(161)] // 0x000000A1
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        int getHandle();
        [DispId(163)] // 0x000000A3
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        int getHeight();
        /// <summary>
        /// graphicsArg is optional and passed by reference. The result is a VARIANT, so the caller
        /// must check its type, whereas createWindowGraphics returns an object reference directly.
        /// </summary>
        [DispId(164)] // 0x000000A4
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)]
        Object createGraphics([In][Out][Optional][MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)] ref Object graphicsArg);
        /// <summary>
        /// The message is passed as a COM object, and the bool result is the component's answer
        /// about that one message.
        /// </summary>
        [DispId(165)] // 0x000000A5
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        bool preProcessMessage([In][MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)] Object msg);
        [DispId(166)] // 0x000000A6
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)]
        Object getTopLevelControl();
        [DispId(167)] // 0x000000A7
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)]
        string toString();
        /// <summary>
        /// The index is a plain int sent as given, and getControlIndex reads it back. No range
        /// check happens on this side.
        /// </summary>
        [DispId(168)] // 0x000000A8
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void setControlIndex([In] int index);
        /// <summary>
        /// methodName is required and pargs is optional, and both are VARIANTs passed by reference.
        /// The result is a VARIANT, so check its type before using it.
        /// </summary>
        [DispId(169)] // 0x000000A9
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)]
        Object invokeAsync([In][Out][MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)] ref Object methodName,[In][Out][Optional][MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)] ref Object pargs);
        /// <summary>
        /// The argument is passed as an IDispatch pointer, and the comparison runs on the
        /// component. Managed reference equality between two wrappers is a separate question.
        /// </summary>
        [DispId(170)] // 0x000000AA
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        bool equals([In][MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)] Object o);
        [DispId(171)] // 0x000000AB
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)]
        Object getMergedMenu();
        [DispId(172)] // 0x000000AC
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)]
        Object getActiveControl();
        [DispId(173)] // 0x000000AD
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        bool getAcceptsChildren();
        /// <summary>
        /// The candidate object is passed as an IDispatch pointer, and the bool answer comes from
        /// the component.
        /// </summary>
        [DispId(174)] // 0x000000AE
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        bool getChildOf([In][MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)] Object c);
        /// <summary>
        /// Takes no arguments. Any setup it performs happens on the component, and its effect is
        /// seen only through later calls.
        /// </summary>
        [DispId(175)] // 0x000000AF
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void initialize();
        [TypeLibFunc((System.Int16) (64))] // 0x0040
        [DispId(176)] // 0x000000B0
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        int getBorderStyle();
        [DispId(177)] // 0x000000B1
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        int getTop();
        /// <summary>
        /// The argument and the result are both COM objects, so the result is null when the
        /// component returns no service.
        /// </summary>
        [DispId(178)] // 0x000000B2
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)]
        Object getService([In][MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)] Object Parameter0);
        [DispId(179)] // 0x000000B3
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)]
        Object getForm();
        [TypeLibFunc((System.Int16) (64))] // 0x0040
        [DispId(180)] // 0x000000B4
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)]
        Object getIcon();
        [DispId(181)] // 0x000000B5
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        int getLeft();
        [TypeLibFunc((System.Int16) (64))] // 0x0040
        [DispId(182)] // 0x000000B6
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)]
        Object getMenu();
        /// <summary>
        /// The name crosses as a BSTR in both directions: setName copies the managed string in, and
        /// getName copies the component's string out.
        /// </summary>
        [DispId(183)] // 0x000000B7
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)]
        string getName();
        [TypeLibFunc((System.Int16) (64))] // 0x0040
        [DispId(184)] // 0x000000B8
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)]
        Object getCancelButton();
        /// <summary>
        /// freeResources, dispose and the handler removals act on the component only. The managed
        /// wrapper stays alive until the runtime or Marshal.ReleaseComObject releases it.
        /// </summary>
        [DispId(185)] // 0x000000B9
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void freeResources();
        [TypeLibFunc((System.Int16) (64))] // 0x0040
        [DispId(186)] // 0x000000BA
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void setShowInTaskbar([In] bool val);
        [DispId(187)] // 0x000000BB
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [TypeLibFunc((System.Int16) (64))] // 0x0040
        [return: MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)]
        Object getAcceptButton();
        /// <summary>
        /// The desktop bounds return as an object reference. To change them, use setDesktopBounds,
        /// which takes VARIANTs instead of an object.
        /// </summary>
        [DispId(188)] // 0x000000BC
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)]
        Object getDesktopBounds();
        [TypeLibFunc((System.Int16) (64))] // 0x0040
        [DispId(190)] // 0x000000BE
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        int getWindowState();
        /// <summary>
        /// The tab list is returned as a VARIANT. A SAFEARRAY becomes a managed array and an empty
        /// VARIANT becomes null.
        /// </summary>
        [DispId(191)] // 0x000000BF
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)]
        Object getTabList();
        /// <summary>
        /// prg is optional and passed by reference. Calling invalidate() with no argument sends the
        /// missing-argument VARIANT, and the result is a separate VARIANT.
        /// </summary>
        [DispId(193)] // 0x000000C1
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)]
        Object invalidate([In][Out][Optional][MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)] ref Object prg);
        /// <summary>
        /// The key is copied in as a BSTR, and the resource comes back as a COM object or null.
        /// </summary>
        [DispId(194)] // 0x000000C2
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)]
        Object getResource([In][MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string key);
        /// <summary>
        /// method is required and pargs is optional. Both are VARIANTs passed by reference, so
        /// either may be overwritten, and the returned VARIANT is converted according to the type
        /// the component sets.
        /// </summary>
        [DispId(195)] // 0x000000C3
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)]
        Object invoke([In][Out][MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)] ref Object method,[In][Out][Optional][MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)] ref Object pargs);
        [TypeLibFunc((System.Int16) (64))] // 0x0040
        [DispId(196)] // 0x000000C4
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void setBorderStyle([In] int val);
        /// <summary>
        /// The control goes in as an IDispatch pointer and forward selects the direction as a plain
        /// bool. The result may be null, so check it before calling through it.
        /// </summary>
        [DispId(197)] // 0x000000C5
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)]
        Object getNextControl([In][MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)] Object ctl,[In] bool forward);
        [DispId(198)] // 0x000000C6
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        bool checkCloseDialog();
        /// <summary>
        /// getActiveMDIChild returns an object reference or null, while getMDIChildren returns a
        /// VARIANT, so the two need different handling.
        /// </summary>
        [DispId(199)] // 0x000000C7
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)]
        Object getActiveMDIChild();
        [TypeLibFunc((System.Int16) (64))] // 0x0040
        [DispId(200)] // 0x000000C8
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        bool getIsMDIContainer();
        /// <summary>
        /// Parameter0 is an IDispatch pointer. To undo addOwnedForm, pass the same object that was
        /// added.
        /// </summary>
        [DispId(201)] // 0x000000C9
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void removeOwnedForm([In][MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)] Object Parameter0);
        /// <summary>
        /// sendToBack and bringToFront take no arguments and return nothing, so their effect is
        /// seen only through later queries.
        /// </summary>
        [DispId(202)] // 0x000000CA
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void sendToBack();
        [DispId(203)] // 0x000000CB
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)]
        Object getParent();
        /// <summary>
        /// The new state is sent as a raw int, and getWindowState returns the same kind of value.
        /// </summary>
        [TypeLibFunc((System.Int16) (64))] // 0x0040
        [DispId(204)] // 0x000000CC
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void setWindowState([In] int newVal);
        [TypeLibFunc((System.Int16) (64))] // 0x0040
        [DispId(205)] // 0x000000CD
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void setKeyPreview([In] bool val);
        /// <summary>
        /// Unlike setLocation, which takes two ints, this takes VARIANTs by reference. x is
        /// required and y is optional, so omitting y sends the missing-argument VARIANT.
        /// </summary>
        [DispId(206)] // 0x000000CE
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)]
        Object setDesktopLocation(
            [In][Out][MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)] ref Object x,
            [In][Out][Optional][MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)] ref Object y);
        [TypeLibFunc((System.Int16) (64))] // 0x0040
        [DispId(207)] // 0x000000CF
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        bool shouldPersistBackColor();
        /// <summary>
        /// The display rectangle and the client rectangle are separate calls that each return a new
        /// wrapper, so values read from them belong to the moment of each call.
        /// </summary>
        [DispId(208)] // 0x000000D0
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)]
        Object getDisplayRect();
        [TypeLibFunc((System.Int16) (64))] // 0x0040
        [DispId(209)] // 0x000000D1
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        bool shouldPersistForeColor();
        /// <summary>
        /// data is passed as a COM object. allowedEffects and the returned effect are raw ints, and
        /// both sides must agree on their bit meanings.
        /// </summary>
        [DispId(210)] // 0x000000D2
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        int doDragDrop([In][MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)] Object data,[In] int allowedEffects);
        [TypeLibFunc((System.Int16) (64))] // 0x0040
        [DispId(211)] // 0x000000D3
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        bool getShowInTaskbar();
        [DispId(212)] // 0x000000D4
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)]
        Object getMDIParent();
        /// <summary>
        /// addOnDestroyHandle is paired with removeOnDestroyHandle, and addOnDispose with
        /// removeOnDispose. Each takes the handler as an IDispatch pointer.
        /// </summary>
        [DispId(213)] // 0x000000D5
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void addOnDestroyHandle([In][MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)] Object dh);
        /// <summary>
        /// suspendLayout and resumeLayout are separate calls with no arguments. Any pairing between
        /// them has to be kept by the caller, because nothing here ties them together.
        /// </summary>
        [DispId(214)] // 0x000000D6
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void suspendLayout();
        /// <summary>
        /// The index is sent unchecked as a 32-bit int, and nothing on this side compares it with
        /// getControlCount. The result may be null.
        /// </summary>
        [DispId(215)] // 0x000000D7
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)]
        Object getControl([In] int index);
        [DispId(216)] // 0x000000D8
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)]
        Object getRegion();
        /// <summary>
        /// x is required; y, width and height are optional and positional. Omitted ones go as
        /// missing-argument VARIANTs, and supplied ones may be overwritten by the component.
        /// </summary>
        [DispId(217)] // 0x000000D9
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)]
        Object setBounds(
            [In][Out][MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)] ref Object x,
            [In][Out][Optional][MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)] ref Object y,
            [In][Out][Optional][MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)] ref Object width,
            [In][Out][Optional][MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)] ref Object height);
        /// <summary>
        /// Parameter0 is passed as an IDispatch pointer. getOwnedForms returns the resulting
        /// collection as a VARIANT.
        /// </summary>
        [DispId(218)] // 0x000000DA
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void addOwnedForm([In][MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)] Object Parameter0);
        [TypeLibFunc((System.Int16) (64))] // 0x0040
        [DispId(219)] // 0x000000DB
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)]
        Object getAutoScaleBaseSize();
        [TypeLibFunc((System.Int16) (64))] // 0x0040
        [DispId(220)] // 0x000000DC
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)]
        Object getAutoScrollMargin();
        [DispId(221)] // 0x000000DD
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        bool getIsMenuBarContainer();
        [DispId(222)] // 0x000000DE
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void notify();
        [DispId(223)] // 0x000000DF
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void setDialogResult([In] int val);
        /// <summary>
        /// The point is passed as a COM object. The result is null when the component reports no
        /// child at that point.
        /// </summary>
        [DispId(224)] // 0x000000E0
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)]
        Object getChildAtPoint([In][MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)] Object pt);
        [DispId(225)] // 0x000000E1
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)]
        Object getMDIChildren();
        [DispId(226)] // 0x000000E2
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        bool getDesignMode();
        [DispId(228)] // 0x000000E4
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        bool contains([In][MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)] Object ctl);
        [TypeLibFunc((System.Int16) (64))] // 0x0040
        [DispId(229)] // 0x000000E5
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        bool getKeyPreview();
        /// <summary>
        /// The owned forms come back as a VARIANT. A SAFEARRAY arrives as a managed array and an
        /// empty VARIANT arrives as null.
        /// </summary>
        [DispId(230)] // 0x000000E6
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)]
        Object getOwnedForms();
        [DispId(231)] // 0x000000E7
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)]
        Object pointToScreen([In][MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)] Object p);
        /// <summary>
        /// pargs is optional and passed by reference. performLayout() with no argument sends the
        /// missing-argument VARIANT.
        /// </summary>
        [DispId(232)] // 0x000000E8
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)]
        Object performLayout([In][Out][Optional][MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)] ref Object pargs);
        [DispId(233)] // 0x000000E9
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)]
        Object rectToScreen([In][MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)] Object r);
        [DispId(234)] // 0x000000EA
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)]
        Object getPalette();
        [DispId(235)] // 0x000000EB
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        bool getCreated();
        [DispId(236)] // 0x000000EC
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)]
        Object getContainer();
        /// <summary>
        /// The site is passed as an IDispatch pointer, and getComponentSite returns it as a
        /// wrapper. The two wrappers need not be the same managed object.
        /// </summary>
        [DispId(237)] // 0x000000ED
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void setComponentSite([In][MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)] Object site);
        [TypeLibFunc((System.Int16) (64))] // 0x0040
        [DispId(238)] // 0x000000EE
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        bool getAutoScale();
        [DispId(239)] // 0x000000EF
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)]
        Object getBrush();
        /// <summary>
        /// Both coordinates are plain 32-bit ints passed by value, so nothing is written back,
        /// unlike setDesktopLocation.
        /// </summary>
        [DispId(240)] // 0x000000F0
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void setLocation([In] int x,[In] int y);
        [DispId(241)] // 0x000000F1
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)]
        Object getClass();
        [DispId(242)] // 0x000000F2
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        bool getModal();
        [DispId(243)] // 0x000000F3
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        bool getTopLevel();
        [DispId(244)] // 0x000000F4
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)]
        Object getOwner();
        [DispId(245)] // 0x000000F5
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        int getRight();
        [TypeLibFunc((System.Int16) (64))] // 0x0040
        [DispId(246)] // 0x000000F6
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        bool shouldPersistFont();
        [DispId(247)] // 0x000000F7
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        int getWidth();
        [TypeLibFunc((System.Int16) (64))] // 0x0040
        [DispId(248)] // 0x000000F8
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void setTopMost([In] bool val);
        [TypeLibFunc((System.Int16) (64))] // 0x0040
        [DispId(249)] // 0x000000F9
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void setIcon([In][MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)] Object Parameter0);
        [DispId(250)] // 0x000000FA
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void setLeft([In] int val);
        [TypeLibFunc((System.Int16) (64))] // 0x0040
        [DispId(251)] // 0x000000FB
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void setMenu([In][MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)] Object val);
        [DispId(252)] // 0x000000FC
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void setName([In][MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string val);
        /// <summary>
        /// width and height are positional ints, and swapping them still compiles.
        /// </summary>
        [DispId(253)] // 0x000000FD
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void setSize([In] int width,[In] int height);
        /// <summary>
        /// The object to remove is passed as an IDispatch pointer. Matching it against what add
        /// received happens on the component.
        /// </summary>
        [DispId(254)] // 0x000000FE
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void remove([In][MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)] Object value);
        [TypeLibFunc((System.Int16) (64))] // 0x0040
        [DispId(255)] // 0x000000FF
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        bool getMinimizeBox();
        [DispId(256)] // 0x00000100
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void notifyAll();
        [DispId(257)] // 0x00000101
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void componentChanged();
        /// <summary>
        /// Like setControls, this takes the value as a VARIANT by value, so a managed array is sent
        /// as a SAFEARRAY and nothing is written back.
        /// </summary>
        [DispId(258)] // 0x00000102
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void setNewControls([In][MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)] Object val);
        [DispId(259)] // 0x00000103
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void select();
        [DispId(260)] // 0x00000104
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void setTop([In] int val);
        /// <summary>
        /// If the component lives in a single-threaded apartment, COM marshals calls from other
        /// apartments to its thread. The bool returned here is the component's own answer and is
        /// separate from that marshalling.
        /// </summary>
        [DispId(261)] // 0x00000105
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        bool getInvokeRequired();
        [DispId(262)] // 0x00000106
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void setTopLevel([In] bool val);
        [DispId(263)] // 0x00000107
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void setHeight([In] int val);
        /// <summary>
        /// ownerArg is optional and passed by reference. showDialog() with no argument sends the
        /// missing-argument VARIANT, and the returned VARIANT must be type-checked before use.
        /// </summary>
        [DispId(264)] // 0x00000108
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)]
        Object showDialog([In][Out][Optional][MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)] ref Object ownerArg);
        /// <summary>
        /// value is a raw int whose meaning is set by the component. The int is sent unchanged.
        /// </summary>
        [DispId(265)] // 0x00000109
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void layoutMDI([In] int value);
        [TypeLibFunc((System.Int16) (64))] // 0x0040
        [DispId(266)] // 0x0000010A
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        bool getMaximizeBox();
        [DispId(267)] // 0x0000010B
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void removeOnCreateHandle([In][MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)] Object dh);
        [TypeLibFunc((System.Int16) (64))] // 0x0040
        [DispId(268)] // 0x0000010C
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void setMinimizeBox([In] bool val);
        [DispId(269)] // 0x0000010D
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void update();
        [TypeLibFunc((System.Int16) (64))] // 0x0040
        [DispId(270)] // 0x0000010E
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void setAutoScroll([In] bool val);
        [DispId(271)] // 0x0000010F
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void removeOnDispose([In][MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)] Object Parameter0);
        /// <summary>
        /// The count is read in its own call, so a loop over getControl with indexes 0 to count - 1
        /// can see a different count if controls change in between.
        /// </summary>
        [DispId(272)] // 0x00000110
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        int getControlCount();
        [DispId(273)] // 0x00000111
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)]
        Object getComponentSite();
        [DispId(274)] // 0x00000112
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        int getControlIndex();
        [TypeLibFunc((System.Int16) (64))] // 0x0040
        [DispId(275)] // 0x00000113
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void setCancelButton([In][MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)] Object val);
        [DispId(276)] // 0x00000114
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)]
        Object getDesktopLocation();
        [TypeLibFunc((System.Int16) (64))] // 0x0040
        [DispId(277)] // 0x00000115
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void setAcceptButton([In][MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)] Object val);
        [TypeLibFunc((System.Int16) (64))] // 0x0040
        [DispId(278)] // 0x00000116
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void resetFont();
        [TypeLibFunc((System.Int16) (64))] // 0x0040
        [DispId(279)] // 0x00000117
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void setMaximizeBox([In] bool val);
        [TypeLibFunc((System.Int16) (64))] // 0x0040
        [DispId(280)] // 0x00000118
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void setStartPosition([In] int val);
        [TypeLibFunc((System.Int16) (64))] // 0x0040
        [DispId(281)] // 0x00000119
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        bool getTopMost();
        [TypeLibFunc((System.Int16) (64))] // 0x0040
        [DispId(282)] // 0x0000011A
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void setHelpButton([In] bool val);
        [DispId(283)] // 0x0000011B
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        bool canFocus();
        [TypeLibFunc((System.Int16) (64))] // 0x0040
        [DispId(284)] // 0x0000011C
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void setAutoScrollPosition([In][MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)] Object val);
        [TypeLibFunc((System.Int16) (64))] // 0x0040
        [DispId(285)] // 0x0000011D
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void resetBackColor();
        [TypeLibFunc((System.Int16) (64))] // 0x0040
        [DispId(286)] // 0x0000011E
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        int getPaletteMode();
        [DispId(287)] // 0x0000011F
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        bool getDisposing();
        /// <summary>
        /// dispose acts on the component. The managed wrapper and its COM reference stay until the
        /// runtime releases them or Marshal.ReleaseComObject is called.
        /// </summary>
        [DispId(288)] // 0x00000120
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void dispose();
        [DispId(289)] // 0x00000121
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void addOnDispose([In][MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)] Object dh);
        /// <summary>
        /// Takes no arguments and returns nothing. getCreated and getHandleCreated are the calls
        /// that report state afterwards.
        /// </summary>
        [DispId(290)] // 0x00000122
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void createControl();
        [TypeLibFunc((System.Int16) (64))] // 0x0040
        [DispId(291)] // 0x00000123
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        bool getAutoScroll();
        /// <summary>
        /// The capture flag is a plain bool here, and getCapture reads it back in a separate
        /// dispatch call.
        /// </summary>
        [DispId(292)] // 0x00000124
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void setCapture([In] bool val);
        [DispId(293)] // 0x00000125
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void removeOnDestroyHandle([In][MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)] Object dh);
        /// <summary>
        /// bringToFront is the last member. Like sendToBack, it takes no arguments, and its order
        /// among the other calls is left to the caller.
        /// </summary>
        [DispId(294)] // 0x00000126
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void bringToFront();
    }
}
