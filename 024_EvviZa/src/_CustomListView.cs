/*
 * Declares a late-bound COM dispatch interface through which .NET code drives a list-view form
 * component, covering showing, hiding, closing, layout, bounds, ownership, child controls, dialog
 * results and XML-loaded choices. No member has a managed body. Every call is routed by the
 * runtime through IDispatch::Invoke using the member's DispId, so the numbers, not the method
 * names or their order, choose what the component runs. Arguments travel as IDispatch pointers,
 * BSTR strings, plain ints and bools, or VARIANTs. VARIANT-typed members return boxed values,
 * which may be null. Several members come in get/set or add/remove pairs, but the interface
 * enforces no pairing or call order.
 */
using System;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace EvviZa
{
    /// <summary>
    /// ComImport, the Guid and InterfaceIsIDispatch together make this a managed view of an
    /// existing dispatch interface. Casting a runtime callable wrapper to it asks the COM object
    /// for this IID, so changing the Guid makes that cast fail against the same component. Each
    /// member carries a fixed DispId that binds it, so reordering members here is harmless, while
    /// renumbering one sends calls to a different member. TypeLibType FDispatchable records that
    /// the interface is reachable through IDispatch.
    /// </summary>
    [ComImport]
    [InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    [Guid("B5A4AA5B-F36B-4873-9A19-CC1234200D32")]
    [TypeLibType(TypeLibTypeFlags.FDispatchable)]
    public interface _CustomListView
    {
        /// <summary>
        /// The argument is marshalled as an IDispatch pointer, so it must be an object exposed to
        /// COM through IDispatch. A plain managed value such as an int or string cannot be passed
        /// here. What the component does with the object it receives is decided on the component
        /// side.
        /// </summary>
        [DispId(100), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void add([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        /// <summary>
        /// Takes no arguments and returns nothing to the caller. Any effect on visibility happens
        /// inside the component, and show, declared next, is a separate dispatch member with its
        /// own DispId.
        /// </summary>
        [DispId(102), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void hide();
        [DispId(103), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void show();
        /// <summary>
        /// Both parameters are optional in/out VARIANTs. C# callers of a ComImport interface may
        /// omit them, and the compiler then passes Type.Missing for each. Because they are ref, the
        /// component can write new values back into the caller's variables. The result comes back
        /// as a boxed VARIANT, so callers must cast it and allow for null.
        /// </summary>
        [DispId(0x69), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object wait([In, Out, Optional, MarshalAs(UnmanagedType.Struct)] ref object Parameter0, [In, Out, Optional, MarshalAs(UnmanagedType.Struct)] ref object Parameter1);
        /// <summary>
        /// Takes three 32-bit ints by value and returns a 32-bit int. No range checking happens on
        /// the managed side, so any int value reaches the component unchanged.
        /// </summary>
        [DispId(0x6a), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        int sendMessage([In] int Parameter0, [In] int Parameter1, [In] int Parameter2);
        [DispId(0x6b), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        bool getRecreatingHandle();
        [DispId(0x6c), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        bool getIsMDIChild();
        /// <summary>
        /// TypeLibFunc 0x40 is TypeLibFuncFlags.FHidden, which marks the member as hidden in the
        /// type library so object browsers normally omit it. Hidden members can still be called
        /// through this interface as usual. The same flag recurs on many getters and setters
        /// further down.
        /// </summary>
        [DispId(0x6d), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), TypeLibFunc(0x40)]
        bool getHelpButton();
        [DispId(110), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), TypeLibFunc(0x40)]
        void setPaletteMode([In] int Parameter0);
        /// <summary>
        /// The new parent is handed over as an IDispatch pointer. Later getParent, getParentForm
        /// and getTopLevelControl return IDispatch objects of their own, which are separate runtime
        /// callable wrappers rather than the caller's original reference.
        /// </summary>
        [DispId(0x70), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void setParent([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        [DispId(0x71), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), TypeLibFunc(0x40)]
        void resetForeColor();
        [DispId(0x72), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void close();
        [DispId(0x73), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        bool focus();
        /// <summary>
        /// Returns an IDispatch object that surfaces in .NET as a runtime callable wrapper, typed
        /// only as object. Callers must cast it to another ComImport interface or use dynamic to
        /// reach its members.
        /// </summary>
        [DispId(0x74), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object createWindowGraphics();
        [DispId(0x75), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), TypeLibFunc(0x40)]
        int getStartPosition();
        /// <summary>
        /// The first VARIANT is required and the second is optional, so a caller may omit only the
        /// second, which then travels as Type.Missing. Both are in/out, so the component may
        /// overwrite the arguments in place. The boxed return value is whatever the component
        /// places in the result VARIANT.
        /// </summary>
        [DispId(0x76), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object scale([In, Out, MarshalAs(UnmanagedType.Struct)] ref object Parameter0, [In, Out, Optional, MarshalAs(UnmanagedType.Struct)] ref object Parameter1);
        [DispId(0x77), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void setMDIParent([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        [DispId(120), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        int getBottom();
        [DispId(0x79), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object getBounds();
        [DispId(0x7a), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), TypeLibFunc(0x40)]
        void setPaletteSource([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        /// <summary>
        /// Takes and returns nothing. Pairing it with suspendLayout, declared further down, is left
        /// entirely to callers, since nothing on the managed side tracks how many suspends are
        /// outstanding.
        /// </summary>
        [DispId(0x7b), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void resumeLayout();
        /// <summary>
        /// Takes the XML source as an IDispatch object rather than a string, so a caller must
        /// already hold a COM-visible element object to pass in. setChoicesAsXml, declared later,
        /// is a separate member with its own DispId that also takes an IDispatch argument.
        /// </summary>
        [DispId(0x7c), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void setChoicesAsXmlFromElement([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        /// <summary>
        /// Dispatches to the component's own member under DispId 0x7d. Calling GetHashCode on the
        /// .NET wrapper does not route here, because the runtime callable wrapper supplies its own
        /// managed Object methods. The same split applies to equals and toString below.
        /// </summary>
        [DispId(0x7d), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        int hashCode();
        /// <summary>
        /// Registers an IDispatch object with the component. removeOnCreateHandle, under DispId
        /// 0x10d, takes the same kind of argument. Passing the identical wrapper to both is the
        /// caller's job, since the interface keeps no registry of its own.
        /// </summary>
        [DispId(0x7e), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void addOnCreateHandle([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        [DispId(0x7f), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void setRegion([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        [DispId(0x80), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void notifyPaletteChange();
        [DispId(0x81), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), TypeLibFunc(0x40)]
        void setControlBox([In] bool Parameter0);
        [DispId(0x83), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        bool canSelect();
        [DispId(0x84), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        bool getCapture();
        /// <summary>
        /// Returns a VARIANT rather than an IDispatch, so the boxed value may be an array, an
        /// object or null depending on what the component supplies. Callers should test its runtime
        /// type before casting.
        /// </summary>
        [DispId(0x85), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object getControls();
        [DispId(0x86), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object pointToClient([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        /// <summary>
        /// Unlike setWidth and setHeight, which take plain ints, this setter takes VARIANTs and
        /// returns one. The first VARIANT is required and the second may be omitted as
        /// Type.Missing, and both may be rewritten by the component.
        /// </summary>
        [DispId(0x87), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object setClientSize([In, Out, MarshalAs(UnmanagedType.Struct)] ref object Parameter0, [In, Out, Optional, MarshalAs(UnmanagedType.Struct)] ref object Parameter1);
        /// <summary>
        /// Returns the dialog result as a raw int, with no enum mapping done on the managed side.
        /// setDialogResult, DispId 0xdf, accepts the same int form.
        /// </summary>
        [DispId(0x88), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        int getDialogResult();
        [DispId(0x89), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object rectToClient([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        [DispId(0x8a), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object getMDIClient();
        [DispId(0x8b), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        bool getFocused();
        [DispId(140), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void setBrush([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        [DispId(0x8d), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void setActiveControl([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        [DispId(0x8e), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), TypeLibFunc(0x40)]
        void setIsMDIContainer([In] bool Parameter0);
        /// <summary>
        /// Takes one IDispatch object followed by four bools, marshalled in declaration order.
        /// Swapping any two of the bool arguments at a call site still compiles but changes the
        /// request sent to the component. The result comes back as a bool.
        /// </summary>
        [DispId(0x8f), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        bool selectNextControl([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In] bool Parameter1, [In] bool Parameter2, [In] bool Parameter3, [In] bool Parameter4);
        /// <summary>
        /// Hands over an IDispatch object as the owner. addOwnedForm, removeOwnedForm and
        /// getOwnedForms are distinct dispatch members, so setting an owner here and registering
        /// owned forms there are independent calls.
        /// </summary>
        [DispId(0x90), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void setOwner([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        [DispId(0x91), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), TypeLibFunc(0x40)]
        bool shouldPersistAutoScrollPosition();
        [DispId(0x92), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void setWidth([In] int Parameter0);
        [DispId(0x93), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), TypeLibFunc(0x40)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object getAutoScrollPosition();
        [DispId(0x95), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object getParentForm();
        [DispId(150), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), TypeLibFunc(0x40)]
        void setAutoScale([In] bool Parameter0);
        [DispId(0x97), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), TypeLibFunc(0x40)]
        bool getControlBox();
        /// <summary>
        /// The argument is passed in as a VARIANT, so arrays and other values the marshaller can
        /// box into a VARIANT are accepted. setNewControls, DispId 0x103, has the same shape under
        /// a different DispId.
        /// </summary>
        [DispId(0x98), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void setControls([In, MarshalAs(UnmanagedType.Struct)] object Parameter0);
        /// <summary>
        /// Takes one required in/out VARIANT and returns a VARIANT. getAutoScaleBaseSize returns an
        /// IDispatch instead, so a value read from it may not be directly usable as an argument
        /// here without conversion by the caller.
        /// </summary>
        [DispId(0x99), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object setAutoScaleBaseSize([In, Out, MarshalAs(UnmanagedType.Struct)] ref object Parameter0);
        [DispId(0x9a), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object setAutoScrollMargin([In, Out, MarshalAs(UnmanagedType.Struct)] ref object Parameter0, [In, Out, Optional, MarshalAs(UnmanagedType.Struct)] ref object Parameter1);
        /// <summary>
        /// Takes one IDispatch argument and returns nothing. Any timing or scheduling behaviour
        /// lives in the component, since nothing on the managed side starts or keeps a timer.
        /// </summary>
        [DispId(0x9b), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void timeTriggered([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        [DispId(0x9c), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        bool getHandleCreated();
        [DispId(0x9d), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), TypeLibFunc(0x40)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object getPaletteSource();
        [DispId(0x9e), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object getClientRect();
        [DispId(0x9f), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), TypeLibFunc(0x40)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object getClientSize();
        /// <summary>
        /// Only the first of the four VARIANTs is required. Omitted trailing arguments travel as
        /// Type.Missing, so a call with one argument and a call with four are both valid.
        /// setBounds, DispId 0xd9, has the same four-VARIANT shape.
        /// </summary>
        [DispId(160), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object setDesktopBounds([In, Out, MarshalAs(UnmanagedType.Struct)] ref object Parameter0, [In, Out, Optional, MarshalAs(UnmanagedType.Struct)] ref object Parameter1, [In, Out, Optional, MarshalAs(UnmanagedType.Struct)] ref object Parameter2, [In, Out, Optional, MarshalAs(UnmanagedType.Struct)] ref object Parameter3);
        /// <summary>
        /// The handle is declared as a 32-bit int, so callers get it as int and must convert it
        /// themselves if they need an IntPtr.
        /// </summary>
        [DispId(0xa1), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        int getHandle();
        [DispId(0xa3), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        int getHeight();
        /// <summary>
        /// The single optional VARIANT may be omitted. The result is a VARIANT, unlike
        /// createWindowGraphics, which returns an IDispatch, so the two cannot be treated as
        /// interchangeable by callers.
        /// </summary>
        [DispId(0xa4), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object createGraphics([In, Out, Optional, MarshalAs(UnmanagedType.Struct)] ref object Parameter0);
        [DispId(0xa5), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        bool preProcessMessage([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        [DispId(0xa6), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object getTopLevelControl();
        /// <summary>
        /// The string comes back as a BSTR that the marshaller converts to a managed string and
        /// then frees. It is the component's own text, not the result of Object.ToString on the
        /// wrapper.
        /// </summary>
        [DispId(0xa7), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string toString();
        /// <summary>
        /// Takes a plain int that is marshalled without any range check. getControlIndex reads back
        /// an int through a separate DispId.
        /// </summary>
        [DispId(0xa8), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void setControlIndex([In] int Parameter0);
        /// <summary>
        /// Shares its signature with invoke, DispId 0xc1, which has a required first VARIANT and an
        /// optional second, both in/out. Only the DispId differs, so confusing the two at a call
        /// site still compiles.
        /// </summary>
        [DispId(0xa9), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object invokeAsync([In, Out, MarshalAs(UnmanagedType.Struct)] ref object Parameter0, [In, Out, Optional, MarshalAs(UnmanagedType.Struct)] ref object Parameter1);
        /// <summary>
        /// Compares through the component's dispatch member using an IDispatch argument.
        /// Object.Equals on the wrapper is separate and is not routed through here.
        /// </summary>
        [DispId(170), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        bool equals([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        [DispId(0xab), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object getMergedMenu();
        [DispId(0xac), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object getActiveControl();
        [DispId(0xad), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        bool getAcceptsChildren();
        [DispId(0xae), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        bool getChildOf([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        [DispId(0xaf), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), TypeLibFunc(0x40)]
        int getBorderStyle();
        [DispId(0xb0), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        int getTop();
        [DispId(0xb1), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object getService([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        [DispId(0xb2), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object getForm();
        [DispId(0xb3), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), TypeLibFunc(0x40)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object getIcon();
        [DispId(180), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        int getLeft();
        [DispId(0xb5), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), TypeLibFunc(0x40)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object getMenu();
        [DispId(0xb6), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string getName();
        [DispId(0xb7), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), TypeLibFunc(0x40)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object getCancelButton();
        [DispId(0xb8), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), TypeLibFunc(0x40)]
        void setShowInTaskbar([In] bool Parameter0);
        [DispId(0xb9), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), TypeLibFunc(0x40)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object getAcceptButton();
        [DispId(0xba), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object getDesktopBounds();
        [DispId(0xbc), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), TypeLibFunc(0x40)]
        int getWindowState();
        /// <summary>
        /// Returns a VARIANT, so an array arrives as a boxed managed array and an empty result
        /// arrives as null.
        /// </summary>
        [DispId(0xbd), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object getTabList();
        /// <summary>
        /// The one optional VARIANT lets callers call it with no argument, in which case
        /// Type.Missing is passed.
        /// </summary>
        [DispId(0xbf), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object invalidate([In, Out, Optional, MarshalAs(UnmanagedType.Struct)] ref object Parameter0);
        /// <summary>
        /// The name is passed as a BSTR. A null managed string marshals as a null BSTR, and
        /// whatever object the component returns comes back typed as IDispatch.
        /// </summary>
        [DispId(0xc0), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object getResource([In, MarshalAs(UnmanagedType.BStr)] string Parameter0);
        [DispId(0xc1), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object invoke([In, Out, MarshalAs(UnmanagedType.Struct)] ref object Parameter0, [In, Out, Optional, MarshalAs(UnmanagedType.Struct)] ref object Parameter1);
        [DispId(0xc2), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), TypeLibFunc(0x40)]
        void setBorderStyle([In] int Parameter0);
        /// <summary>
        /// Takes an IDispatch reference object and a bool. The returned IDispatch may be null,
        /// which surfaces as a null object reference.
        /// </summary>
        [DispId(0xc3), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object getNextControl([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In] bool Parameter1);
        /// <summary>
        /// Takes no arguments, and its bool result is computed entirely by the component.
        /// </summary>
        [DispId(0xc4), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        bool checkCloseDialog();
        [DispId(0xc5), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object getActiveMDIChild();
        [DispId(0xc6), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), TypeLibFunc(0x40)]
        bool getIsMDIContainer();
        [DispId(0xc7), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void removeOwnedForm([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        [DispId(200), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void sendToBack();
        [DispId(0xc9), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object getParent();
        [DispId(0xca), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), TypeLibFunc(0x40)]
        void setWindowState([In] int Parameter0);
        [DispId(0xcb), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), TypeLibFunc(0x40)]
        void setKeyPreview([In] bool Parameter0);
        [DispId(0xcc), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object setDesktopLocation([In, Out, MarshalAs(UnmanagedType.Struct)] ref object Parameter0, [In, Out, Optional, MarshalAs(UnmanagedType.Struct)] ref object Parameter1);
        [DispId(0xcd), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), TypeLibFunc(0x40)]
        bool shouldPersistBackColor();
        [DispId(0xce), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object getDisplayRect();
        [DispId(0xcf), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), TypeLibFunc(0x40)]
        bool shouldPersistForeColor();
        /// <summary>
        /// Passes an IDispatch data object and an int, and returns an int. Both ints are raw
        /// values, with no enum conversion on the managed side.
        /// </summary>
        [DispId(0xd0), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        int doDragDrop([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In] int Parameter1);
        [DispId(0xd1), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), TypeLibFunc(0x40)]
        bool getShowInTaskbar();
        /// <summary>
        /// Width travels as a BSTR in both directions. setIconsWidth, DispId 0xd5, takes a string
        /// as well, so any parsing of the text happens in the component.
        /// </summary>
        [DispId(210), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string getIconsWidthAsString();
        [DispId(0xd3), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object getMDIParent();
        [DispId(0xd4), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void addOnDestroyHandle([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        [DispId(0xd5), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void setIconsWidth([In, MarshalAs(UnmanagedType.BStr)] string Parameter0);
        /// <summary>
        /// Together with resumeLayout, these are separate dispatch calls. An exception between them
        /// is not caught here, so callers wanting a guaranteed resume need their own try/finally.
        /// </summary>
        [DispId(0xd6), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void suspendLayout();
        /// <summary>
        /// Takes an int index and returns an IDispatch. What happens for an index outside the range
        /// reported by getControlCount is decided by the component, not by this interface.
        /// </summary>
        [DispId(0xd7), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object getControl([In] int Parameter0);
        [DispId(0xd8), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object getRegion();
        /// <summary>
        /// The first VARIANT is required and the other three are optional, all in/out. getBounds
        /// returns an IDispatch instead of four values.
        /// </summary>
        [DispId(0xd9), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object setBounds([In, Out, MarshalAs(UnmanagedType.Struct)] ref object Parameter0, [In, Out, Optional, MarshalAs(UnmanagedType.Struct)] ref object Parameter1, [In, Out, Optional, MarshalAs(UnmanagedType.Struct)] ref object Parameter2, [In, Out, Optional, MarshalAs(UnmanagedType.Struct)] ref object Parameter3);
        [DispId(0xda), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void addOwnedForm([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        [DispId(0xdb), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), TypeLibFunc(0x40)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object getAutoScaleBaseSize();
        [DispId(220), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), TypeLibFunc(0x40)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object getAutoScrollMargin();
        [DispId(0xdd), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        bool getIsMenuBarContainer();
        [DispId(0xde), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void notify();
        /// <summary>
        /// Accepts a raw int with no validation, mirroring getDialogResult.
        /// </summary>
        [DispId(0xdf), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void setDialogResult([In] int Parameter0);
        [DispId(0xe0), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object getChildAtPoint([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        [DispId(0xe1), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object getMDIChildren();
        [DispId(0xe2), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        bool getDesignMode();
        [DispId(0xe4), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        bool contains([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        /// <summary>
        /// Takes an IDispatch object. setChoicesAsXmlFromElement, DispId 0x7c, is the other entry
        /// point for loading choices.
        /// </summary>
        [DispId(0xe5), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void setChoicesAsXml([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        [DispId(230), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), TypeLibFunc(0x40)]
        bool getKeyPreview();
        [DispId(0xe7), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object getOwnedForms();
        [DispId(0xe8), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object pointToScreen([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        /// <summary>
        /// The optional VARIANT may be omitted. The boxed return value can be null when the
        /// component leaves the result empty.
        /// </summary>
        [DispId(0xe9), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object performLayout([In, Out, Optional, MarshalAs(UnmanagedType.Struct)] ref object Parameter0);
        [DispId(0xea), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object rectToScreen([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        [DispId(0xeb), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object getPalette();
        [DispId(0xec), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        bool getCreated();
        [DispId(0xed), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object getContainer();
        [DispId(0xee), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void setComponentSite([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        [DispId(0xef), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), TypeLibFunc(0x40)]
        bool getAutoScale();
        [DispId(240), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object getBrush();
        /// <summary>
        /// Takes two ints by value, marshalled in declaration order. Swapping the arguments
        /// compiles but sends a different request.
        /// </summary>
        [DispId(0xf1), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void setLocation([In] int Parameter0, [In] int Parameter1);
        [DispId(0xf2), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object getClass();
        [DispId(0xf3), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        bool getModal();
        [DispId(0xf4), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        bool getTopLevel();
        [DispId(0xf5), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object getOwner();
        [DispId(0xf6), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        int getRight();
        [DispId(0xf7), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), TypeLibFunc(0x40)]
        bool shouldPersistFont();
        [DispId(0xf8), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        int getWidth();
        [DispId(0xf9), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), TypeLibFunc(0x40)]
        void setTopMost([In] bool Parameter0);
        [DispId(250), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), TypeLibFunc(0x40)]
        void setIcon([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        [DispId(0xfb), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void setLeft([In] int Parameter0);
        [DispId(0xfc), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), TypeLibFunc(0x40)]
        void setMenu([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        [DispId(0xfd), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void setName([In, MarshalAs(UnmanagedType.BStr)] string Parameter0);
        /// <summary>
        /// The same ordering caution applies here. setWidth and setHeight, DispIds 0x92 and 0x108,
        /// set one dimension each.
        /// </summary>
        [DispId(0xfe), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void setSize([In] int Parameter0, [In] int Parameter1);
        [DispId(0xff), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void remove([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        [DispId(0x100), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), TypeLibFunc(0x40)]
        bool getMinimizeBox();
        [DispId(0x101), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void notifyAll();
        [DispId(0x102), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void componentChanged();
        [DispId(0x103), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void setNewControls([In, MarshalAs(UnmanagedType.Struct)] object Parameter0);
        [DispId(260), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void select();
        [DispId(0x105), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void setTop([In] int Parameter0);
        [DispId(0x106), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        bool getInvokeRequired();
        [DispId(0x107), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void setTopLevel([In] bool Parameter0);
        [DispId(0x108), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void setHeight([In] int Parameter0);
        /// <summary>
        /// The optional VARIANT may be omitted and is then passed as Type.Missing. The result is a
        /// VARIANT, unlike getDialogResult, which returns an int, so callers must unbox it
        /// themselves.
        /// </summary>
        [DispId(0x109), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object showDialog([In, Out, Optional, MarshalAs(UnmanagedType.Struct)] ref object Parameter0);
        [DispId(0x10a), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void layoutMDI([In] int Parameter0);
        [DispId(0x10b), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), TypeLibFunc(0x40)]
        bool getMaximizeBox();
        [DispId(0x10c), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void cleanResources();
        /// <summary>
        /// Counterpart in shape to addOnCreateHandle. The runtime callable wrapper passed must be
        /// one the component can match against an earlier registration.
        /// </summary>
        [DispId(0x10d), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void removeOnCreateHandle([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        [DispId(270), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), TypeLibFunc(0x40)]
        void setMinimizeBox([In] bool Parameter0);
        [DispId(0x10f), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void update();
        [DispId(0x110), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), TypeLibFunc(0x40)]
        void setAutoScroll([In] bool Parameter0);
        /// <summary>
        /// Mirrors addOnDispose, DispId 0x123. Both take IDispatch arguments and return nothing.
        /// </summary>
        [DispId(0x111), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void removeOnDispose([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        [DispId(0x112), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        int getControlCount();
        [DispId(0x113), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object getComponentSite();
        [DispId(0x114), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        int getControlIndex();
        [DispId(0x115), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), TypeLibFunc(0x40)]
        void setCancelButton([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        [DispId(0x116), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object getDesktopLocation();
        [DispId(0x117), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), TypeLibFunc(0x40)]
        void setAcceptButton([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        [DispId(280), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), TypeLibFunc(0x40)]
        void resetFont();
        [DispId(0x119), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), TypeLibFunc(0x40)]
        void setMaximizeBox([In] bool Parameter0);
        [DispId(0x11a), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), TypeLibFunc(0x40)]
        void setStartPosition([In] int Parameter0);
        [DispId(0x11b), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), TypeLibFunc(0x40)]
        bool getTopMost();
        [DispId(0x11c), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), TypeLibFunc(0x40)]
        void setHelpButton([In] bool Parameter0);
        [DispId(0x11d), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        bool canFocus();
        [DispId(0x11e), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), TypeLibFunc(0x40)]
        void setAutoScrollPosition([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        [DispId(0x11f), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), TypeLibFunc(0x40)]
        void resetBackColor();
        [DispId(0x120), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), TypeLibFunc(0x40)]
        int getPaletteMode();
        [DispId(0x121), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        bool getDisposing();
        /// <summary>
        /// Calls the component's dispatch member only. It does not release the runtime callable
        /// wrapper, which is handled separately by the runtime, for example through
        /// Marshal.ReleaseComObject.
        /// </summary>
        [DispId(290), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void dispose();
        /// <summary>
        /// Registers an IDispatch object, as addOnCreateHandle and addOnDestroyHandle do. The
        /// interface itself does not pair each add with its removal.
        /// </summary>
        [DispId(0x123), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void addOnDispose([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        [DispId(0x124), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void createControl();
        [DispId(0x125), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), TypeLibFunc(0x40)]
        bool getAutoScroll();
        [DispId(0x126), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void setCapture([In] bool Parameter0);
        [DispId(0x127), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void removeOnDestroyHandle([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        /// <summary>
        /// Takes and returns nothing, the same shape as sendToBack under DispId 200.
        /// </summary>
        [DispId(0x128), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void bringToFront();
    }
}
