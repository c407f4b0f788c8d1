/*
 * Gives managed code typed, late-bound access to a COM component that is reached only through
 * IDispatch. There is no managed implementation: a COM object obtained elsewhere is cast to
 * _CboContainer. The runtime then turns each member call into one IDispatch::Invoke carrying that
 * member's DispId, so the DispId decides which operation the component runs, not the member's name
 * or position. Arguments and results travel as VARIANTs: int as VT_I4, bool as VT_BOOL, string as
 * BSTR, IDispatch-marked objects as interface pointers and Struct-marked objects as whole
 * VARIANTs. Nothing is stored on the managed side; every getter asks the component afresh and
 * every setter reaches it at once.
 */
namespace EvviZa
{
    using System;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    /// <summary>
    /// Dispatch 接口 _CboContainer 的 COM TypeLib 导入包装类。
    /// </summary>
    [Guid("8BBF4B1E-75A7-482C-9E0E-F330276DEF5C"), InterfaceType(ComInterfaceType.InterfaceIsIDispatch), TypeLibType(TypeLibTypeFlags.FDispatchable), ComImport]
    public interface _CboContainer
    {
        /// <summary>
        /// Because the parameter is marshaled as IDispatch, the argument must be an object the
        /// runtime can hand over as a dispatch pointer, such as one returned by another member of
        /// this interface. The managed side runs no check before the Invoke on DispId 100.
        /// </summary>
        [DispId(100), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void add([MarshalAs(UnmanagedType.IDispatch), In] object Parameter0);
        /// <summary>
        /// With no arguments and no result, this is a bare Invoke on DispId 102. Renaming the
        /// method would not change what runs, but changing the DispId would.
        /// </summary>
        [DispId(102), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void hide();
        /// <summary>
        /// show at DispId 103 is a separate call from hide, and the interface keeps no visible flag
        /// of its own. Whether the component is currently shown can only be learned by asking the
        /// component.
        /// </summary>
        [DispId(103), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void show();
        /// <summary>
        /// Both VARIANT parameters are optional and passed by reference. For COM interfaces, C#
        /// lets callers drop the ref keyword and leave either argument out; an omitted one is sent
        /// as Type.Missing, a VT_ERROR VARIANT that marks it as not supplied. With ref dropped, the
        /// compiler passes a temporary, so any value the component writes back is lost; pass a
        /// variable with ref to see it.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(105)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object wait([MarshalAs(UnmanagedType.Struct), Optional, In, Out] ref object Parameter0, [MarshalAs(UnmanagedType.Struct), In, Optional, Out] ref object Parameter1);
        /// <summary>
        /// The three ints go out as VT_I4 in declared order and the result returns as VT_I4; the
        /// interface gives them no meaning. For example, sendMessage(1, 2, 3) is one Invoke on
        /// DispId 106, and the component receives 1, 2 and 3 in that order.
        /// </summary>
        [DispId(106), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        int sendMessage([In] int Parameter0, [In] int Parameter1, [In] int Parameter2);
        /// <summary>
        /// The VARIANT_BOOL result is converted to a .NET bool. Nothing is cached, so two calls in
        /// a row may disagree if the component changed in between.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(107)]
        bool getRecreatingHandle();
        [DispId(108), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        bool getIsMDIChild();
        /// <summary>
        /// TypeLibFunc 0x40 is TypeLibFuncFlags.FHidden, which only hides the member from
        /// type-library browsers. It does not change how the call is dispatched, so hidden members
        /// like this one are called like any other.
        /// </summary>
        [TypeLibFunc((short) 0x40), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(109)]
        bool getHelpButton();
        /// <summary>
        /// The int is forwarded as VT_I4 without any check, so which values are valid is decided by
        /// the component alone.
        /// </summary>
        [TypeLibFunc((short) 0x40), DispId(110), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void setPaletteMode([In] int Parameter0);
        /// <summary>
        /// setParent, setMDIParent (DispId 119) and setOwner (DispId 143) each take a dispatch
        /// pointer. Passing null sends a null interface pointer, and what that means is up to the
        /// component.
        /// </summary>
        [DispId(112), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void setParent([MarshalAs(UnmanagedType.IDispatch), In] object Parameter0);
        [TypeLibFunc((short) 0x40), DispId(113), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void resetForeColor();
        /// <summary>
        /// close takes and returns nothing. It has a different DispId from dispose (284), so
        /// calling one never calls the other on the managed side.
        /// </summary>
        [DispId(114), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void close();
        /// <summary>
        /// The bool result is the component's own answer. A false return is an ordinary value, not
        /// an error, and is not turned into an exception.
        /// </summary>
        [DispId(115), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        bool focus();
        /// <summary>
        /// The result is returned as IDispatch, so the caller gets another late-bound COM object
        /// whose members are not described here. Using it needs dynamic or another ComImport
        /// interface.
        /// </summary>
        [DispId(116), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object createWindowGraphics();
        [DispId(117), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), TypeLibFunc((short) 0x40)]
        int getStartPosition();
        /// <summary>
        /// The first VARIANT is required and the second optional, both by reference. A call such as
        /// scale(ref a) with the second argument left out sends a as the only supplied argument and
        /// Type.Missing for the other.
        /// </summary>
        [DispId(118), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object scale([In, Out, MarshalAs(UnmanagedType.Struct)] ref object Parameter0, [In, MarshalAs(UnmanagedType.Struct), Out, Optional] ref object Parameter1);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(119)]
        void setMDIParent([MarshalAs(UnmanagedType.IDispatch), In] object Parameter0);
        /// <summary>
        /// getLeft, getTop, getRight, getBottom, getWidth and getHeight each cost a separate Invoke
        /// and are not read together. A move between two of these calls can pair an old edge with a
        /// new one.
        /// </summary>
        [DispId(120), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        int getBottom();
        /// <summary>
        /// The result is a COM object reached through IDispatch, not a System.Drawing type, so
        /// anything inside it must be read late-bound.
        /// </summary>
        [DispId(121), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object getBounds();
        [TypeLibFunc((short) 0x40), DispId(122), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void setPaletteSource([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        /// <summary>
        /// resumeLayout (DispId 123) and suspendLayout (DispId 210) are separate calls with no
        /// managed counter between them. Any balancing of the two is left to the caller and the
        /// component.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(123)]
        void resumeLayout();
        /// <summary>
        /// hashCode and equals (DispId 168) differ from GetHashCode and Equals only by case, and C#
        /// treats them as unrelated members. Calling the Object members on this reference works on
        /// the runtime's proxy and never reaches the component.
        /// </summary>
        [DispId(124), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        int hashCode();
        /// <summary>
        /// The handler object goes over as a dispatch pointer, and nothing is recorded on the
        /// managed side. Which object later counts as the same one for removeOnCreateHandle (DispId
        /// 263) is decided by the component.
        /// </summary>
        [DispId(125), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void addOnCreateHandle([MarshalAs(UnmanagedType.IDispatch), In] object Parameter0);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(126)]
        void setRegion([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        [DispId(127), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void notifyPaletteChange();
        /// <summary>
        /// bool arguments go as VARIANT_BOOL, so true arrives as -1 and false as 0. Callers pass
        /// ordinary .NET bools and the runtime converts them.
        /// </summary>
        [DispId(128), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), TypeLibFunc((short) 0x40)]
        void setControlBox([In] bool Parameter0);
        /// <summary>
        /// canSelect and canFocus (DispId 279) are independent queries; nothing here ties one
        /// result to the other.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(130)]
        bool canSelect();
        [DispId(131), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        bool getCapture();
        /// <summary>
        /// The result is a VARIANT whose managed type follows whatever the component puts in it;
        /// for example, a SAFEARRAY of VARIANTs surfaces as object[]. Callers should test the type
        /// before casting, and the same holds for getTabList, getMDIChildren and getOwnedForms.
        /// </summary>
        [DispId(132), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object getControls();
        /// <summary>
        /// The argument and the result are both marshaled as dispatch pointers, so both are COM
        /// objects rather than managed structs. The same holds for pointToScreen, rectToClient and
        /// rectToScreen.
        /// </summary>
        [DispId(133), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object pointToClient([MarshalAs(UnmanagedType.IDispatch), In] object Parameter0);
        /// <summary>
        /// As with scale, the first VARIANT is required and the second optional. Both are In and
        /// Out, so a value the component stores into either is copied back to the caller's variable
        /// only when that variable was passed with ref.
        /// </summary>
        [DispId(134), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object setClientSize([MarshalAs(UnmanagedType.Struct), In, Out] ref object Parameter0, [MarshalAs(UnmanagedType.Struct), In, Out, Optional] ref object Parameter1);
        /// <summary>
        /// The dialog result is a raw int with no enum attached. setDialogResult at DispId 219
        /// sends one the other way, and the meaning of each code lives in the component.
        /// </summary>
        [DispId(135), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        int getDialogResult();
        [DispId(136), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object rectToClient([MarshalAs(UnmanagedType.IDispatch), In] object Parameter0);
        [DispId(137), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object getMDIClient();
        /// <summary>
        /// The component evaluates each getter at call time, and this interface declares no change
        /// notification. A caller that needs a current value must call again.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(138)]
        bool getFocused();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(139)]
        void setBrush([MarshalAs(UnmanagedType.IDispatch), In] object Parameter0);
        [DispId(140), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void setActiveControl([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        [TypeLibFunc((short) 0x40), DispId(141), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void setIsMDIContainer([In] bool Parameter0);
        /// <summary>
        /// The first argument is a dispatch pointer, followed by four VARIANT_BOOLs in declared
        /// order. Swapping two of the bool arguments still compiles, so their order is easy to get
        /// wrong without the compiler noticing.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(142)]
        bool selectNextControl([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In] bool Parameter1, [In] bool Parameter2, [In] bool Parameter3, [In] bool Parameter4);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(143)]
        void setOwner([MarshalAs(UnmanagedType.IDispatch), In] object Parameter0);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(144), TypeLibFunc((short) 0x40)]
        bool shouldPersistAutoScrollPosition();
        /// <summary>
        /// setWidth, setHeight (DispId 259), setLeft (DispId 246) and setTop (DispId 256) each make
        /// their own Invoke. Changing both width and height this way takes two round trips, while
        /// setSize (DispId 249) sends both values in one.
        /// </summary>
        [DispId(145), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void setWidth([In] int Parameter0);
        [DispId(146), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), TypeLibFunc((short) 0x40)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object getAutoScrollPosition();
        /// <summary>
        /// getParentForm, getForm, getTopLevelControl and similar getters return dispatch pointers.
        /// A null pointer from the component arrives as null, so callers should check before using
        /// the result.
        /// </summary>
        [DispId(148), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object getParentForm();
        [TypeLibFunc((short) 0x40), DispId(149), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void setAutoScale([In] bool Parameter0);
        [DispId(150), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), TypeLibFunc((short) 0x40)]
        bool getControlBox();
        /// <summary>
        /// Unlike most setters, this one takes a whole VARIANT by value, so any value the runtime
        /// can marshal, arrays included, passes the compiler. setNewControls at DispId 254 is
        /// declared the same way.
        /// </summary>
        [DispId(151), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void setControls([In, MarshalAs(UnmanagedType.Struct)] object Parameter0);
        /// <summary>
        /// The single VARIANT is required and passed by reference. From C# it can be given without
        /// ref, but it cannot be left out.
        /// </summary>
        [DispId(152), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object setAutoScaleBaseSize([MarshalAs(UnmanagedType.Struct), In, Out] ref object Parameter0);
        [DispId(153), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object setAutoScrollMargin([In, MarshalAs(UnmanagedType.Struct), Out] ref object Parameter0, [In, Out, MarshalAs(UnmanagedType.Struct), Optional] ref object Parameter1);
        /// <summary>
        /// The value is read fresh from the component. getCreated at DispId 231 is a different
        /// call, and nothing on the managed side derives one result from the other.
        /// </summary>
        [DispId(154), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        bool getHandleCreated();
        [TypeLibFunc((short) 0x40), DispId(155), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object getPaletteSource();
        [DispId(156), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object getClientRect();
        [TypeLibFunc((short) 0x40), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(157)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object getClientSize();
        /// <summary>
        /// setDesktopBounds and setBounds (DispId 213) take four VARIANTs by reference, with only
        /// the first required. setBounds(ref x) with the rest left out sends Type.Missing for the
        /// other three, so the component sees one supplied argument and three omitted ones.
        /// </summary>
        [DispId(158), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object setDesktopBounds([In, MarshalAs(UnmanagedType.Struct), Out] ref object Parameter0, [In, MarshalAs(UnmanagedType.Struct), Out, Optional] ref object Parameter1, [MarshalAs(UnmanagedType.Struct), Optional, Out, In] ref object Parameter2, [Optional, MarshalAs(UnmanagedType.Struct), Out, In] ref object Parameter3);
        /// <summary>
        /// The handle comes back as a 32-bit int exactly as the component returns it; the interface
        /// applies no conversion.
        /// </summary>
        [DispId(159), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        int getHandle();
        [DispId(161), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        int getHeight();
        /// <summary>
        /// createGraphics takes one optional VARIANT and returns a VARIANT. createWindowGraphics
        /// (DispId 116) takes nothing and returns a dispatch pointer, and the two are separate
        /// operations on the component.
        /// </summary>
        [DispId(162), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object createGraphics([In, Out, Optional, MarshalAs(UnmanagedType.Struct)] ref object Parameter0);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(163)]
        bool preProcessMessage([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        [DispId(164), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object getTopLevelControl();
        /// <summary>
        /// The BSTR result is copied into a managed string. toString differs from Object.ToString
        /// only by case, so the two are unrelated members.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(165)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string toString();
        /// <summary>
        /// The index is forwarded as VT_I4 without a range check. getControlIndex at DispId 270 is
        /// a separate read.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(166)]
        void setControlIndex([In] int Parameter0);
        /// <summary>
        /// invokeAsync and invoke (DispId 191) share one shape: a required VARIANT and an optional
        /// one, both by reference. What either call does with them is the component's concern.
        /// </summary>
        [DispId(167), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object invokeAsync([In, Out, MarshalAs(UnmanagedType.Struct)] ref object Parameter0, [In, Out, Optional, MarshalAs(UnmanagedType.Struct)] ref object Parameter1);
        /// <summary>
        /// The comparison runs in the component on the dispatch pointer it receives. Managed
        /// reference equality of two interface variables is a separate check that never reaches
        /// DispId 168.
        /// </summary>
        [DispId(168), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        bool equals([MarshalAs(UnmanagedType.IDispatch), In] object Parameter0);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(169)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object getMergedMenu();
        /// <summary>
        /// The result is a dispatch pointer or null; the type of the returned object is not
        /// described here.
        /// </summary>
        [DispId(170), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object getActiveControl();
        [DispId(171), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        bool getAcceptsChildren();
        /// <summary>
        /// getChildOf and contains (DispId 224) both take a dispatch pointer and return the
        /// component's bool. Passing an object the component did not create still compiles.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(172)]
        bool getChildOf([MarshalAs(UnmanagedType.IDispatch), In] object Parameter0);
        /// <summary>
        /// Hidden int getters such as getBorderStyle, getStartPosition and getWindowState return
        /// raw codes. The interface attaches no enum, so valid values come only from the component.
        /// </summary>
        [TypeLibFunc((short) 0x40), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(173)]
        int getBorderStyle();
        [DispId(174), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        int getTop();
        /// <summary>
        /// getService takes and returns dispatch pointers. If the component has nothing to return,
        /// the null pointer arrives as null.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(175)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object getService([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(176)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object getForm();
        [DispId(177), TypeLibFunc((short) 0x40), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object getIcon();
        [DispId(178), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        int getLeft();
        [TypeLibFunc((short) 0x40), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(179)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object getMenu();
        /// <summary>
        /// getName and setName (DispId 248) carry strings as BSTR, and a null C# string is sent as
        /// a null BSTR.
        /// </summary>
        [DispId(180), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string getName();
        [DispId(181), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), TypeLibFunc((short) 0x40)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object getCancelButton();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), TypeLibFunc((short) 0x40), DispId(182)]
        void setShowInTaskbar([In] bool Parameter0);
        [DispId(183), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), TypeLibFunc((short) 0x40)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object getAcceptButton();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(184)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object getDesktopBounds();
        [TypeLibFunc((short) 0x40), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(186)]
        int getWindowState();
        [DispId(187), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object getTabList();
        /// <summary>
        /// The single VARIANT is optional and by reference, so invalidate() with no argument sends
        /// Type.Missing. performLayout (DispId 228) and showDialog (DispId 260) follow the same
        /// single-optional pattern.
        /// </summary>
        [DispId(189), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object invalidate([MarshalAs(UnmanagedType.Struct), Optional, Out, In] ref object Parameter0);
        /// <summary>
        /// The name goes as a BSTR and the result comes back as a dispatch pointer. The managed
        /// side does no lookup of its own.
        /// </summary>
        [DispId(190), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object getResource([MarshalAs(UnmanagedType.BStr), In] string Parameter0);
        /// <summary>
        /// Here the first VARIANT is required. A value the component writes into either parameter
        /// returns to the caller only when a variable is passed with ref.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(191)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object invoke([MarshalAs(UnmanagedType.Struct), In, Out] ref object Parameter0, [In, Out, Optional, MarshalAs(UnmanagedType.Struct)] ref object Parameter1);
        [DispId(192), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), TypeLibFunc((short) 0x40)]
        void setBorderStyle([In] int Parameter0);
        /// <summary>
        /// The control goes in as a dispatch pointer with a bool after it. The result is another
        /// dispatch pointer or null.
        /// </summary>
        [DispId(193), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object getNextControl([MarshalAs(UnmanagedType.IDispatch), In] object Parameter0, [In] bool Parameter1);
        [DispId(194), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        bool checkCloseDialog();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(195)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object getActiveMDIChild();
        [TypeLibFunc((short) 0x40), DispId(196), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        bool getIsMDIContainer();
        /// <summary>
        /// removeOwnedForm and addOwnedForm (DispId 214) are separate calls, and no list of owned
        /// objects is kept on the managed side. getOwnedForms (DispId 226) asks the component each
        /// time.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(197)]
        void removeOwnedForm([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        [DispId(198), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void sendToBack();
        [DispId(199), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object getParent();
        [TypeLibFunc((short) 0x40), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(200)]
        void setWindowState([In] int Parameter0);
        [DispId(201), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), TypeLibFunc((short) 0x40)]
        void setKeyPreview([In] bool Parameter0);
        /// <summary>
        /// setDesktopLocation and setDesktopBounds return a VARIANT in addition to their
        /// by-reference parameters, so the component can send a value back in either place.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(202)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object setDesktopLocation([MarshalAs(UnmanagedType.Struct), In, Out] ref object Parameter0, [In, Optional, MarshalAs(UnmanagedType.Struct), Out] ref object Parameter1);
        [TypeLibFunc((short) 0x40), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(203)]
        bool shouldPersistBackColor();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(204)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object getDisplayRect();
        [TypeLibFunc((short) 0x40), DispId(205), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        bool shouldPersistForeColor();
        /// <summary>
        /// The object goes as a dispatch pointer and the int as VT_I4. The int result is whatever
        /// code the component returns.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(206)]
        int doDragDrop([MarshalAs(UnmanagedType.IDispatch), In] object Parameter0, [In] int Parameter1);
        [TypeLibFunc((short) 0x40), DispId(207), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        bool getShowInTaskbar();
        [DispId(208), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object getMDIParent();
        [DispId(209), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void addOnDestroyHandle([MarshalAs(UnmanagedType.IDispatch), In] object Parameter0);
        [DispId(210), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void suspendLayout();
        /// <summary>
        /// The index goes as VT_I4 with no bounds check on the managed side. An index the component
        /// rejects fails only inside the Invoke.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(211)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object getControl([In] int Parameter0);
        [DispId(212), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object getRegion();
        [DispId(213), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object setBounds([MarshalAs(UnmanagedType.Struct), In, Out] ref object Parameter0, [Out, MarshalAs(UnmanagedType.Struct), Optional, In] ref object Parameter1, [In, Optional, MarshalAs(UnmanagedType.Struct), Out] ref object Parameter2, [MarshalAs(UnmanagedType.Struct), Optional, Out, In] ref object Parameter3);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(214)]
        void addOwnedForm([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), TypeLibFunc((short) 0x40), DispId(215)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object getAutoScaleBaseSize();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), TypeLibFunc((short) 0x40), DispId(216)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object getAutoScrollMargin();
        [DispId(217), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        bool getIsMenuBarContainer();
        /// <summary>
        /// notify and notifyAll (DispId 252) take no arguments and return nothing. They are
        /// ordinary dispatch calls, with no managed lock or wait behind them.
        /// </summary>
        [DispId(218), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void notify();
        [DispId(219), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void setDialogResult([In] int Parameter0);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(220)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object getChildAtPoint([MarshalAs(UnmanagedType.IDispatch), In] object Parameter0);
        [DispId(221), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object getMDIChildren();
        [DispId(222), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        bool getDesignMode();
        [DispId(224), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        bool contains([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        [TypeLibFunc((short) 0x40), DispId(225), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        bool getKeyPreview();
        [DispId(226), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object getOwnedForms();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(227)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object pointToScreen([MarshalAs(UnmanagedType.IDispatch), In] object Parameter0);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(228)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object performLayout([MarshalAs(UnmanagedType.Struct), Optional, In, Out] ref object Parameter0);
        [DispId(229), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object rectToScreen([MarshalAs(UnmanagedType.IDispatch), In] object Parameter0);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(230)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object getPalette();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(231)]
        bool getCreated();
        [DispId(232), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object getContainer();
        [DispId(233), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void setComponentSite([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        [DispId(234), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), TypeLibFunc((short) 0x40)]
        bool getAutoScale();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(235)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object getBrush();
        /// <summary>
        /// setLocation(10, 20) sends 10 and 20 as two VT_I4 arguments in one Invoke on DispId 236.
        /// Both coordinates therefore reach the component together, unlike setLeft followed by
        /// setTop.
        /// </summary>
        [DispId(236), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void setLocation([In] int Parameter0, [In] int Parameter1);
        /// <summary>
        /// getClass returns a dispatch pointer and is unrelated to Object.GetType, which on this
        /// reference reports the runtime's COM proxy type.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(237)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object getClass();
        [DispId(238), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        bool getModal();
        [DispId(239), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        bool getTopLevel();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(240)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object getOwner();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(241)]
        int getRight();
        [DispId(242), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), TypeLibFunc((short) 0x40)]
        bool shouldPersistFont();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(243)]
        int getWidth();
        [TypeLibFunc((short) 0x40), DispId(244), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void setTopMost([In] bool Parameter0);
        [DispId(245), TypeLibFunc((short) 0x40), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void setIcon([MarshalAs(UnmanagedType.IDispatch), In] object Parameter0);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(246)]
        void setLeft([In] int Parameter0);
        [DispId(247), TypeLibFunc((short) 0x40), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void setMenu([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(248)]
        void setName([MarshalAs(UnmanagedType.BStr), In] string Parameter0);
        [DispId(249), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void setSize([In] int Parameter0, [In] int Parameter1);
        /// <summary>
        /// remove and add (DispId 100) both take a dispatch pointer, and neither updates any
        /// managed collection.
        /// </summary>
        [DispId(250), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void remove([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        [DispId(251), TypeLibFunc((short) 0x40), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        bool getMinimizeBox();
        [DispId(252), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void notifyAll();
        [DispId(253), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void componentChanged();
        [DispId(254), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void setNewControls([In, MarshalAs(UnmanagedType.Struct)] object Parameter0);
        [DispId(255), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void select();
        [DispId(256), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void setTop([In] int Parameter0);
        /// <summary>
        /// getInvokeRequired is a plain read. The managed side does not redirect calls through this
        /// interface to any thread based on its result.
        /// </summary>
        [DispId(257), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        bool getInvokeRequired();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(258)]
        void setTopLevel([In] bool Parameter0);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(259)]
        void setHeight([In] int Parameter0);
        /// <summary>
        /// The result is a VARIANT rather than an int, so its type can differ from
        /// getDialogResult's int and needs a test before use.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(260)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object showDialog([MarshalAs(UnmanagedType.Struct), In, Out, Optional] ref object Parameter0);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(261)]
        void layoutMDI([In] int Parameter0);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(262), TypeLibFunc((short) 0x40)]
        bool getMaximizeBox();
        /// <summary>
        /// removeOnCreateHandle, removeOnDispose (DispId 267) and removeOnDestroyHandle (DispId
        /// 289) mirror the add calls. Each takes a dispatch pointer and leaves matching to the
        /// component.
        /// </summary>
        [DispId(263), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void removeOnCreateHandle([MarshalAs(UnmanagedType.IDispatch), In] object Parameter0);
        [DispId(264), TypeLibFunc((short) 0x40), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void setMinimizeBox([In] bool Parameter0);
        [DispId(265), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void update();
        [TypeLibFunc((short) 0x40), DispId(266), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void setAutoScroll([In] bool Parameter0);
        [DispId(267), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void removeOnDispose([MarshalAs(UnmanagedType.IDispatch), In] object Parameter0);
        /// <summary>
        /// The count is read fresh on each call and can be stale by the time a later getControl
        /// (DispId 211) uses it.
        /// </summary>
        [DispId(268), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        int getControlCount();
        [DispId(269), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object getComponentSite();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(270)]
        int getControlIndex();
        [TypeLibFunc((short) 0x40), DispId(271), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void setCancelButton([MarshalAs(UnmanagedType.IDispatch), In] object Parameter0);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(272)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object getDesktopLocation();
        [TypeLibFunc((short) 0x40), DispId(273), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void setAcceptButton([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        [DispId(274), TypeLibFunc((short) 0x40), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void resetFont();
        [TypeLibFunc((short) 0x40), DispId(275), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void setMaximizeBox([In] bool Parameter0);
        [DispId(276), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), TypeLibFunc((short) 0x40)]
        void setStartPosition([In] int Parameter0);
        [TypeLibFunc((short) 0x40), DispId(277), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        bool getTopMost();
        [TypeLibFunc((short) 0x40), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(278)]
        void setHelpButton([In] bool Parameter0);
        [DispId(279), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        bool canFocus();
        [TypeLibFunc((short) 0x40), DispId(280), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void setAutoScrollPosition([MarshalAs(UnmanagedType.IDispatch), In] object Parameter0);
        [TypeLibFunc((short) 0x40), DispId(281), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void resetBackColor();
        [TypeLibFunc((short) 0x40), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(282)]
        int getPaletteMode();
        [DispId(283), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        bool getDisposing();
        /// <summary>
        /// dispose is an ordinary dispatch call, and the interface does not implement IDisposable,
        /// so a using block cannot call it. Releasing the runtime's proxy to the COM object is
        /// separate and goes through Marshal.ReleaseComObject or garbage collection.
        /// </summary>
        [DispId(284), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void dispose();
        [DispId(285), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void addOnDispose([MarshalAs(UnmanagedType.IDispatch), In] object Parameter0);
        [DispId(286), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void createControl();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), TypeLibFunc((short) 0x40), DispId(287)]
        bool getAutoScroll();
        /// <summary>
        /// setCapture sends one VARIANT_BOOL, and getCapture (DispId 131) reads the value back
        /// through its own Invoke.
        /// </summary>
        [DispId(288), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void setCapture([In] bool Parameter0);
        [DispId(289), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void removeOnDestroyHandle([MarshalAs(UnmanagedType.IDispatch), In] object Parameter0);
        /// <summary>
        /// bringToFront and sendToBack (DispId 198) take no arguments and return nothing. Each is a
        /// single Invoke whose only outcome visible here is any error the component raises.
        /// </summary>
        [DispId(290), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void bringToFront();
    }
}
