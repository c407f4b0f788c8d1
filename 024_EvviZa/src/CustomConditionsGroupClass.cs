/*
 * Gives .NET code a runtime-callable wrapper for one COM coclass; no member has a managed body.
 * Creating the class creates the COM object named by the class GUID. Each later call goes into
 * that same object, with arguments converted by their marshaling attributes: objects cross as
 * IDispatch pointers, strings as BSTRs, and Struct-marked values as VARIANTs. Every call shares
 * that object's state, including the event connection set up through the source-interface list.
 * Nothing in the wrapper enforces an order of calls, so any ordering rule belongs to the
 * component.
 */
namespace EvviZa
{
    using System;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    /// <summary>
    /// ComImport is what allows every member to be extern, and it makes the Guid the class
    /// identifier, so `new CustomConditionsGroupClass()` asks COM for that coclass and wraps the
    /// result. ComSourceInterfaces names the events interface in a string ending in two nulls.
    /// Handlers attached through the implemented event interface are therefore connected to the
    /// object's event source. The wrapper holds one COM reference until it is collected or passed
    /// to Marshal.ReleaseComObject.
    /// </summary>
    [ComImport, Guid("2A0A7460-F333-41FC-AB7B-0986DFFB84F6"), ComSourceInterfaces("EvviZa._CustomConditionsGroupEvents\0\0"), ClassInterface((short) 0), TypeLibType((short) 34)]
    public class CustomConditionsGroupClass : _CustomConditionsGroup, CustomConditionsGroup, _CustomConditionsGroupEvents_Event
    {
        /// <summary>
        /// Parameter0 crosses as an IDispatch pointer, so it must be a COM-visible object or
        /// another wrapper, and null goes across as a null pointer. DispId 100 is 0x64, the lowest
        /// identifier here, and the identifiers rise in declaration order from it. Late-bound
        /// callers reach a member only through its DispId, so changing one sends those calls to a
        /// different member of the component.
        /// </summary>
        [DispId(100), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void add([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        /// <summary>
        /// Every member combines PreserveSig with InternalCall, so the runtime supplies the call
        /// using the signature exactly as written. There is no managed code to step into, and
        /// overriding one of these virtual members in a subclass replaces the forwarding to the
        /// component.
        /// </summary>
        [DispId(0x66), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void hide();
        [DispId(0x67), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void show();
        /// <summary>
        /// Both arguments are optional VARIANTs passed by reference. C# may leave out `ref` and the
        /// optional arguments on COM interop calls, and the runtime then sends Missing in their
        /// place. Because the arguments are In and Out, the component may write into them, so the
        /// caller's variables hold the written values afterward. The VARIANT result comes back
        /// boxed as object, and an empty VARIANT becomes null.
        /// </summary>
        [DispId(0x69), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Struct)]
        public virtual extern object wait([In, Out, Optional, MarshalAs(UnmanagedType.Struct)] ref object Parameter0, [In, Out, Optional, MarshalAs(UnmanagedType.Struct)] ref object Parameter1);
        /// <summary>
        /// The three ints pass by value as 32-bit numbers and the int result comes back unchanged;
        /// this wrapper checks none of their ranges.
        /// </summary>
        [DispId(0x6a), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern int sendMessage([In] int Parameter0, [In] int Parameter1, [In] int Parameter2);
        /// <summary>
        /// The bool result crosses as a VARIANT_BOOL, the default for COM signatures: -1 becomes
        /// true and 0 becomes false.
        /// </summary>
        [DispId(0x6b), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern bool getRecreatingHandle();
        [DispId(0x6c), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern bool getIsMDIChild();
        /// <summary>
        /// TypeLibFunc only records flags copied from the type library. It does not change
        /// marshaling, so this member is called the same way as the members without it.
        /// </summary>
        [DispId(0x6d), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), TypeLibFunc(0x40)]
        public virtual extern bool getHelpButton();
        /// <summary>
        /// The int passes by value. Its allowed values are defined by the component, and nothing
        /// here limits them.
        /// </summary>
        [DispId(110), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), TypeLibFunc(0x40)]
        public virtual extern void setPaletteMode([In] int Parameter0);
        /// <summary>
        /// The parent goes across as an interface pointer, so the COM side may keep a reference to
        /// it after the managed caller has dropped its own.
        /// </summary>
        [DispId(0x70), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void setParent([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        [DispId(0x71), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), TypeLibFunc(0x40)]
        public virtual extern void resetForeColor();
        [DispId(0x72), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void close();
        /// <summary>
        /// The bool result is converted from VARIANT_BOOL. Read it right after the call, because it
        /// reports the component's answer at that moment only.
        /// </summary>
        [DispId(0x73), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern bool focus();
        /// <summary>
        /// The returned IDispatch is wrapped in a new runtime-callable wrapper, which keeps its own
        /// COM reference until it is collected or released. The no-argument shape differs from
        /// createGraphics at DispId 0xa3, which takes one optional VARIANT by reference.
        /// </summary>
        [DispId(0x74), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object createWindowGraphics();
        [DispId(0x75), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), TypeLibFunc(0x40)]
        public virtual extern int getStartPosition();
        /// <summary>
        /// Only the first reference argument is required; the second is Optional. For example,
        /// calling scale(ref a) sends the value of a and sends Missing for the second argument.
        /// Both may come back changed, and the result is a VARIANT unboxed as object.
        /// </summary>
        [DispId(0x76), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Struct)]
        public virtual extern object scale([In, Out, MarshalAs(UnmanagedType.Struct)] ref object Parameter0, [In, Out, Optional, MarshalAs(UnmanagedType.Struct)] ref object Parameter1);
        /// <summary>
        /// Takes an IDispatch in the same way as setParent, but through its own DispId, 0x77, so
        /// the two calls reach separate members of the component.
        /// </summary>
        [DispId(0x77), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void setMDIParent([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        [DispId(120), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern int getBottom();
        /// <summary>
        /// The result is an untyped IDispatch wrapper. Its members can be reached through late
        /// binding, for example with C# dynamic, or by casting to an interface the object
        /// implements.
        /// </summary>
        [DispId(0x79), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object getBounds();
        /// <summary>
        /// Stores an object on the COM side through an IDispatch argument; getPaletteSource at
        /// DispId 0x9c returns an IDispatch through the same kind of wrapper.
        /// </summary>
        [DispId(0x7a), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), TypeLibFunc(0x40)]
        public virtual extern void setPaletteSource([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        /// <summary>
        /// Takes and returns nothing, so its effect can be seen only through the component's
        /// getters.
        /// </summary>
        [DispId(0x7b), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void resumeLayout();
        /// <summary>
        /// This member is separate from Object.GetHashCode. Calling GetHashCode on the wrapper runs
        /// the managed method and never reaches this DispId.
        /// </summary>
        [DispId(0x7c), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern int hashCode();
        /// <summary>
        /// Takes one IDispatch argument. removeOnCreateHandle at DispId 0x110 has the same shape,
        /// so passing the same object to both is the way to pair them.
        /// </summary>
        [DispId(0x7d), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void addOnCreateHandle([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        /// <summary>
        /// Takes an IDispatch argument; getRegion at DispId 0xd9 returns one through a fresh
        /// wrapper.
        /// </summary>
        [DispId(0x7e), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void setRegion([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        [DispId(0x7f), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void notifyPaletteChange();
        /// <summary>
        /// The bool goes across as a VARIANT_BOOL, so true is sent as -1 and false as 0.
        /// </summary>
        [DispId(0x80), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), TypeLibFunc(0x40)]
        public virtual extern void setControlBox([In] bool Parameter0);
        [DispId(130), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern bool canSelect();
        [DispId(0x83), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern bool getCapture();
        /// <summary>
        /// The result is a VARIANT and its contents depend on the component. A VARIANT holding a
        /// SAFEARRAY arrives as a managed array, and an empty one arrives as null, so check the
        /// runtime type before casting.
        /// </summary>
        [DispId(0x84), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Struct)]
        public virtual extern object getControls();
        /// <summary>
        /// The point argument and the result are both IDispatch objects. The result is a new
        /// wrapper, not the argument returned to the caller.
        /// </summary>
        [DispId(0x85), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object pointToClient([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        /// <summary>
        /// Takes two VARIANTs by reference, the first required and the second optional. setSize at
        /// DispId 0x100 takes two plain ints instead, so the two members cannot be swapped without
        /// changing the arguments.
        /// </summary>
        [DispId(0x86), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Struct)]
        public virtual extern object setClientSize([In, Out, MarshalAs(UnmanagedType.Struct)] ref object Parameter0, [In, Out, Optional, MarshalAs(UnmanagedType.Struct)] ref object Parameter1);
        /// <summary>
        /// Returns the component's int unchanged. setDialogResult at DispId 0xe1 writes an int
        /// through the same kind of by-value argument.
        /// </summary>
        [DispId(0x87), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern int getDialogResult();
        [DispId(0x88), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object rectToClient([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        [DispId(0x89), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object getMDIClient();
        [DispId(0x8a), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern bool getFocused();
        [DispId(0x8b), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void setBrush([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        /// <summary>
        /// Passing null sends a null interface pointer; any check on the argument happens inside
        /// the component.
        /// </summary>
        [DispId(140), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void setActiveControl([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        [DispId(0x8d), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), TypeLibFunc(0x40)]
        public virtual extern void setIsMDIContainer([In] bool Parameter0);
        /// <summary>
        /// The five arguments are positional: an IDispatch followed by four bools, each converted
        /// to VARIANT_BOOL. Because the four bools share one type, swapping two of them still
        /// compiles but sends different values.
        /// </summary>
        [DispId(0x8e), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern bool selectNextControl([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In] bool Parameter1, [In] bool Parameter2, [In] bool Parameter3, [In] bool Parameter4);
        [DispId(0x8f), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void setOwner([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        [DispId(0x90), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), TypeLibFunc(0x40)]
        public virtual extern bool shouldPersistAutoScrollPosition();
        /// <summary>
        /// The int passes by value; getWidth at DispId 250 (0xfa) reads the width back as an int.
        /// </summary>
        [DispId(0x91), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void setWidth([In] int Parameter0);
        [DispId(0x92), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), TypeLibFunc(0x40)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object getAutoScrollPosition();
        [DispId(0x94), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object getParentForm();
        /// <summary>
        /// The bool is sent as a VARIANT_BOOL; getAutoScale at DispId 0xf1 reads it back.
        /// </summary>
        [DispId(0x95), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), TypeLibFunc(0x40)]
        public virtual extern void setAutoScale([In] bool Parameter0);
        [DispId(150), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), TypeLibFunc(0x40)]
        public virtual extern bool getControlBox();
        /// <summary>
        /// The argument is a by-value VARIANT. The component gets a copy for this call and cannot
        /// change the caller's variable, unlike setXMLElement at DispId 0xc5, which takes its
        /// VARIANT by reference.
        /// </summary>
        [DispId(0x97), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void setControls([In, MarshalAs(UnmanagedType.Struct)] object Parameter0);
        /// <summary>
        /// The single reference argument is required. The component may write into it, and it also
        /// returns a separate VARIANT result.
        /// </summary>
        [DispId(0x98), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Struct)]
        public virtual extern object setAutoScaleBaseSize([In, Out, MarshalAs(UnmanagedType.Struct)] ref object Parameter0);
        /// <summary>
        /// The first reference argument must be supplied and the second may be left out, which
        /// sends Missing; both are In and Out.
        /// </summary>
        [DispId(0x99), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Struct)]
        public virtual extern object setAutoScrollMargin([In, Out, MarshalAs(UnmanagedType.Struct)] ref object Parameter0, [In, Out, Optional, MarshalAs(UnmanagedType.Struct)] ref object Parameter1);
        /// <summary>
        /// Takes one IDispatch argument and returns nothing.
        /// </summary>
        [DispId(0x9a), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void timeTriggered([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        /// <summary>
        /// Converted from VARIANT_BOOL like the other bool getters; getCreated at DispId 0xee is a
        /// separate member with the same shape.
        /// </summary>
        [DispId(0x9b), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern bool getHandleCreated();
        [DispId(0x9c), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), TypeLibFunc(0x40)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object getPaletteSource();
        [DispId(0x9d), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object getClientRect();
        [DispId(0x9e), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), TypeLibFunc(0x40)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object getClientSize();
        /// <summary>
        /// Four VARIANTs by reference, only the first required. For example, passing two arguments
        /// sends Missing for the third and fourth. setBounds at DispId 0xda has the same shape, so
        /// both are called the same way.
        /// </summary>
        [DispId(0x9f), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Struct)]
        public virtual extern object setDesktopBounds([In, Out, MarshalAs(UnmanagedType.Struct)] ref object Parameter0, [In, Out, Optional, MarshalAs(UnmanagedType.Struct)] ref object Parameter1, [In, Out, Optional, MarshalAs(UnmanagedType.Struct)] ref object Parameter2, [In, Out, Optional, MarshalAs(UnmanagedType.Struct)] ref object Parameter3);
        /// <summary>
        /// The handle comes back as a 32-bit int exactly as the component returns it; the wrapper
        /// does not turn it into an IntPtr.
        /// </summary>
        [DispId(160), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern int getHandle();
        [DispId(0xa2), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern int getHeight();
        /// <summary>
        /// The one reference argument may be left out, in which case Missing is sent. The result is
        /// a VARIANT, not the IDispatch that createWindowGraphics returns.
        /// </summary>
        [DispId(0xa3), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Struct)]
        public virtual extern object createGraphics([In, Out, Optional, MarshalAs(UnmanagedType.Struct)] ref object Parameter0);
        /// <summary>
        /// The message argument crosses as IDispatch and the bool answer is converted from
        /// VARIANT_BOOL.
        /// </summary>
        [DispId(0xa4), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern bool preProcessMessage([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        [DispId(0xa5), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object getTopLevelControl();
        /// <summary>
        /// The BSTR result becomes a managed string, and a null BSTR becomes null. Calling ToString
        /// on the wrapper runs the managed method and does not reach this member.
        /// </summary>
        [DispId(0xa6), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.BStr)]
        public virtual extern string toString();
        /// <summary>
        /// Sends an index as an int; getControlIndex at DispId 0x117 reads the current value back.
        /// </summary>
        [DispId(0xa7), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void setControlIndex([In] int Parameter0);
        /// <summary>
        /// Same argument shape as invoke at DispId 0xc1: a required VARIANT, then an optional one,
        /// both by reference, with a VARIANT result.
        /// </summary>
        [DispId(0xa8), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Struct)]
        public virtual extern object invokeAsync([In, Out, MarshalAs(UnmanagedType.Struct)] ref object Parameter0, [In, Out, Optional, MarshalAs(UnmanagedType.Struct)] ref object Parameter1);
        /// <summary>
        /// Compares through the component. Object.Equals on the wrapper stays managed and does not
        /// call this DispId.
        /// </summary>
        [DispId(0xa9), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern bool equals([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        [DispId(170), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object getMergedMenu();
        [DispId(0xab), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object getActiveControl();
        [DispId(0xac), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern bool getAcceptsChildren();
        /// <summary>
        /// Returns a BSTR converted to a string; a null BSTR arrives as null, so check before using
        /// the result.
        /// </summary>
        [DispId(0xad), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.BStr)]
        public virtual extern string getUserName();
        /// <summary>
        /// The IDispatch argument is compared by the component, and the answer comes back as a
        /// VARIANT_BOOL converted to bool.
        /// </summary>
        [DispId(0xae), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern bool getChildOf([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        [DispId(0xaf), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), TypeLibFunc(0x40)]
        public virtual extern int getBorderStyle();
        [DispId(0xb0), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern int getTop();
        /// <summary>
        /// Both the argument and the result are IDispatch. A null result means the component
        /// returned no object.
        /// </summary>
        [DispId(0xb1), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object getService([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        [DispId(0xb2), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object getForm();
        [DispId(0xb3), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), TypeLibFunc(0x40)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object getIcon();
        /// <summary>
        /// Returns an int position; setLeft at DispId 0xfd writes it.
        /// </summary>
        [DispId(180), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern int getLeft();
        [DispId(0xb5), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), TypeLibFunc(0x40)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object getMenu();
        [DispId(0xb6), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.BStr)]
        public virtual extern string getName();
        [DispId(0xb7), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), TypeLibFunc(0x40)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object getCancelButton();
        [DispId(0xb8), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), TypeLibFunc(0x40)]
        public virtual extern void setShowInTaskbar([In] bool Parameter0);
        [DispId(0xb9), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), TypeLibFunc(0x40)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object getAcceptButton();
        [DispId(0xba), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object getDesktopBounds();
        [DispId(0xbc), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), TypeLibFunc(0x40)]
        public virtual extern int getWindowState();
        /// <summary>
        /// The result is a VARIANT whose shape is set by the component, arriving as a managed array
        /// if it holds a SAFEARRAY.
        /// </summary>
        [DispId(0xbd), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Struct)]
        public virtual extern object getTabList();
        /// <summary>
        /// The one reference argument is optional; leaving it out sends Missing.
        /// </summary>
        [DispId(0xbf), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Struct)]
        public virtual extern object invalidate([In, Out, Optional, MarshalAs(UnmanagedType.Struct)] ref object Parameter0);
        /// <summary>
        /// The key goes across as a BSTR, so null becomes a null BSTR, and the result is a new
        /// IDispatch wrapper or null.
        /// </summary>
        [DispId(0xc0), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object getResource([In, MarshalAs(UnmanagedType.BStr)] string Parameter0);
        /// <summary>
        /// The first VARIANT is required and the second optional. Both are by reference, so the
        /// call may overwrite the caller's variables.
        /// </summary>
        [DispId(0xc1), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Struct)]
        public virtual extern object invoke([In, Out, MarshalAs(UnmanagedType.Struct)] ref object Parameter0, [In, Out, Optional, MarshalAs(UnmanagedType.Struct)] ref object Parameter1);
        [DispId(0xc2), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), TypeLibFunc(0x40)]
        public virtual extern void setBorderStyle([In] int Parameter0);
        /// <summary>
        /// The bool is a VARIANT_BOOL flag sent alongside the starting IDispatch; the result is
        /// another IDispatch wrapper.
        /// </summary>
        [DispId(0xc3), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object getNextControl([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In] bool Parameter1);
        /// <summary>
        /// Returns the component's bool answer; nothing in the wrapper acts on it.
        /// </summary>
        [DispId(0xc4), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern bool checkCloseDialog();
        /// <summary>
        /// The VARIANT is passed by reference and is required, so the caller must pass a variable,
        /// and that variable may hold a different value after the call. getXMLElement at DispId
        /// 0xdb returns an IDispatch instead.
        /// </summary>
        [DispId(0xc5), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void setXMLElement([In, Out, MarshalAs(UnmanagedType.Struct)] ref object Parameter0);
        [DispId(0xc6), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object getActiveMDIChild();
        [DispId(0xc7), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), TypeLibFunc(0x40)]
        public virtual extern bool getIsMDIContainer();
        /// <summary>
        /// Takes the same single IDispatch argument as addOwnedForm at DispId 220 (0xdc).
        /// </summary>
        [DispId(200), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void removeOwnedForm([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        /// <summary>
        /// Takes and returns nothing; bringToFront at DispId 0x12b has the same shape.
        /// </summary>
        [DispId(0xc9), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void sendToBack();
        [DispId(0xca), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object getParent();
        [DispId(0xcb), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), TypeLibFunc(0x40)]
        public virtual extern void setWindowState([In] int Parameter0);
        /// <summary>
        /// The whole value is one BSTR. Any list structure inside the string is defined by the
        /// component, and null is sent as a null BSTR.
        /// </summary>
        [DispId(0xcc), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void setProjectsUids([In, MarshalAs(UnmanagedType.BStr)] string Parameter0);
        [DispId(0xcd), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), TypeLibFunc(0x40)]
        public virtual extern void setKeyPreview([In] bool Parameter0);
        /// <summary>
        /// Two VARIANTs by reference, the second optional; the component may write into either.
        /// </summary>
        [DispId(0xce), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Struct)]
        public virtual extern object setDesktopLocation([In, Out, MarshalAs(UnmanagedType.Struct)] ref object Parameter0, [In, Out, Optional, MarshalAs(UnmanagedType.Struct)] ref object Parameter1);
        [DispId(0xcf), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), TypeLibFunc(0x40)]
        public virtual extern bool shouldPersistBackColor();
        [DispId(0xd0), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object getDisplayRect();
        [DispId(0xd1), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), TypeLibFunc(0x40)]
        public virtual extern bool shouldPersistForeColor();
        /// <summary>
        /// An IDispatch and an int go in and an int comes back; the meaning of each int is defined
        /// by the component.
        /// </summary>
        [DispId(210), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern int doDragDrop([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In] int Parameter1);
        [DispId(0xd3), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), TypeLibFunc(0x40)]
        public virtual extern bool getShowInTaskbar();
        [DispId(0xd4), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object getMDIParent();
        /// <summary>
        /// Takes the same one IDispatch argument as removeOnDestroyHandle at DispId 0x12a.
        /// </summary>
        [DispId(0xd5), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void addOnDestroyHandle([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        /// <summary>
        /// The flag is sent as a VARIANT_BOOL, -1 for true and 0 for false. No getter for it exists
        /// in this class, so the component keeps the only copy.
        /// </summary>
        [DispId(0xd6), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void setUsedInExternalFilter([In] bool Parameter0);
        /// <summary>
        /// Takes and returns nothing; resumeLayout at DispId 0x7b has the same shape.
        /// </summary>
        [DispId(0xd7), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void suspendLayout();
        /// <summary>
        /// The index passes as an int with no range check in the wrapper. getControlCount at DispId
        /// 0x115 reports the count the component holds.
        /// </summary>
        [DispId(0xd8), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object getControl([In] int Parameter0);
        [DispId(0xd9), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object getRegion();
        /// <summary>
        /// Same shape as setDesktopBounds: four VARIANTs by reference and only the first required.
        /// </summary>
        [DispId(0xda), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Struct)]
        public virtual extern object setBounds([In, Out, MarshalAs(UnmanagedType.Struct)] ref object Parameter0, [In, Out, Optional, MarshalAs(UnmanagedType.Struct)] ref object Parameter1, [In, Out, Optional, MarshalAs(UnmanagedType.Struct)] ref object Parameter2, [In, Out, Optional, MarshalAs(UnmanagedType.Struct)] ref object Parameter3);
        [DispId(0xdb), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object getXMLElement();
        [DispId(220), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void addOwnedForm([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        [DispId(0xdd), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), TypeLibFunc(0x40)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object getAutoScaleBaseSize();
        [DispId(0xde), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), TypeLibFunc(0x40)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object getAutoScrollMargin();
        [DispId(0xdf), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern bool getIsMenuBarContainer();
        /// <summary>
        /// This is the component's own member, unrelated to Monitor.Pulse; notifyAll at DispId
        /// 0x103 is a separate member with the same shape.
        /// </summary>
        [DispId(0xe0), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void notify();
        [DispId(0xe1), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void setDialogResult([In] int Parameter0);
        [DispId(0xe2), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object getChildAtPoint([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        /// <summary>
        /// The VARIANT result may hold an array or be null when empty; test its runtime type before
        /// use.
        /// </summary>
        [DispId(0xe3), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Struct)]
        public virtual extern object getMDIChildren();
        [DispId(0xe4), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern bool getDesignMode();
        /// <summary>
        /// The field name crosses as a BSTR and the second argument as IDispatch. Neither is
        /// optional, so both must be given, and null is sent as a null pointer. The VARIANT result
        /// arrives as a managed array when it holds a SAFEARRAY, so its element types follow
        /// whatever the component stored.
        /// </summary>
        [DispId(230), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Struct)]
        public virtual extern object getDistinctValuesForField([In, MarshalAs(UnmanagedType.BStr)] string Parameter0, [In, MarshalAs(UnmanagedType.IDispatch)] object Parameter1);
        /// <summary>
        /// The IDispatch argument is checked by the component, which returns a VARIANT_BOOL
        /// converted to bool.
        /// </summary>
        [DispId(0xe7), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern bool contains([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        [DispId(0xe8), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), TypeLibFunc(0x40)]
        public virtual extern bool getKeyPreview();
        /// <summary>
        /// Returns a VARIANT of the same kind as getMDIChildren; cast only after checking the
        /// runtime type.
        /// </summary>
        [DispId(0xe9), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Struct)]
        public virtual extern object getOwnedForms();
        [DispId(0xea), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object pointToScreen([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        /// <summary>
        /// The one reference argument is optional, and Missing is sent when it is left out.
        /// </summary>
        [DispId(0xeb), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Struct)]
        public virtual extern object performLayout([In, Out, Optional, MarshalAs(UnmanagedType.Struct)] ref object Parameter0);
        [DispId(0xec), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object rectToScreen([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        [DispId(0xed), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object getPalette();
        [DispId(0xee), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern bool getCreated();
        [DispId(0xef), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object getContainer();
        /// <summary>
        /// Stores an IDispatch on the COM side; getComponentSite at DispId 0x116 returns it through
        /// a new wrapper.
        /// </summary>
        [DispId(240), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void setComponentSite([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        [DispId(0xf1), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), TypeLibFunc(0x40)]
        public virtual extern bool getAutoScale();
        [DispId(0xf2), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object getBrush();
        /// <summary>
        /// Two ints pass positionally by value; nothing here fixes which one is horizontal.
        /// </summary>
        [DispId(0xf3), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void setLocation([In] int Parameter0, [In] int Parameter1);
        [DispId(0xf4), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object getClass();
        [DispId(0xf5), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern bool getModal();
        [DispId(0xf6), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern bool getTopLevel();
        [DispId(0xf7), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object getOwner();
        [DispId(0xf8), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern int getRight();
        [DispId(0xf9), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), TypeLibFunc(0x40)]
        public virtual extern bool shouldPersistFont();
        [DispId(250), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern int getWidth();
        [DispId(0xfb), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), TypeLibFunc(0x40)]
        public virtual extern void setTopMost([In] bool Parameter0);
        [DispId(0xfc), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), TypeLibFunc(0x40)]
        public virtual extern void setIcon([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        [DispId(0xfd), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void setLeft([In] int Parameter0);
        [DispId(0xfe), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), TypeLibFunc(0x40)]
        public virtual extern void setMenu([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        /// <summary>
        /// The name crosses as a BSTR; getName at DispId 0xb6 reads it back as a string.
        /// </summary>
        [DispId(0xff), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void setName([In, MarshalAs(UnmanagedType.BStr)] string Parameter0);
        /// <summary>
        /// Two ints by value. Unlike setClientSize, neither may be left out and nothing is written
        /// back.
        /// </summary>
        [DispId(0x100), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void setSize([In] int Parameter0, [In] int Parameter1);
        /// <summary>
        /// Takes one IDispatch argument, the same shape as add at DispId 100.
        /// </summary>
        [DispId(0x101), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void remove([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        [DispId(0x102), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), TypeLibFunc(0x40)]
        public virtual extern bool getMinimizeBox();
        [DispId(0x103), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void notifyAll();
        [DispId(260), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void componentChanged();
        /// <summary>
        /// Takes a by-value VARIANT like setControls, but through a different DispId, 0x105.
        /// </summary>
        [DispId(0x105), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void setNewControls([In, MarshalAs(UnmanagedType.Struct)] object Parameter0);
        [DispId(0x106), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void select();
        [DispId(0x107), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void setTop([In] int Parameter0);
        [DispId(0x108), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern bool getInvokeRequired();
        [DispId(0x109), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void setTopLevel([In] bool Parameter0);
        [DispId(0x10a), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void setHeight([In] int Parameter0);
        /// <summary>
        /// The one reference argument may be left out. The VARIANT result is boxed, so an int the
        /// component returns arrives as a boxed int.
        /// </summary>
        [DispId(0x10b), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Struct)]
        public virtual extern object showDialog([In, Out, Optional, MarshalAs(UnmanagedType.Struct)] ref object Parameter0);
        /// <summary>
        /// The int argument passes by value, and its meaning is set by the component.
        /// </summary>
        [DispId(0x10c), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void layoutMDI([In] int Parameter0);
        [DispId(0x10d), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), TypeLibFunc(0x40)]
        public virtual extern bool getMaximizeBox();
        /// <summary>
        /// Takes no arguments, so it works only on state already set on the component.
        /// </summary>
        [DispId(270), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void layoutConditions();
        /// <summary>
        /// Both VARIANTs are optional and by reference. A call with none sends Missing twice, and
        /// any value the component writes into supplied arguments is visible to the caller
        /// afterward.
        /// </summary>
        [DispId(0x10f), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Struct)]
        public virtual extern object getConditions([In, Out, Optional, MarshalAs(UnmanagedType.Struct)] ref object Parameter0, [In, Out, Optional, MarshalAs(UnmanagedType.Struct)] ref object Parameter1);
        [DispId(0x110), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void removeOnCreateHandle([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        [DispId(0x111), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), TypeLibFunc(0x40)]
        public virtual extern void setMinimizeBox([In] bool Parameter0);
        [DispId(0x112), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void update();
        [DispId(0x113), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), TypeLibFunc(0x40)]
        public virtual extern void setAutoScroll([In] bool Parameter0);
        /// <summary>
        /// Takes one IDispatch argument, the same shape as addOnDispose at DispId 0x126.
        /// </summary>
        [DispId(0x114), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void removeOnDispose([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        /// <summary>
        /// Returns an int count, which bounds the index a caller would pass to getControl.
        /// </summary>
        [DispId(0x115), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern int getControlCount();
        [DispId(0x116), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object getComponentSite();
        [DispId(0x117), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern int getControlIndex();
        [DispId(280), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), TypeLibFunc(0x40)]
        public virtual extern void setCancelButton([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        [DispId(0x119), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object getDesktopLocation();
        [DispId(0x11a), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), TypeLibFunc(0x40)]
        public virtual extern void setAcceptButton([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        [DispId(0x11b), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), TypeLibFunc(0x40)]
        public virtual extern void resetFont();
        [DispId(0x11c), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), TypeLibFunc(0x40)]
        public virtual extern void setMaximizeBox([In] bool Parameter0);
        [DispId(0x11d), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), TypeLibFunc(0x40)]
        public virtual extern void setStartPosition([In] int Parameter0);
        [DispId(0x11e), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), TypeLibFunc(0x40)]
        public virtual extern bool getTopMost();
        [DispId(0x11f), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), TypeLibFunc(0x40)]
        public virtual extern void setHelpButton([In] bool Parameter0);
        /// <summary>
        /// Returns a VARIANT_BOOL converted to bool; canSelect at DispId 130 (0x82) is a separate
        /// member with the same shape.
        /// </summary>
        [DispId(0x120), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern bool canFocus();
        [DispId(0x121), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), TypeLibFunc(0x40)]
        public virtual extern void setAutoScrollPosition([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        [DispId(290), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), TypeLibFunc(0x40)]
        public virtual extern void resetBackColor();
        [DispId(0x123), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), TypeLibFunc(0x40)]
        public virtual extern int getPaletteMode();
        /// <summary>
        /// Converted from VARIANT_BOOL; its value is the component's, read at call time.
        /// </summary>
        [DispId(0x124), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern bool getDisposing();
        /// <summary>
        /// This is the component's own dispose member. It does not release the wrapper's COM
        /// reference, which stays held until Marshal.ReleaseComObject is called or the wrapper is
        /// collected.
        /// </summary>
        [DispId(0x125), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void dispose();
        [DispId(0x126), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void addOnDispose([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        /// <summary>
        /// Takes and returns nothing, so its effect can be seen only through getters such as
        /// getCreated or getHandleCreated.
        /// </summary>
        [DispId(0x127), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void createControl();
        [DispId(0x128), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), TypeLibFunc(0x40)]
        public virtual extern bool getAutoScroll();
        /// <summary>
        /// The bool is sent as a VARIANT_BOOL; getCapture at DispId 0x83 reads it back.
        /// </summary>
        [DispId(0x129), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void setCapture([In] bool Parameter0);
        /// <summary>
        /// Takes the same one IDispatch argument as addOnDestroyHandle at DispId 0xd5.
        /// </summary>
        [DispId(0x12a), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void removeOnDestroyHandle([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        /// <summary>
        /// Last member in DispId order at 0x12b; it takes and returns nothing.
        /// </summary>
        [DispId(0x12b), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void bringToFront();

        // The events of _CustomConditionsGroupEvents, advised through _CustomConditionsGroupEvents_EventProvider.
        public virtual extern event _CustomConditionsGroupEvents_clickEventHandler click;
        public virtual extern event _CustomConditionsGroupEvents_helpEventHandler help;
        public virtual extern event _CustomConditionsGroupEvents_moveEventHandler move;
        public virtual extern event _CustomConditionsGroupEvents_keyUpEventHandler keyUp;
        public virtual extern event _CustomConditionsGroupEvents_paintEventHandler paint;
        public virtual extern event _CustomConditionsGroupEvents_keyDownEventHandler keyDown;
        public virtual extern event _CustomConditionsGroupEvents_doubleClickEventHandler doubleClick;
        public virtual extern event _CustomConditionsGroupEvents_RequestResizeEventHandler RequestResize;
        public virtual extern event _CustomConditionsGroupEvents_layoutEventHandler layout;
        public virtual extern event _CustomConditionsGroupEvents_RequestUpdateEventHandler RequestUpdate;
        public virtual extern event _CustomConditionsGroupEvents_mouseDownEventHandler mouseDown;
        public virtual extern event _CustomConditionsGroupEvents_mouseMoveEventHandler mouseMove;
        public virtual extern event _CustomConditionsGroupEvents_keyPressEventHandler keyPress;
        public virtual extern event _CustomConditionsGroupEvents_resizeEventHandler resize;
        public virtual extern event _CustomConditionsGroupEvents_mouseEnterEventHandler mouseEnter;
        public virtual extern event _CustomConditionsGroupEvents_mouseLeaveEventHandler mouseLeave;
        public virtual extern event _CustomConditionsGroupEvents_mouseWheelEventHandler mouseWheel;
        public virtual extern event _CustomConditionsGroupEvents_mouseUpEventHandler mouseUp;
    }
}
