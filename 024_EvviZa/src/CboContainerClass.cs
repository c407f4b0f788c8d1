/*
 * Declares a COM-imported class in which no method has a managed body. Each call goes through the
 * runtime to a COM object created from the class GUID, and the COM side picks the member by the
 * fixed DispId on its declaration. Callers construct the class once and then issue window
 * operations on that one object: sizing, placement, layout, focus, ownership, child-control
 * management and modal display. Arguments cross as IDispatch pointers, BSTR strings, VARIANTs or
 * plain ints and booleans. All state lives in the COM object and the managed instance holds only
 * the reference, so each call's effect depends on what earlier calls did to that same object.
 */
namespace EvviZa
{
    using System;
    using System.Diagnostics.CodeAnalysis;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;
    
    
    /// <summary>
    /// The class is ComImport with ClassInterfaceType.None, so no class interface is built for it.
    /// Writing new CboContainerClass() asks COM to create the object registered under the Guid
    /// below. Callers reach that object through this class or through the three listed interfaces,
    /// and both routes land on the same COM instance. ComSourceInterfaces names _CboContainerEvents
    /// as the outgoing event interface, and the doubled null ends that name list. The type-library
    /// flags mark the coclass as creatable and as a control. Changing the Guid makes construction
    /// target a different registration.
    /// </summary>
    [ClassInterface(ClassInterfaceType.None)]
    [ComSourceInterfaces("EvviZa._CboContainerEvents\0\0")]
    [Guid("A6223928-B239-4CE7-AB26-0D8741F36B1F")]
    [TypeLibType(TypeLibTypeFlags.FCanCreate | TypeLibTypeFlags.FControl)]
    [ComImport()]
    public class CboContainerClass : _CboContainer, CboContainer, _CboContainerEvents_Event
    {
        
