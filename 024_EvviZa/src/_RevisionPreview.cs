/*
 * The default dispatch interface of the revision preview control, with the members that
 * RevisionPreviewClass forwards, under the same DispIds. The IID of this interface is nowhere in
 * the sources, so it carries no Guid and no ComImport: casting a COM object to it needs that IID.
 */
namespace EvviZa
{
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    /// <summary>
    /// FDispatchable together with InterfaceIsIDispatch makes every call on this interface
    /// late-bound. The runtime uses no vtable slot; it calls IDispatch::Invoke on the object with
    /// the member's DispId. The order of the members and their C# names have no effect on which
    /// method runs, but changing a DispId sends the call to a different member of the control.
    /// </summary>
    [TypeLibType(TypeLibTypeFlags.FDispatchable), InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    public interface _RevisionPreview
    {
        /// <summary>
        /// With InternalCall there is no managed body, and the runtime supplies the call. The same
        /// MethodImpl pair is repeated on every member below. The argument is marshaled as an
        /// IDispatch pointer, so the object passed has to be one the runtime can hand to COM
        /// through IDispatch.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(100)]
        void @add([MarshalAs(UnmanagedType.IDispatch)][In] object Parameter0);

        /// <summary>
        /// hide takes no arguments and returns nothing, as show does below, so the Invoke call
        /// carries an empty argument list.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(102)]
        void hide();

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(103)]
        void show();

        /// <summary>
        /// Both arguments are VARIANTs passed by reference, and Optional lets a caller mark either
        /// one as absent. In and Out marshal each value to the control and back again after the
        /// call, so the caller's variables may change. The result is a VARIANT, converted to the
        /// matching .NET type.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(105)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object wait([MarshalAs(UnmanagedType.Struct), In, Out, Optional]ref object Parameter0, [MarshalAs(UnmanagedType.Struct), In, Out, Optional]ref object Parameter1);

        /// <summary>
        /// The three integers are passed as 32-bit values in the order given, because dispatch
        /// arguments are matched by position, not by the names Parameter0 to Parameter2. The int
        /// result is the control's return value, converted from its VARIANT.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(106)]
        int sendMessage([In] int Parameter0, [In] int Parameter1, [In] int Parameter2);

        /// <summary>
        /// A bool result arrives as a VARIANT boolean and is converted to true or false. Getters
        /// like this one take no arguments and keep no state on the .NET side, so each read is a
        /// separate call to the control.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(107)]
        bool getRecreatingHandle();

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(108)]
        bool getIsMDIChild();

        /// <summary>
        /// TypeLibFunc with 0x40 is the FHidden flag of TypeLibFuncFlags. It marks the member as
        /// hidden for type-library browsers, which changes only how tools list it, not whether it
        /// can be called through this interface. The same flag recurs on the other hidden getters
        /// and setters below.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [TypeLibFunc((short)0x40)]
        [DispId(109)]
        bool getHelpButton();

        /// <summary>
        /// The int is passed as it is. The interface checks no range, so which values are accepted
        /// is decided by the control alone.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [TypeLibFunc((short)0x40)]
        [DispId(110)]
        void setPaletteMode([In] int Parameter0);

        /// <summary>
        /// setParent, like setMDIParent, setOwner and the other setters that take an object, hands
        /// the control an IDispatch pointer. A managed object passed here reaches the control
        /// through a COM callable wrapper.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(112)]
        void setParent([MarshalAs(UnmanagedType.IDispatch)][In] object Parameter0);

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [TypeLibFunc((short)0x40)]
        [DispId(113)]
        void resetForeColor();

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(114)]
        void close();

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(115)]
        bool focus();

        /// <summary>
        /// A non-null IDispatch result reaches the caller as a runtime callable wrapper typed only
        /// as object. Because the return type is object, its members can be reached only through
        /// late binding, for example with dynamic.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(116)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object createWindowGraphics();

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [TypeLibFunc((short)0x40)]
        [DispId(117)]
        int getStartPosition();

        /// <summary>
        /// Unlike wait, only the second argument is Optional here, so the first must hold a real
        /// value. The returned VARIANT comes back as object, so its runtime type has to be checked
        /// before a cast.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(118)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object scale([MarshalAs(UnmanagedType.Struct), In, Out]ref object Parameter0, [MarshalAs(UnmanagedType.Struct), In, Out, Optional]ref object Parameter1);

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(119)]
        void setMDIParent([MarshalAs(UnmanagedType.IDispatch)][In] object Parameter0);

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(120)]
        int getBottom();

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(121)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object getBounds();

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [TypeLibFunc((short)0x40)]
        [DispId(122)]
        void setPaletteSource([MarshalAs(UnmanagedType.IDispatch)][In] object Parameter0);

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(123)]
        void resumeLayout();

        /// <summary>
        /// The number comes from the control itself through Invoke and is unrelated to GetHashCode
        /// on the .NET wrapper. .NET collections call GetHashCode, so they never see this value.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(124)]
        int hashCode();

        /// <summary>
        /// addOnCreateHandle has a counterpart, removeOnCreateHandle under DispId 264, that takes
        /// the same kind of argument. The pairs addOnDestroyHandle and removeOnDestroyHandle, and
        /// addOnDispose and removeOnDispose, have the same shape.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(125)]
        void addOnCreateHandle([MarshalAs(UnmanagedType.IDispatch)][In] object Parameter0);

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(126)]
        void setRegion([MarshalAs(UnmanagedType.IDispatch)][In] object Parameter0);

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(127)]
        void notifyPaletteChange();

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [TypeLibFunc((short)0x40)]
        [DispId(128)]
        void setControlBox([In] bool Parameter0);

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(130)]
        bool canSelect();

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(131)]
        bool getCapture();

        /// <summary>
        /// The runtime converts the VARIANT result to the matching .NET type, such as a string, a
        /// number, a wrapper or an array, so the caller has to check the runtime type before
        /// casting. setControls, under DispId 151, takes the same kind of value.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(132)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object getControls();

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(133)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object pointToClient([MarshalAs(UnmanagedType.IDispatch)][In] object Parameter0);

        /// <summary>
        /// Although it is named as a setter, this returns a VARIANT, and both arguments are in-out,
        /// so after the call the caller's variables may hold values written by the control. The
        /// second argument may be left out; the first may not.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(134)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object setClientSize([MarshalAs(UnmanagedType.Struct), In, Out]ref object Parameter0, [MarshalAs(UnmanagedType.Struct), In, Out, Optional]ref object Parameter1);

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(135)]
        int getDialogResult();

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(136)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object rectToClient([MarshalAs(UnmanagedType.IDispatch)][In] object Parameter0);

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(137)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object getMDIClient();

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(138)]
        bool getFocused();

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(139)]
        void setBrush([MarshalAs(UnmanagedType.IDispatch)][In] object Parameter0);

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(140)]
        void setActiveControl([MarshalAs(UnmanagedType.IDispatch)][In] object Parameter0);

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [TypeLibFunc((short)0x40)]
        [DispId(141)]
        void setIsMDIContainer([In] bool Parameter0);

        /// <summary>
        /// This takes five positional arguments: one IDispatch followed by four bools. Dispatch
        /// passes arguments by position, so swapping any two of the bools at a call site changes
        /// the call with no compile-time error.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(142)]
        bool selectNextControl([MarshalAs(UnmanagedType.IDispatch)][In] object Parameter0, [In] bool Parameter1, [In] bool Parameter2, [In] bool Parameter3, [In] bool Parameter4);

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(143)]
        void setOwner([MarshalAs(UnmanagedType.IDispatch)][In] object Parameter0);

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [TypeLibFunc((short)0x40)]
        [DispId(144)]
        bool shouldPersistAutoScrollPosition();

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(145)]
        void setWidth([In] int Parameter0);

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [TypeLibFunc((short)0x40)]
        [DispId(146)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object getAutoScrollPosition();

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(148)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object getParentForm();

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [TypeLibFunc((short)0x40)]
        [DispId(149)]
        void setAutoScale([In] bool Parameter0);

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [TypeLibFunc((short)0x40)]
        [DispId(150)]
        bool getControlBox();

        /// <summary>
        /// Here the VARIANT is passed by value and marked In only, so nothing the control does to
        /// it is seen by the caller, unlike the ref VARIANTs of the setters around it.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(151)]
        void setControls([MarshalAs(UnmanagedType.Struct), In]object Parameter0);

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(152)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object setAutoScaleBaseSize([MarshalAs(UnmanagedType.Struct), In, Out]ref object Parameter0);

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(153)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object setAutoScrollMargin([MarshalAs(UnmanagedType.Struct), In, Out]ref object Parameter0, [MarshalAs(UnmanagedType.Struct), In, Out, Optional]ref object Parameter1);

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(154)]
        bool getHandleCreated();

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [TypeLibFunc((short)0x40)]
        [DispId(155)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object getPaletteSource();

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(156)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object getClientRect();

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [TypeLibFunc((short)0x40)]
        [DispId(157)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object getClientSize();

        /// <summary>
        /// This takes four in-out VARIANTs, and only the first is required; setBounds, under DispId
        /// 214, has the same shape. An int boxed into one of these VARIANTs is sent as a 32-bit
        /// integer, and any value the control writes back is visible in the caller's variable
        /// afterwards.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(158)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object setDesktopBounds([MarshalAs(UnmanagedType.Struct), In, Out]ref object Parameter0, [MarshalAs(UnmanagedType.Struct), In, Out, Optional]ref object Parameter1, [MarshalAs(UnmanagedType.Struct), In, Out, Optional]ref object Parameter2, [MarshalAs(UnmanagedType.Struct), In, Out, Optional]ref object Parameter3);

        /// <summary>
        /// The result is a plain 32-bit int converted from the VARIANT the control returns; nothing
        /// here turns it into a handle type.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(159)]
        int getHandle();

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(161)]
        int getHeight();

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(162)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object createGraphics([MarshalAs(UnmanagedType.Struct), In, Out, Optional]ref object Parameter0);

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(163)]
        bool preProcessMessage([MarshalAs(UnmanagedType.IDispatch)][In] object Parameter0);

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(164)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object getTopLevelControl();

        /// <summary>
        /// The BSTR result becomes a .NET string. This call goes into the control under DispId 165
        /// and is separate from ToString on the wrapper object, which does not go through this
        /// member.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(165)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string toString();

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(166)]
        void setControlIndex([In] int Parameter0);

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(167)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object invokeAsync([MarshalAs(UnmanagedType.Struct), In, Out]ref object Parameter0, [MarshalAs(UnmanagedType.Struct), In, Out, Optional]ref object Parameter1);

        /// <summary>
        /// Equality here is decided by the control for the IDispatch it receives. Equals and == on
        /// the wrapper are .NET operations and do not reach this member.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(168)]
        bool equals([MarshalAs(UnmanagedType.IDispatch)][In] object Parameter0);

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(169)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object getMergedMenu();

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(170)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object getActiveControl();

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(171)]
        bool getAcceptsChildren();

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(172)]
        bool getChildOf([MarshalAs(UnmanagedType.IDispatch)][In] object Parameter0);

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [TypeLibFunc((short)0x40)]
        [DispId(173)]
        int getBorderStyle();

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(174)]
        int getTop();

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(175)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object getService([MarshalAs(UnmanagedType.IDispatch)][In] object Parameter0);

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(176)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object getForm();

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [TypeLibFunc((short)0x40)]
        [DispId(177)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object getIcon();

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(178)]
        int getLeft();

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [TypeLibFunc((short)0x40)]
        [DispId(179)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object getMenu();

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(180)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string getName();

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [TypeLibFunc((short)0x40)]
        [DispId(181)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object getCancelButton();

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [TypeLibFunc((short)0x40)]
        [DispId(182)]
        void setShowInTaskbar([In] bool Parameter0);

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [TypeLibFunc((short)0x40)]
        [DispId(183)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object getAcceptButton();

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(184)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object getDesktopBounds();

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [TypeLibFunc((short)0x40)]
        [DispId(186)]
        int getWindowState();

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(187)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object getTabList();

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(189)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object invalidate([MarshalAs(UnmanagedType.Struct), In, Out, Optional]ref object Parameter0);

        /// <summary>
        /// The string argument is marshaled as a BSTR. The result is an IDispatch, so what comes
        /// back is a wrapper typed as object.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(190)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object getResource([MarshalAs(UnmanagedType.BStr), In]string Parameter0);

        /// <summary>
        /// invoke and invokeAsync, at DispId 167, have the same shape: a required in-out VARIANT,
        /// an optional one, and a VARIANT result.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(191)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object invoke([MarshalAs(UnmanagedType.Struct), In, Out]ref object Parameter0, [MarshalAs(UnmanagedType.Struct), In, Out, Optional]ref object Parameter1);

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [TypeLibFunc((short)0x40)]
        [DispId(192)]
        void setBorderStyle([In] int Parameter0);

        /// <summary>
        /// Both strings are sent as BSTRs in this order. The parameters are named only Parameter0
        /// and Parameter1, so position alone tells the control which is which, and swapping them at
        /// a call site compiles but changes the call.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(193)]
        void displayPreview([MarshalAs(UnmanagedType.BStr), In]string Parameter0, [MarshalAs(UnmanagedType.BStr), In]string Parameter1);

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(194)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object getNextControl([MarshalAs(UnmanagedType.IDispatch)][In] object Parameter0, [In] bool Parameter1);

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(195)]
        bool checkCloseDialog();

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(196)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object getActiveMDIChild();

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [TypeLibFunc((short)0x40)]
        [DispId(197)]
        bool getIsMDIContainer();

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(198)]
        void removeOwnedForm([MarshalAs(UnmanagedType.IDispatch)][In] object Parameter0);

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(199)]
        void sendToBack();

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(200)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object getParent();

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [TypeLibFunc((short)0x40)]
        [DispId(201)]
        void setWindowState([In] int Parameter0);

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [TypeLibFunc((short)0x40)]
        [DispId(202)]
        void setKeyPreview([In] bool Parameter0);

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(203)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object setDesktopLocation([MarshalAs(UnmanagedType.Struct), In, Out]ref object Parameter0, [MarshalAs(UnmanagedType.Struct), In, Out, Optional]ref object Parameter1);

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [TypeLibFunc((short)0x40)]
        [DispId(204)]
        bool shouldPersistBackColor();

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(205)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object getDisplayRect();

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [TypeLibFunc((short)0x40)]
        [DispId(206)]
        bool shouldPersistForeColor();

        /// <summary>
        /// One IDispatch and one int go in, and an int comes back. The meaning of both ints is left
        /// to the control, because the interface declares no enum for them.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(207)]
        int doDragDrop([MarshalAs(UnmanagedType.IDispatch)][In] object Parameter0, [In] int Parameter1);

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [TypeLibFunc((short)0x40)]
        [DispId(208)]
        bool getShowInTaskbar();

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(209)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object getMDIParent();

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(210)]
        void addOnDestroyHandle([MarshalAs(UnmanagedType.IDispatch)][In] object Parameter0);

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(211)]
        void suspendLayout();

        /// <summary>
        /// This takes an int index and returns the IDispatch at that position. getControlCount,
        /// under DispId 269, returns a count from the same control, and any checking of the index
        /// is left to the control.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(212)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object getControl([In] int Parameter0);

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(213)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object getRegion();

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(214)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object setBounds([MarshalAs(UnmanagedType.Struct), In, Out]ref object Parameter0, [MarshalAs(UnmanagedType.Struct), In, Out, Optional]ref object Parameter1, [MarshalAs(UnmanagedType.Struct), In, Out, Optional]ref object Parameter2, [MarshalAs(UnmanagedType.Struct), In, Out, Optional]ref object Parameter3);

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(215)]
        void addOwnedForm([MarshalAs(UnmanagedType.IDispatch)][In] object Parameter0);

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [TypeLibFunc((short)0x40)]
        [DispId(216)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object getAutoScaleBaseSize();

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [TypeLibFunc((short)0x40)]
        [DispId(217)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object getAutoScrollMargin();

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(218)]
        bool getIsMenuBarContainer();

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(219)]
        void notify();

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(220)]
        void setDialogResult([In] int Parameter0);

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(221)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object getChildAtPoint([MarshalAs(UnmanagedType.IDispatch)][In] object Parameter0);

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(222)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object getMDIChildren();

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(223)]
        bool getDesignMode();

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(225)]
        bool contains([MarshalAs(UnmanagedType.IDispatch)][In] object Parameter0);

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [TypeLibFunc((short)0x40)]
        [DispId(226)]
        bool getKeyPreview();

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(227)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object getOwnedForms();

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(228)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object pointToScreen([MarshalAs(UnmanagedType.IDispatch)][In] object Parameter0);

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(229)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object performLayout([MarshalAs(UnmanagedType.Struct), In, Out, Optional]ref object Parameter0);

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(230)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object rectToScreen([MarshalAs(UnmanagedType.IDispatch)][In] object Parameter0);

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(231)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object getPalette();

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(232)]
        bool getCreated();

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(233)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object getContainer();

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(234)]
        void setComponentSite([MarshalAs(UnmanagedType.IDispatch)][In] object Parameter0);

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [TypeLibFunc((short)0x40)]
        [DispId(235)]
        bool getAutoScale();

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(236)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object getBrush();

        /// <summary>
        /// Two ints are passed by value. setSize, under DispId 250, has the same shape, and in both
        /// the only thing that tells the two values apart is their position.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(237)]
        void setLocation([In] int Parameter0, [In] int Parameter1);

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(238)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object getClass();

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(239)]
        bool getModal();

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(240)]
        bool getTopLevel();

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(241)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object getOwner();

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(242)]
        int getRight();

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [TypeLibFunc((short)0x40)]
        [DispId(243)]
        bool shouldPersistFont();

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(244)]
        int getWidth();

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [TypeLibFunc((short)0x40)]
        [DispId(245)]
        void setTopMost([In] bool Parameter0);

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [TypeLibFunc((short)0x40)]
        [DispId(246)]
        void setIcon([MarshalAs(UnmanagedType.IDispatch)][In] object Parameter0);

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(247)]
        void setLeft([In] int Parameter0);

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [TypeLibFunc((short)0x40)]
        [DispId(248)]
        void setMenu([MarshalAs(UnmanagedType.IDispatch)][In] object Parameter0);

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(249)]
        void setName([MarshalAs(UnmanagedType.BStr), In]string Parameter0);

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(250)]
        void setSize([In] int Parameter0, [In] int Parameter1);

        /// <summary>
        /// The @ prefix only escapes the identifier for C#, as it does on add. The dispatch call
        /// uses DispId 251, so how the name is spelled has no effect on the call.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(251)]
        void @remove([MarshalAs(UnmanagedType.IDispatch)][In] object Parameter0);

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [TypeLibFunc((short)0x40)]
        [DispId(252)]
        bool getMinimizeBox();

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(253)]
        void notifyAll();

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(254)]
        void componentChanged();

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(255)]
        void setNewControls([MarshalAs(UnmanagedType.Struct), In]object Parameter0);

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(256)]
        void select();

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(257)]
        void setTop([In] int Parameter0);

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(258)]
        bool getInvokeRequired();

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(259)]
        void setTopLevel([In] bool Parameter0);

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(260)]
        void setHeight([In] int Parameter0);

        /// <summary>
        /// The one argument is optional and in-out, and the result is a VARIANT, so the caller
        /// checks its runtime type before using it.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(261)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object showDialog([MarshalAs(UnmanagedType.Struct), In, Out, Optional]ref object Parameter0);

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(262)]
        void layoutMDI([In] int Parameter0);

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [TypeLibFunc((short)0x40)]
        [DispId(263)]
        bool getMaximizeBox();

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(264)]
        void removeOnCreateHandle([MarshalAs(UnmanagedType.IDispatch)][In] object Parameter0);

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [TypeLibFunc((short)0x40)]
        [DispId(265)]
        void setMinimizeBox([In] bool Parameter0);

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(266)]
        void update();

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [TypeLibFunc((short)0x40)]
        [DispId(267)]
        void setAutoScroll([In] bool Parameter0);

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(268)]
        void removeOnDispose([MarshalAs(UnmanagedType.IDispatch)][In] object Parameter0);

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(269)]
        int getControlCount();

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(270)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object getComponentSite();

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(271)]
        int getControlIndex();

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [TypeLibFunc((short)0x40)]
        [DispId(272)]
        void setCancelButton([MarshalAs(UnmanagedType.IDispatch)][In] object Parameter0);

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(273)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object getDesktopLocation();

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [TypeLibFunc((short)0x40)]
        [DispId(274)]
        void setAcceptButton([MarshalAs(UnmanagedType.IDispatch)][In] object Parameter0);

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [TypeLibFunc((short)0x40)]
        [DispId(275)]
        void resetFont();

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [TypeLibFunc((short)0x40)]
        [DispId(276)]
        void setMaximizeBox([In] bool Parameter0);

        /// <summary>
        /// The int is passed unchecked to the control. getStartPosition, under DispId 117, is the
        /// hidden getter that goes with this hidden setter.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [TypeLibFunc((short)0x40)]
        [DispId(277)]
        void setStartPosition([In] int Parameter0);

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [TypeLibFunc((short)0x40)]
        [DispId(278)]
        bool getTopMost();

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [TypeLibFunc((short)0x40)]
        [DispId(279)]
        void setHelpButton([In] bool Parameter0);

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(280)]
        bool canFocus();

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [TypeLibFunc((short)0x40)]
        [DispId(281)]
        void setAutoScrollPosition([MarshalAs(UnmanagedType.IDispatch)][In] object Parameter0);

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [TypeLibFunc((short)0x40)]
        [DispId(282)]
        void resetBackColor();

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [TypeLibFunc((short)0x40)]
        [DispId(283)]
        int getPaletteMode();

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(284)]
        bool getDisposing();

        /// <summary>
        /// Invoking dispose runs the control's own dispose member. It does not release the .NET
        /// wrapper's COM reference, which stays held until Marshal.ReleaseComObject is called on
        /// the wrapper or the wrapper is collected.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(285)]
        void dispose();

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(286)]
        void addOnDispose([MarshalAs(UnmanagedType.IDispatch)][In] object Parameter0);

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(287)]
        void createControl();

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [TypeLibFunc((short)0x40)]
        [DispId(288)]
        bool getAutoScroll();

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(289)]
        void setCapture([In] bool Parameter0);

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(290)]
        void removeOnDestroyHandle([MarshalAs(UnmanagedType.IDispatch)][In] object Parameter0);

        /// <summary>
        /// bringToFront takes no arguments and returns nothing, like sendToBack under DispId 199.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(291)]
        void bringToFront();
    }
}