        // Methods
        [DispId(100)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void add([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        /// <summary>
        /// Like every member below, this forwards the call to the COM object by its DispId. That
        /// DispId must match the component's type-library entry exactly, or the call reaches a
        /// different member or fails at run time. Editing the number here is never a purely local
        /// change.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(102)]
        public virtual extern void hide();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(103)]
        public virtual extern void show();
        /// <summary>
        /// Both VARIANT arguments are ref with In and Out, so the COM side may overwrite the
        /// caller's variables before returning. Both are Optional, so a caller may omit either one,
        /// which passes System.Reflection.Missing.Value. The result is a VARIANT, so its managed
        /// type depends entirely on what the COM object puts in it.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(105)]
        [return: MarshalAs(UnmanagedType.Struct)]
        public virtual extern object wait([Out, MarshalAs(UnmanagedType.Struct), Optional, In] ref object Parameter0, [Optional, Out, MarshalAs(UnmanagedType.Struct), In] ref object Parameter1);
        /// <summary>
        /// Three 32-bit ints cross unchanged and the int result comes back as the COM side returned
        /// it. Any value wider than 32 bits has to be narrowed by the caller first, because the
        /// signature offers no wider slot.
        /// </summary>
        [DispId(106)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern int sendMessage([In] int Parameter0, [In] int Parameter1, [In] int Parameter2);
        [DispId(107)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern bool getRecreatingHandle();
        [DispId(108)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern bool getIsMDIChild();
        /// <summary>
        /// TypeLibFunc value 64 is TypeLibFuncFlags.FHidden. The member is hidden from type-library
        /// browsers but is still callable from managed code like any other. The same flag recurs on
        /// many members below with the same meaning.
        /// </summary>
        [TypeLibFunc(((short)(64)))]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(109)]
        public virtual extern bool getHelpButton();
        /// <summary>
        /// Hidden like getHelpButton. The int is passed as-is, so any range check belongs to the
        /// COM object. getPaletteMode at DispId 282 is the matching getter by name.
        /// </summary>
        [DispId(110)]
        [TypeLibFunc(((short)(64)))]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void setPaletteMode([In] int Parameter0);
        /// <summary>
        /// The argument is marshaled as an IDispatch pointer, so it must be a COM-visible object
        /// that exposes IDispatch. A null argument becomes a null pointer, and what that means is
        /// decided by the COM object.
        /// </summary>
        [DispId(112)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void setParent([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(113), TypeLibFunc(((short)(64)))]
        public virtual extern void resetForeColor();
        [DispId(114)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void close();
        /// <summary>
        /// Returns a boolean instead of void, so a caller can check whether the focus request was
        /// honoured rather than assume it.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(115)]
        public virtual extern bool focus();
        /// <summary>
        /// The result is an IDispatch runtime callable wrapper. Holding it keeps the COM object it
        /// wraps alive until the wrapper is collected or released with Marshal.ReleaseComObject.
        /// </summary>
        [DispId(116)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern object createWindowGraphics();
        /// <summary>
        /// Hidden. The int comes back raw with no managed enum mapping, so callers compare it
        /// against values the COM component defines. setStartPosition at DispId 276 takes the same
        /// int shape.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(117), TypeLibFunc(((short)(64)))]
        public virtual extern int getStartPosition();
        /// <summary>
        /// Unlike wait, only the second VARIANT ref here is Optional; the first must always be
        /// supplied. Both are In and Out, so values the COM side writes back replace the caller's
        /// variables.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(118)]
        [return: MarshalAs(UnmanagedType.Struct)]
        public virtual extern object scale([Out, MarshalAs(UnmanagedType.Struct), In] ref object Parameter0, [Optional, Out, MarshalAs(UnmanagedType.Struct), In] ref object Parameter1);
        /// <summary>
        /// Takes an IDispatch object like setParent and setOwner. The three are separate DispIds,
        /// so setting one does not go through the others on the managed side.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(119)]
        public virtual extern void setMDIParent([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        /// <summary>
        /// A plain 32-bit int. getTop, getLeft, getRight, getWidth and getHeight share this shape,
        /// each with its own DispId.
        /// </summary>
        [DispId(120)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern int getBottom();
        /// <summary>
        /// The rectangle comes back as a COM object, not a managed struct. Its members are reached
        /// through IDispatch, for example with dynamic or reflection.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(121)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object getBounds();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(122), TypeLibFunc(((short)(64)))]
        public virtual extern void setPaletteSource([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        /// <summary>
        /// Named as the counterpart of suspendLayout at DispId 210. Neither call takes a count or
        /// token, so any nesting of suspend and resume is tracked only inside the COM object.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(123)]
        public virtual extern void resumeLayout();
        /// <summary>
        /// A separate COM member, not an override of Object.GetHashCode. Managed dictionaries and
        /// hash sets keyed on this instance never call it and use the runtime hash instead.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(124)]
        public virtual extern int hashCode();
        /// <summary>
        /// The callback object is handed to COM as IDispatch, so the COM side may keep a reference
        /// to it after the call returns. removeOnCreateHandle at DispId 263 has the same argument
        /// shape.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(125)]
        public virtual extern void addOnCreateHandle([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        [DispId(126)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void setRegion([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(127)]
        public virtual extern void notifyPaletteChange();
        /// <summary>
        /// The bool is passed by value through COM interop. Hidden like the other TypeLibFunc 64
        /// members.
        /// </summary>
        [DispId(128)]
        [TypeLibFunc(((short)(64)))]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void setControlBox([In] bool Parameter0);
        [DispId(130)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern bool canSelect();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(131)]
        public virtual extern bool getCapture();
        /// <summary>
        /// Returns a VARIANT, so the managed result may be an array, a COM object or null depending
        /// on what the COM side stores. setControls at DispId 151 takes the same VARIANT shape.
        /// </summary>
        [DispId(132), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Struct)]
        public virtual extern object getControls();
        /// <summary>
        /// Takes and returns IDispatch objects rather than managed points. pointToScreen at DispId
        /// 227 has the same shape for the opposite direction by name.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(133)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object pointToClient([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        /// <summary>
        /// Two VARIANT refs with only the second Optional, returning a VARIANT. Because both are In
        /// and Out, callers should reread their arguments after the call rather than assume they
        /// are unchanged.
        /// </summary>
        [DispId(134), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Struct)]
        public virtual extern object setClientSize([Out, In, MarshalAs(UnmanagedType.Struct)] ref object Parameter0, [Optional, Out, In, MarshalAs(UnmanagedType.Struct)] ref object Parameter1);
        /// <summary>
        /// The int comes back raw. setDialogResult at DispId 219 writes the same int shape.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(135)]
        public virtual extern int getDialogResult();
        [DispId(136)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern object rectToClient([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        [DispId(137)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern object getMDIClient();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(138)]
        public virtual extern bool getFocused();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(139)]
        public virtual extern void setBrush([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(140)]
        public virtual extern void setActiveControl([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        [DispId(141)]
        [TypeLibFunc(((short)(64)))]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void setIsMDIContainer([In] bool Parameter0);
        /// <summary>
        /// The IDispatch control is followed by four booleans that are positional and unnamed.
        /// Swapping two of them still compiles but changes what the COM side receives.
        /// </summary>
        [DispId(142)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern bool selectNextControl([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In] bool Parameter1, [In] bool Parameter2, [In] bool Parameter3, [In] bool Parameter4);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(143)]
        public virtual extern void setOwner([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        [TypeLibFunc(((short)(64)))]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(144)]
        public virtual extern bool shouldPersistAutoScrollPosition();
        /// <summary>
        /// A single int passed by value; setHeight, setLeft and setTop share this shape.
        /// </summary>
        [DispId(145)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void setWidth([In] int Parameter0);
        [DispId(146), TypeLibFunc(((short)(64))), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object getAutoScrollPosition();
        [DispId(148)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern object getParentForm();
        [TypeLibFunc(((short)(64)))]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(149)]
        public virtual extern void setAutoScale([In] bool Parameter0);
        [DispId(150), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), TypeLibFunc(((short)(64)))]
        public virtual extern bool getControlBox();
        /// <summary>
        /// Unlike the ref VARIANT members, this passes its VARIANT In only, so the caller's value
        /// is never written back.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(151)]
        public virtual extern void setControls([In, MarshalAs(UnmanagedType.Struct)] object Parameter0);
        /// <summary>
        /// One required VARIANT ref, In and Out, with a VARIANT result. The caller may receive a
        /// changed argument as well as a return value.
        /// </summary>
        [DispId(152), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Struct)]
        public virtual extern object setAutoScaleBaseSize([Out, MarshalAs(UnmanagedType.Struct), In] ref object Parameter0);
        /// <summary>
        /// The first VARIANT ref is required and the second is Optional. Both may be written back
        /// by the COM side.
        /// </summary>
        [DispId(153)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Struct)]
        public virtual extern object setAutoScrollMargin([Out, MarshalAs(UnmanagedType.Struct), In] ref object Parameter0, [MarshalAs(UnmanagedType.Struct), Out, In, Optional] ref object Parameter1);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(154)]
        public virtual extern bool getHandleCreated();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), TypeLibFunc(((short)(64))), DispId(155)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object getPaletteSource();
        [DispId(156)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern object getClientRect();
        [TypeLibFunc(((short)(64))), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(157)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object getClientSize();
        /// <summary>
        /// Four VARIANT refs, and only the first is required; any of the other three may be
        /// omitted. setBounds at DispId 213 has the same four-argument shape under a different
        /// DispId.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(158)]
        [return: MarshalAs(UnmanagedType.Struct)]
        public virtual extern object setDesktopBounds([Out, MarshalAs(UnmanagedType.Struct), In] ref object Parameter0, [Out, In, Optional, MarshalAs(UnmanagedType.Struct)] ref object Parameter1, [Optional, MarshalAs(UnmanagedType.Struct), Out, In] ref object Parameter2, [Optional, Out, MarshalAs(UnmanagedType.Struct), In] ref object Parameter3);
        /// <summary>
        /// The handle comes back as a 32-bit int rather than IntPtr. Callers convert it themselves
        /// when an IntPtr is needed.
        /// </summary>
        [DispId(159)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern int getHandle();
        [DispId(161)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern int getHeight();
        /// <summary>
        /// Takes one Optional VARIANT ref and returns a VARIANT. createWindowGraphics at DispId 116
        /// takes nothing and returns IDispatch, so the two are not interchangeable.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(162)]
        [return: MarshalAs(UnmanagedType.Struct)]
        public virtual extern object createGraphics([Out, Optional, MarshalAs(UnmanagedType.Struct), In] ref object Parameter0);
        /// <summary>
        /// Takes an IDispatch message object and returns a boolean computed on the COM side.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(163)]
        public virtual extern bool preProcessMessage([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        [DispId(164)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object getTopLevelControl();
        /// <summary>
        /// Returns a BSTR converted to a managed string. As a separate COM member, it is never
        /// reached by Object.ToString on this instance.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(165)]
        [return: MarshalAs(UnmanagedType.BStr)]
        public virtual extern string toString();
        /// <summary>
        /// The index is passed unchecked as an int. getControlIndex at DispId 270 is the getter by
        /// name.
        /// </summary>
        [DispId(166)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void setControlIndex([In] int Parameter0);
        /// <summary>
        /// Same two-VARIANT shape as invoke at DispId 191, with the first argument required and the
        /// second Optional. Both may be rewritten by the COM side.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(167)]
        [return: MarshalAs(UnmanagedType.Struct)]
        public virtual extern object invokeAsync([Out, MarshalAs(UnmanagedType.Struct), In] ref object Parameter0, [Optional, MarshalAs(UnmanagedType.Struct), Out, In] ref object Parameter1);
        /// <summary>
        /// Compares on the COM side against an IDispatch argument. Object.Equals and == on this
        /// instance still use managed reference identity.
        /// </summary>
        [DispId(168), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern bool equals([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        [DispId(169)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern object getMergedMenu();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(170)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object getActiveControl();
        [DispId(171), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern bool getAcceptsChildren();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(172)]
        public virtual extern bool getChildOf([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), TypeLibFunc(((short)(64))), DispId(173)]
        public virtual extern int getBorderStyle();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(174)]
        public virtual extern int getTop();
        /// <summary>
        /// Takes an IDispatch key object and returns an IDispatch result. A null result arrives as
        /// a null reference.
        /// </summary>
        [DispId(175)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern object getService([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        [return: MarshalAs(UnmanagedType.IDispatch)]
        [DispId(176), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern object getForm();
        [DispId(177)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        [TypeLibFunc(((short)(64)))]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern object getIcon();
        [DispId(178), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern int getLeft();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), TypeLibFunc(((short)(64))), DispId(179)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object getMenu();
        /// <summary>
        /// The name crosses as a BSTR in both directions. setName at DispId 248 sends a managed
        /// string, and a null string becomes a null BSTR.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(180)]
        [return: MarshalAs(UnmanagedType.BStr)]
        public virtual extern string getName();
        [DispId(181), TypeLibFunc(((short)(64))), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object getCancelButton();
        [TypeLibFunc(((short)(64))), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(182)]
        public virtual extern void setShowInTaskbar([In] bool Parameter0);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), TypeLibFunc(((short)(64))), DispId(183)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object getAcceptButton();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(184)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object getDesktopBounds();
        [TypeLibFunc(((short)(64))), DispId(186), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern int getWindowState();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(187)]
        [return: MarshalAs(UnmanagedType.Struct)]
        public virtual extern object getTabList();
        /// <summary>
        /// A single Optional VARIANT ref, so it can be called with no argument. Anything the COM
        /// side writes back replaces the caller's variable.
        /// </summary>
        [DispId(189), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Struct)]
        public virtual extern object invalidate([Out, MarshalAs(UnmanagedType.Struct), In, Optional] ref object Parameter0);
        /// <summary>
        /// The string key crosses as a BSTR, and the resource comes back as an IDispatch object or
        /// null.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(190)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object getResource([In, MarshalAs(UnmanagedType.BStr)] string Parameter0);
        [DispId(191)]
        [return: MarshalAs(UnmanagedType.Struct)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern object invoke([Out, In, MarshalAs(UnmanagedType.Struct)] ref object Parameter0, [Out, Optional, In, MarshalAs(UnmanagedType.Struct)] ref object Parameter1);
        [TypeLibFunc(((short)(64))), DispId(192), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void setBorderStyle([In] int Parameter0);
        /// <summary>
        /// An IDispatch starting control and a bool are passed by position. The returned IDispatch
        /// may be null.
        /// </summary>
        [DispId(193)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern object getNextControl([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In] bool Parameter1);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(194)]
        public virtual extern bool checkCloseDialog();
        [DispId(195)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern object getActiveMDIChild();
        [DispId(196)]
        [TypeLibFunc(((short)(64)))]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern bool getIsMDIContainer();
        /// <summary>
        /// Takes the same IDispatch argument shape as addOwnedForm at DispId 214. getOwnedForms at
        /// DispId 226 returns the set as a VARIANT.
        /// </summary>
        [DispId(197)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void removeOwnedForm([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        [DispId(198)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void sendToBack();
        [DispId(199)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern object getParent();
        [TypeLibFunc(((short)(64))), DispId(200), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void setWindowState([In] int Parameter0);
        [TypeLibFunc(((short)(64))), DispId(201), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void setKeyPreview([In] bool Parameter0);
        /// <summary>
        /// Two VARIANT refs, and only the first is required. Contrast setLocation, which takes two
        /// ints and never writes back.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(202)]
        [return: MarshalAs(UnmanagedType.Struct)]
        public virtual extern object setDesktopLocation([Out, MarshalAs(UnmanagedType.Struct), In] ref object Parameter0, [Optional, Out, MarshalAs(UnmanagedType.Struct), In] ref object Parameter1);
        [DispId(203)]
        [TypeLibFunc(((short)(64))), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern bool shouldPersistBackColor();
        [DispId(204), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object getDisplayRect();
        [DispId(205), TypeLibFunc(((short)(64))), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern bool shouldPersistForeColor();
        /// <summary>
        /// An IDispatch data object and an int go in, and an int comes back. Both ints are raw
        /// values with no managed enum.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(206)]
        public virtual extern int doDragDrop([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In] int Parameter1);
        [TypeLibFunc(((short)(64))), DispId(207), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern bool getShowInTaskbar();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(208)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object getMDIParent();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(209)]
        public virtual extern void addOnDestroyHandle([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        /// <summary>
        /// Takes no arguments. Whatever it suspends is held in the COM object until resumeLayout at
        /// DispId 123 is called.
        /// </summary>
        [DispId(210), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void suspendLayout();
        /// <summary>
        /// The index is passed as-is, so range checking, if any, happens in the COM object.
        /// getControlCount at DispId 268 gives the count by name.
        /// </summary>
        [DispId(211)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern object getControl([In] int Parameter0);
        [DispId(212)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern object getRegion();
        /// <summary>
        /// Four VARIANT refs with only the first required, returning a VARIANT. The argument order
        /// matters because the positions carry no names.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(213)]
        [return: MarshalAs(UnmanagedType.Struct)]
        public virtual extern object setBounds([In, MarshalAs(UnmanagedType.Struct), Out] ref object Parameter0, [Optional, Out, In, MarshalAs(UnmanagedType.Struct)] ref object Parameter1, [Optional, MarshalAs(UnmanagedType.Struct), In, Out] ref object Parameter2, [Out, Optional, In, MarshalAs(UnmanagedType.Struct)] ref object Parameter3);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(214)]
        public virtual extern void addOwnedForm([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        [DispId(215), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), TypeLibFunc(((short)(64)))]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object getAutoScaleBaseSize();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(216), TypeLibFunc(((short)(64)))]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object getAutoScrollMargin();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(217)]
        public virtual extern bool getIsMenuBarContainer();
        /// <summary>
        /// Takes and returns nothing. notifyAll at DispId 252 shares the shape under its own
        /// DispId.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(218)]
        public virtual extern void notify();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(219)]
        public virtual extern void setDialogResult([In] int Parameter0);
        [DispId(220), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object getChildAtPoint([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        /// <summary>
        /// Returns a VARIANT, so callers check its runtime type before casting, for example to
        /// object[].
        /// </summary>
        [DispId(221)]
        [return: MarshalAs(UnmanagedType.Struct)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern object getMDIChildren();
        [DispId(222), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern bool getDesignMode();
        [DispId(224), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern bool contains([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(225), TypeLibFunc(((short)(64)))]
        public virtual extern bool getKeyPreview();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(226)]
        [return: MarshalAs(UnmanagedType.Struct)]
        public virtual extern object getOwnedForms();
        [DispId(227)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern object pointToScreen([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        /// <summary>
        /// One Optional VARIANT ref, so it can be called with no argument at all.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(228)]
        [return: MarshalAs(UnmanagedType.Struct)]
        public virtual extern object performLayout([Out, MarshalAs(UnmanagedType.Struct), In, Optional] ref object Parameter0);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(229)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object rectToScreen([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        [DispId(230), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object getPalette();
        [DispId(231), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern bool getCreated();
        [DispId(232)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object getContainer();
        /// <summary>
        /// Takes an IDispatch site object. getComponentSite at DispId 269 returns one by name.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(233)]
        public virtual extern void setComponentSite([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        [DispId(234)]
        [TypeLibFunc(((short)(64)))]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern bool getAutoScale();
        [DispId(235), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object getBrush();
        /// <summary>
        /// Two positional ints passed by value. Nothing is written back, unlike the VARIANT-ref
        /// placement members.
        /// </summary>
        [DispId(236), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void setLocation([In] int Parameter0, [In] int Parameter1);
        /// <summary>
        /// Returns a COM-side IDispatch object, not System.Type. GetType on this instance still
        /// reports the managed wrapper class.
        /// </summary>
        [DispId(237), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object getClass();
        [DispId(238), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern bool getModal();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(239)]
        public virtual extern bool getTopLevel();
        [DispId(240), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object getOwner();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(241)]
        public virtual extern int getRight();
        [DispId(242), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), TypeLibFunc(((short)(64)))]
        public virtual extern bool shouldPersistFont();
        [DispId(243), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern int getWidth();
        [TypeLibFunc(((short)(64))), DispId(244), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void setTopMost([In] bool Parameter0);
        [DispId(245), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), TypeLibFunc(((short)(64)))]
        public virtual extern void setIcon([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        [DispId(246), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void setLeft([In] int Parameter0);
        [TypeLibFunc(((short)(64))), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(247)]
        public virtual extern void setMenu([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        [DispId(248), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void setName([In, MarshalAs(UnmanagedType.BStr)] string Parameter0);
        /// <summary>
        /// Width and height positions follow the parameter order. Both are plain ints with no check
        /// on the managed side.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(249)]
        public virtual extern void setSize([In] int Parameter0, [In] int Parameter1);
        /// <summary>
        /// The IDispatch counterpart of add at DispId 100 by name, with the same argument
        /// marshaling.
        /// </summary>
        [DispId(250)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void remove([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(251), TypeLibFunc(((short)(64)))]
        public virtual extern bool getMinimizeBox();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(252)]
        public virtual extern void notifyAll();
        [DispId(253)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void componentChanged();
        /// <summary>
        /// Like setControls, this takes its VARIANT In only, so the caller's value is never changed
        /// by the call.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(254)]
        public virtual extern void setNewControls([In, MarshalAs(UnmanagedType.Struct)] object Parameter0);
        [DispId(255), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void select();
        [DispId(256)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void setTop([In] int Parameter0);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(257)]
        public virtual extern bool getInvokeRequired();
        [DispId(258)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void setTopLevel([In] bool Parameter0);
        [DispId(259), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void setHeight([In] int Parameter0);
        /// <summary>
        /// One Optional VARIANT ref, returning a VARIANT. The managed caller stays blocked for as
        /// long as the COM side takes to return.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(260)]
        [return: MarshalAs(UnmanagedType.Struct)]
        public virtual extern object showDialog([Out, In, Optional, MarshalAs(UnmanagedType.Struct)] ref object Parameter0);
        /// <summary>
        /// A raw int passed by value; its meaning is defined by the COM component.
        /// </summary>
        [DispId(261)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void layoutMDI([In] int Parameter0);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), TypeLibFunc(((short)(64))), DispId(262)]
        public virtual extern bool getMaximizeBox();
        /// <summary>
        /// Same IDispatch argument shape as addOnCreateHandle at DispId 125.
        /// </summary>
        [DispId(263), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void removeOnCreateHandle([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        [DispId(264), TypeLibFunc(((short)(64))), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void setMinimizeBox([In] bool Parameter0);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(265)]
        public virtual extern void update();
        [DispId(266), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), TypeLibFunc(((short)(64)))]
        public virtual extern void setAutoScroll([In] bool Parameter0);
        /// <summary>
        /// Matches addOnDispose at DispId 285 in argument shape.
        /// </summary>
        [DispId(267)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void removeOnDispose([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        [DispId(268)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern int getControlCount();
        [DispId(269)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object getComponentSite();
        [DispId(270), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern int getControlIndex();
        [TypeLibFunc(((short)(64))), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(271)]
        public virtual extern void setCancelButton([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        [DispId(272)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern object getDesktopLocation();
        [DispId(273)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), TypeLibFunc(((short)(64)))]
        public virtual extern void setAcceptButton([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(274), TypeLibFunc(((short)(64)))]
        public virtual extern void resetFont();
        [TypeLibFunc(((short)(64))), DispId(275), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void setMaximizeBox([In] bool Parameter0);
        [TypeLibFunc(((short)(64))), DispId(276), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void setStartPosition([In] int Parameter0);
        [TypeLibFunc(((short)(64))), DispId(277), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern bool getTopMost();
        [TypeLibFunc(((short)(64))), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(278)]
        public virtual extern void setHelpButton([In] bool Parameter0);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(279)]
        public virtual extern bool canFocus();
        [TypeLibFunc(((short)(64))), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(280)]
        public virtual extern void setAutoScrollPosition([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        [DispId(281), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), TypeLibFunc(((short)(64)))]
        public virtual extern void resetBackColor();
        [DispId(282)]
        [TypeLibFunc(((short)(64)))]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern int getPaletteMode();
        [DispId(283)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern bool getDisposing();
        /// <summary>
        /// A COM member reached by DispId 284. It does not release the runtime callable wrapper;
        /// Marshal.ReleaseComObject does that separately.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(284)]
        public virtual extern void dispose();
        [DispId(285)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void addOnDispose([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        /// <summary>
        /// Takes no arguments. getCreated and getHandleCreated report state as booleans by name.
        /// </summary>
        [DispId(286)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void createControl();
        [TypeLibFunc(((short)(64))), DispId(287), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern bool getAutoScroll();
        /// <summary>
        /// The bool goes in by value. getCapture at DispId 131 is the getter by name.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(288)]
        public virtual extern void setCapture([In] bool Parameter0);
        /// <summary>
        /// Same IDispatch argument shape as addOnDestroyHandle at DispId 209.
        /// </summary>
        [DispId(289)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void removeOnDestroyHandle([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        /// <summary>
        /// Takes no arguments. sendToBack at DispId 198 is the opposite by name, under a separate
        /// DispId.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(290)]
        public virtual extern void bringToFront();

        // The events of _CboContainerEvents, advised through _CboContainerEvents_EventProvider.
        public virtual extern event _CboContainerEvents_clickEventHandler click;
        public virtual extern event _CboContainerEvents_helpEventHandler help;
        public virtual extern event _CboContainerEvents_moveEventHandler move;
        public virtual extern event _CboContainerEvents_keyUpEventHandler keyUp;
        public virtual extern event _CboContainerEvents_paintEventHandler paint;
        public virtual extern event _CboContainerEvents_keyDownEventHandler keyDown;
        public virtual extern event _CboContainerEvents_doubleClickEventHandler doubleClick;
        public virtual extern event _CboContainerEvents_layoutEventHandler layout;
        public virtual extern event _CboContainerEvents_mouseDownEventHandler mouseDown;
        public virtual extern event _CboContainerEvents_mouseMoveEventHandler mouseMove;
        public virtual extern event _CboContainerEvents_keyPressEventHandler keyPress;
        public virtual extern event _CboContainerEvents_resizeEventHandler resize;
        public virtual extern event _CboContainerEvents_mouseEnterEventHandler mouseEnter;
        public virtual extern event _CboContainerEvents_mouseLeaveEventHandler mouseLeave;
        public virtual extern event _CboContainerEvents_mouseWheelEventHandler mouseWheel;
        public virtual extern event _CboContainerEvents_mouseUpEventHandler mouseUp;
    }
}
