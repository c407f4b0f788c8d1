/*
 * Declares a COM class so that .NET code can create the component with new and call its members
 * through the runtime's COM interop layer. Every member is an extern with no managed body. The
 * runtime forwards each call to the live COM object and marshals each argument as its attributes
 * say: IDispatch pointers for object references, VARIANTs for loosely typed values, BSTRs for
 * text, and plain 32-bit ints and Booleans by value. Each member is bound to the component by its
 * DispId, so the number decides which component function runs, not the method name. Apart from the
 * runtime's reference to the COM object, no state is kept on the managed side, and every getter
 * reads the component's current state on each call.
 */
namespace EvviZa {
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;
    
    /// <summary>
    /// With ComImport and the Guid, constructing this class with new asks COM to create the
    /// component registered under that class identifier. If nothing is registered for it,
    /// construction throws a COMException and no object is returned. ClassInterfaceType.None means
    /// no extra class interface is generated, so callers reach members through this class or the
    /// interfaces it lists. ComSourceInterfaces ties the component's outgoing _RevdentrEvents calls
    /// to the _RevdentrEvents_Event interface, so event handlers added in .NET are connected
    /// through the runtime's event bridge. The numeric TypeLibType flag is only carried as
    /// metadata.
    /// </summary>
    [ComImport]
    [ClassInterface(ClassInterfaceType.None)]
    [TypeLibType((short)34)]
    [Guid("62511417-1637-4FC2-9ACC-C8F3E2A964D6")]
    [ComSourceInterfaces(typeof(_RevdentrEvents))]
    public class RevdentrClass : _Revdentr, Revdentr, _RevdentrEvents_Event {
        
        /// <summary>
        /// The argument crosses as an IDispatch pointer, so it must be a COM object or a managed
        /// object that the runtime can expose through IDispatch. The component receives a reference
        /// to that object, and later changes to it are visible on both sides. DispId 100 is the
        /// lowest id here, and the numbering has gaps such as 101, 104, 111, 129 and 147. A
        /// declaration only works if its id matches a member the component really exposes, so ids
        /// cannot be chosen freely when adding members.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(100)]
        public virtual extern void add([MarshalAs(UnmanagedType.IDispatch), In()] object Parameter0);
        
        /// <summary>
        /// Takes no arguments and returns nothing, so the caller gets no confirmation of the
        /// effect. The effect can only be read back through other getters such as getHandleCreated
        /// or getCreated. Its counterpart show sits at DispId 103.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(102)]
        public virtual extern void hide();
        
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(103)]
        public virtual extern void show();
        
        /// <summary>
        /// Both parameters are VARIANTs passed by reference and marked optional. To skip one, pass
        /// System.Type.Missing, which reaches the component as a "parameter not found" VARIANT.
        /// Whatever the component writes into either VARIANT replaces the caller's variable once
        /// the call returns, so do not pass a variable whose value must survive the call. The
        /// result is also a VARIANT, so check its runtime type before casting it.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(105)]
        [return: MarshalAs(UnmanagedType.Struct)]
        public virtual extern object wait([MarshalAs(UnmanagedType.Struct)] [In()] [Out()] [Optional()] ref object Parameter0, [MarshalAs(UnmanagedType.Struct)] [In()] [Out()] [Optional()] ref object Parameter1);
        
        /// <summary>
        /// The three arguments and the result are 32-bit signed ints passed by value, with no
        /// widening. A caller holding an unsigned value must convert it first. For example,
        /// 0xFFFFFFFFu passes as unchecked((int)0xFFFFFFFFu), which is -1, and a result of -1 read
        /// back as uint becomes 4294967295. Any value that needs more than 32 bits cannot travel
        /// through this signature at all.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(106)]
        public virtual extern int sendMessage([In()] int Parameter0, [In()] int Parameter1, [In()] int Parameter2);
        
        /// <summary>
        /// The component's Boolean result is converted by the interop marshaler into a .NET bool.
        /// Like every getter here, it is read fresh from the component on each call, so repeated
        /// calls may differ between steps.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(107)]
        public virtual extern bool getRecreatingHandle();
        
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(108)]
        public virtual extern bool getIsMDIChild();
        
        /// <summary>
        /// The numeric TypeLibFunc flag is metadata only, read by tools that consume type
        /// information. A call from C# dispatches exactly like a member without the flag. The same
        /// holds for every other member that carries TypeLibFunc(64).
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(109)]
        [TypeLibFunc(64)]
        public virtual extern bool getHelpButton();
        
        /// <summary>
        /// Takes one 32-bit int by value. The component alone decides which values it accepts,
        /// since no managed code checks the range. getPaletteMode at DispId 283 reads the value
        /// back.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(110)]
        [TypeLibFunc(64)]
        public virtual extern void setPaletteMode([In()] int Parameter0);
        
        /// <summary>
        /// The parent reference crosses as an IDispatch pointer, so the component holds a live
        /// reference to the caller's object and not a snapshot of it. getParent at DispId 200
        /// returns the component's current parent, again as an IDispatch-wrapped object.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(112)]
        public virtual extern void setParent([MarshalAs(UnmanagedType.IDispatch), In()] object Parameter0);
        
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(113)]
        [TypeLibFunc(64)]
        public virtual extern void resetForeColor();
        
        /// <summary>
        /// Returns nothing, so after this call the caller must rely on getters such as getDisposing
        /// or getCreated to learn the component's state. Members called afterwards still dispatch
        /// to the same COM object, because the managed wrapper stays alive until it is released.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(114)]
        public virtual extern void close();
        
        /// <summary>
        /// Unlike select at DispId 256, which returns nothing, this call reports a Boolean outcome
        /// from the component. Callers that need to know whether focus moved should read this value
        /// rather than assume it.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(115)]
        public virtual extern bool focus();
        
        /// <summary>
        /// Takes no arguments and returns an IDispatch object wrapped by the runtime. The caller
        /// holds a COM reference through that wrapper until the wrapper is collected or released
        /// with Marshal.ReleaseComObject. Compare createGraphics at DispId 162, which takes an
        /// optional VARIANT and returns a VARIANT.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(116)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object createWindowGraphics();
        
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(117)]
        [TypeLibFunc(64)]
        public virtual extern int getStartPosition();
        
        /// <summary>
        /// The first VARIANT is required, not optional, so it must always be given. Only the second
        /// may be replaced by Type.Missing. Both are passed by reference, so the component can
        /// overwrite them. setClientSize, setAutoScrollMargin, setDesktopLocation, invoke and
        /// invokeAsync share exactly this shape.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(118)]
        [return: MarshalAs(UnmanagedType.Struct)]
        public virtual extern object scale([MarshalAs(UnmanagedType.Struct)] [In()] [Out()] ref object Parameter0, [MarshalAs(UnmanagedType.Struct)] [In()] [Out()] [Optional()] ref object Parameter1);
        
        /// <summary>
        /// Takes an IDispatch reference, as setParent does, but binds to a separate DispId, 119.
        /// The two setters therefore reach different component functions even though their
        /// signatures match.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(119)]
        public virtual extern void setMDIParent([MarshalAs(UnmanagedType.IDispatch), In()] object Parameter0);
        
        /// <summary>
        /// Returns a 32-bit int read from the component on every call. getTop, getLeft, getRight,
        /// getWidth and getHeight follow the same pattern, each under its own DispId.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(120)]
        public virtual extern int getBottom();
        
        /// <summary>
        /// Returns an IDispatch object rather than separate numbers, so reading the individual
        /// values means late-bound access on the returned wrapper, for example through dynamic.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(121)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object getBounds();
        
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(122)]
        [TypeLibFunc(64)]
        public virtual extern void setPaletteSource([MarshalAs(UnmanagedType.IDispatch), In()] object Parameter0);
        
        /// <summary>
        /// Takes no arguments. The component exposes suspendLayout at DispId 211 and performLayout
        /// at DispId 229 alongside this call. Any nesting or pairing rule between them lives inside
        /// the component, because these externs add no counting of their own.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(123)]
        public virtual extern void resumeLayout();
        
        /// <summary>
        /// Computed by the component and unrelated to GetHashCode on this managed wrapper.
        /// GetHashCode still follows .NET object identity, so do not use this value as a dictionary
        /// key in place of GetHashCode.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(124)]
        public virtual extern int hashCode();
        
        /// <summary>
        /// Registers an IDispatch object with the component. removeOnCreateHandle at DispId 264
        /// takes the same argument shape, and so do the matching pairs
        /// addOnDestroyHandle/removeOnDestroyHandle and addOnDispose/removeOnDispose. Because the
        /// component holds a reference to the argument, that object stays reachable from the
        /// component while it is registered.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(125)]
        public virtual extern void addOnCreateHandle([MarshalAs(UnmanagedType.IDispatch), In()] object Parameter0);
        
        /// <summary>
        /// Takes an IDispatch reference to a region object. getRegion at DispId 213 returns the
        /// component's region as an IDispatch-wrapped object.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(126)]
        public virtual extern void setRegion([MarshalAs(UnmanagedType.IDispatch), In()] object Parameter0);
        
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(127)]
        public virtual extern void notifyPaletteChange();
        
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(128)]
        [TypeLibFunc(64)]
        public virtual extern void setControlBox([In()] bool Parameter0);
        
        /// <summary>
        /// canSelect at DispId 130 and canFocus at DispId 280 are separate Boolean queries with
        /// separate ids. Each asks the component independently, and one answer says nothing about
        /// the other.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(130)]
        public virtual extern bool canSelect();
        
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(131)]
        public virtual extern bool getCapture();
        
        /// <summary>
        /// Returns a VARIANT, so the managed type depends on what the component places in it. A
        /// SAFEARRAY inside the VARIANT arrives as a .NET array, and an object reference arrives as
        /// a COM wrapper. To get a single child by index, use getControl at DispId 212, which
        /// returns an IDispatch object directly.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(132)]
        [return: MarshalAs(UnmanagedType.Struct)]
        public virtual extern object getControls();
        
        /// <summary>
        /// Both the argument and the result cross as IDispatch objects, so a point goes in and
        /// comes back as a COM object, not as a .NET value type. pointToScreen, rectToClient and
        /// rectToScreen use the same in-and-out shape.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(133)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object pointToClient([MarshalAs(UnmanagedType.IDispatch), In()] object Parameter0);
        
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(134)]
        [return: MarshalAs(UnmanagedType.Struct)]
        public virtual extern object setClientSize([MarshalAs(UnmanagedType.Struct)] [In()] [Out()] ref object Parameter0, [MarshalAs(UnmanagedType.Struct)] [In()] [Out()] [Optional()] ref object Parameter1);
        
        /// <summary>
        /// Returns a 32-bit int that setDialogResult at DispId 220 writes. Which ints carry meaning
        /// is defined by the component.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(135)]
        public virtual extern int getDialogResult();
        
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(136)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object rectToClient([MarshalAs(UnmanagedType.IDispatch), In()] object Parameter0);
        
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(137)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object getMDIClient();
        
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(138)]
        public virtual extern bool getFocused();
        
        /// <summary>
        /// Passes a reference to the component. getBrush at DispId 236 reads the current brush back
        /// as an IDispatch-wrapped object.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(139)]
        public virtual extern void setBrush([MarshalAs(UnmanagedType.IDispatch), In()] object Parameter0);
        
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(140)]
        public virtual extern void setActiveControl([MarshalAs(UnmanagedType.IDispatch), In()] object Parameter0);
        
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(141)]
        [TypeLibFunc(64)]
        public virtual extern void setIsMDIContainer([In()] bool Parameter0);
        
        /// <summary>
        /// Takes one IDispatch reference followed by four bools, all passed by value. The four
        /// flags have the same type, so swapping two of them still compiles and silently changes
        /// the request. Keep the argument order exactly as declared. The Boolean result reports the
        /// component's outcome.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(142)]
        public virtual extern bool selectNextControl([MarshalAs(UnmanagedType.IDispatch), In()] object Parameter0, [In()] bool Parameter1, [In()] bool Parameter2, [In()] bool Parameter3, [In()] bool Parameter4);
        
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(143)]
        public virtual extern void setOwner([MarshalAs(UnmanagedType.IDispatch), In()] object Parameter0);
        
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(144)]
        [TypeLibFunc(64)]
        public virtual extern bool shouldPersistAutoScrollPosition();
        
        /// <summary>
        /// Takes one 32-bit int by value, like setHeight, setLeft and setTop. It sets a single
        /// value, whereas setSize at DispId 250 and setLocation at DispId 237 take two ints in one
        /// call.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(145)]
        public virtual extern void setWidth([In()] int Parameter0);
        
        /// <summary>
        /// Marked with the metadata-only TypeLibFunc flag, and returns an IDispatch object whose
        /// members must be reached late-bound.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(146)]
        [TypeLibFunc(64)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object getAutoScrollPosition();
        
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(148)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object getParentForm();
        
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(149)]
        [TypeLibFunc(64)]
        public virtual extern void setAutoScale([In()] bool Parameter0);
        
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(150)]
        [TypeLibFunc(64)]
        public virtual extern bool getControlBox();
        
        /// <summary>
        /// Takes its VARIANT by value and as input only, so nothing is written back to the caller's
        /// variable. This differs from the setters whose VARIANT parameters are passed by
        /// reference. setNewControls at DispId 255 has the same one-way shape.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(151)]
        public virtual extern void setControls([MarshalAs(UnmanagedType.Struct), In()] object Parameter0);
        
        /// <summary>
        /// Takes a single required VARIANT by reference and returns a VARIANT. Because the argument
        /// is passed by reference, the caller's variable may hold a different value after the call.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(152)]
        [return: MarshalAs(UnmanagedType.Struct)]
        public virtual extern object setAutoScaleBaseSize([MarshalAs(UnmanagedType.Struct)] [In()] [Out()] ref object Parameter0);
        
        /// <summary>
        /// The first VARIANT is required and the second is optional. getAutoScrollMargin at DispId
        /// 217 returns the stored margin as an IDispatch-wrapped object, not as a VARIANT.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(153)]
        [return: MarshalAs(UnmanagedType.Struct)]
        public virtual extern object setAutoScrollMargin([MarshalAs(UnmanagedType.Struct)] [In()] [Out()] ref object Parameter0, [MarshalAs(UnmanagedType.Struct)] [In()] [Out()] [Optional()] ref object Parameter1);
        
        /// <summary>
        /// getHandleCreated at DispId 154 and getCreated at DispId 232 are separate Boolean
        /// queries. Checking one of them before calling getHandle is a choice made by the caller,
        /// not something enforced here.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(154)]
        public virtual extern bool getHandleCreated();
        
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(155)]
        [TypeLibFunc(64)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object getPaletteSource();
        
        /// <summary>
        /// Returns an IDispatch-wrapped object. getClientSize at DispId 157 and getDisplayRect at
        /// DispId 205 return their results the same way.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(156)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object getClientRect();
        
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(157)]
        [TypeLibFunc(64)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object getClientSize();
        
        /// <summary>
        /// Four VARIANTs passed by reference, of which only the first is required. Each omitted one
        /// should be given as Type.Missing. Every variable passed in may be overwritten by the
        /// component, so pass copies if the original values are still needed. setBounds at DispId
        /// 214 has the identical shape.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(158)]
        [return: MarshalAs(UnmanagedType.Struct)]
        public virtual extern object setDesktopBounds([MarshalAs(UnmanagedType.Struct)] [In()] [Out()] ref object Parameter0, [MarshalAs(UnmanagedType.Struct)] [In()] [Out()] [Optional()] ref object Parameter1, [MarshalAs(UnmanagedType.Struct)] [In()] [Out()] [Optional()] ref object Parameter2, [MarshalAs(UnmanagedType.Struct)] [In()] [Out()] [Optional()] ref object Parameter3);
        
        /// <summary>
        /// The handle comes back as a 32-bit signed int, not an IntPtr. To pass it to an API that
        /// expects IntPtr, wrap it with new IntPtr(value). A high-bit value such as -2147483648
        /// keeps its sign in that conversion.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(159)]
        public virtual extern int getHandle();
        
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(161)]
        public virtual extern int getHeight();
        
        /// <summary>
        /// Its only parameter is an optional VARIANT passed by reference. Pass Type.Missing to omit
        /// it, and expect a VARIANT result whose type the component chooses.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(162)]
        [return: MarshalAs(UnmanagedType.Struct)]
        public virtual extern object createGraphics([MarshalAs(UnmanagedType.Struct)] [In()] [Out()] [Optional()] ref object Parameter0);
        
        /// <summary>
        /// Receives an IDispatch reference to a message object and returns the component's Boolean
        /// verdict. Any change the component makes to the object is visible to the caller, because
        /// the object is shared by reference rather than copied.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(163)]
        public virtual extern bool preProcessMessage([MarshalAs(UnmanagedType.IDispatch), In()] object Parameter0);
        
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(164)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object getTopLevelControl();
        
        /// <summary>
        /// The text comes back as a BSTR that the marshaler turns into a .NET string and frees. A
        /// null BSTR becomes null, so check for null before using the result. This is separate from
        /// ToString on the wrapper, which is not routed to the component.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(165)]
        [return: MarshalAs(UnmanagedType.BStr)]
        public virtual extern string toString();
        
        /// <summary>
        /// Takes one 32-bit int by value. getControlIndex at DispId 271 reads the value back.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(166)]
        public virtual extern void setControlIndex([In()] int Parameter0);
        
        /// <summary>
        /// Same shape as invoke at DispId 192: one required and one optional VARIANT, both passed
        /// by reference, and a VARIANT result. The two calls bind to different DispIds, so they
        /// reach different component functions.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(167)]
        [return: MarshalAs(UnmanagedType.Struct)]
        public virtual extern object invokeAsync([MarshalAs(UnmanagedType.Struct)] [In()] [Out()] ref object Parameter0, [MarshalAs(UnmanagedType.Struct)] [In()] [Out()] [Optional()] ref object Parameter1);
        
        /// <summary>
        /// Compares through the component using an IDispatch argument. It is independent of
        /// Equals(object) on this wrapper, which compares managed identity. The two can disagree
        /// for the same pair of objects.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(168)]
        public virtual extern bool equals([MarshalAs(UnmanagedType.IDispatch), In()] object Parameter0);
        
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(169)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object getMergedMenu();
        
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(170)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object getActiveControl();
        
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(171)]
        public virtual extern bool getAcceptsChildren();
        
        /// <summary>
        /// Passes a reference to another object and gets back the component's Boolean answer.
        /// contains at DispId 225 has the same signature but binds to a different id.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(172)]
        public virtual extern bool getChildOf([MarshalAs(UnmanagedType.IDispatch), In()] object Parameter0);
        
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(173)]
        [TypeLibFunc(64)]
        public virtual extern int getBorderStyle();
        
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(174)]
        public virtual extern int getTop();
        
        /// <summary>
        /// Both the request and the result are IDispatch objects. The result is a new runtime
        /// wrapper around whatever the component returns, so check it for null before using it.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(175)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object getService([MarshalAs(UnmanagedType.IDispatch), In()] object Parameter0);
        
        /// <summary>
        /// Both strings are copied into BSTRs for the duration of the call, and a null string
        /// becomes a null BSTR. The method returns nothing, so it passes no data back to the caller
        /// through its signature.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(176)]
        public virtual extern void getData([MarshalAs(UnmanagedType.BStr), In()] string Parameter0, [MarshalAs(UnmanagedType.BStr), In()] string Parameter1);
        
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(177)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object getForm();
        
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(178)]
        [TypeLibFunc(64)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object getIcon();
        
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(179)]
        public virtual extern int getLeft();
        
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(180)]
        [TypeLibFunc(64)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object getMenu();
        
        /// <summary>
        /// Returned as a BSTR and converted to a .NET string. setName at DispId 249 sends a string
        /// the same way in the other direction.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(181)]
        [return: MarshalAs(UnmanagedType.BStr)]
        public virtual extern string getName();
        
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(182)]
        [TypeLibFunc(64)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object getCancelButton();
        
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(183)]
        [TypeLibFunc(64)]
        public virtual extern void setShowInTaskbar([In()] bool Parameter0);
        
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(184)]
        [TypeLibFunc(64)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object getAcceptButton();
        
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(185)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object getDesktopBounds();
        
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(187)]
        [TypeLibFunc(64)]
        public virtual extern int getWindowState();
        
        /// <summary>
        /// Returns a VARIANT whose content is set by the component. As with getControls,
        /// getMDIChildren and getOwnedForms, an array inside it arrives as a .NET array.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(188)]
        [return: MarshalAs(UnmanagedType.Struct)]
        public virtual extern object getTabList();
        
        /// <summary>
        /// One optional VARIANT passed by reference. Pass Type.Missing to omit it. Any value the
        /// component writes back replaces the caller's variable.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(190)]
        [return: MarshalAs(UnmanagedType.Struct)]
        public virtual extern object invalidate([MarshalAs(UnmanagedType.Struct)] [In()] [Out()] [Optional()] ref object Parameter0);
        
        /// <summary>
        /// The key goes in as a BSTR and the result comes out as an IDispatch wrapper. The result
        /// may be null, so test it before calling members on it.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(191)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object getResource([MarshalAs(UnmanagedType.BStr), In()] string Parameter0);
        
        /// <summary>
        /// The first VARIANT is required and the second optional, and both may be rewritten by the
        /// component before the call returns. The result is a VARIANT whose runtime type must be
        /// checked before casting.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(192)]
        [return: MarshalAs(UnmanagedType.Struct)]
        public virtual extern object invoke([MarshalAs(UnmanagedType.Struct)] [In()] [Out()] ref object Parameter0, [MarshalAs(UnmanagedType.Struct)] [In()] [Out()] [Optional()] ref object Parameter1);
        
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(193)]
        [TypeLibFunc(64)]
        public virtual extern void setBorderStyle([In()] int Parameter0);
        
        /// <summary>
        /// Takes an IDispatch reference and one bool by value, and returns an IDispatch object or
        /// null. Check for null before chaining further calls on the result.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(194)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object getNextControl([MarshalAs(UnmanagedType.IDispatch), In()] object Parameter0, [In()] bool Parameter1);
        
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(195)]
        public virtual extern bool checkCloseDialog();
        
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(196)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object getActiveMDIChild();
        
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(197)]
        [TypeLibFunc(64)]
        public virtual extern bool getIsMDIContainer();
        
        /// <summary>
        /// Takes the same kind of IDispatch argument as addOwnedForm at DispId 215. getOwnedForms
        /// at DispId 227 returns the component's current set as a VARIANT.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(198)]
        public virtual extern void removeOwnedForm([MarshalAs(UnmanagedType.IDispatch), In()] object Parameter0);
        
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(199)]
        public virtual extern void sendToBack();
        
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(200)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object getParent();
        
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(201)]
        [TypeLibFunc(64)]
        public virtual extern void setWindowState([In()] int Parameter0);
        
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(202)]
        [TypeLibFunc(64)]
        public virtual extern void setKeyPreview([In()] bool Parameter0);
        
        /// <summary>
        /// The first VARIANT is required and the second optional, both passed by reference.
        /// setLocation at DispId 237 sets a position with two plain ints by value and nothing
        /// written back.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(203)]
        [return: MarshalAs(UnmanagedType.Struct)]
        public virtual extern object setDesktopLocation([MarshalAs(UnmanagedType.Struct)] [In()] [Out()] ref object Parameter0, [MarshalAs(UnmanagedType.Struct)] [In()] [Out()] [Optional()] ref object Parameter1);
        
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(204)]
        [TypeLibFunc(64)]
        public virtual extern bool shouldPersistBackColor();
        
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(205)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object getDisplayRect();
        
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(206)]
        [TypeLibFunc(64)]
        public virtual extern bool shouldPersistForeColor();
        
        /// <summary>
        /// Takes an IDispatch reference and a 32-bit int by value, and returns a 32-bit int. Both
        /// ints mean whatever the component defines, and the managed side checks neither of them.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(207)]
        public virtual extern int doDragDrop([MarshalAs(UnmanagedType.IDispatch), In()] object Parameter0, [In()] int Parameter1);
        
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(208)]
        [TypeLibFunc(64)]
        public virtual extern bool getShowInTaskbar();
        
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(209)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object getMDIParent();
        
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(210)]
        public virtual extern void addOnDestroyHandle([MarshalAs(UnmanagedType.IDispatch), In()] object Parameter0);
        
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(211)]
        public virtual extern void suspendLayout();
        
        /// <summary>
        /// The index is a 32-bit int passed by value. The range it accepts is decided by the
        /// component, which reports a count through getControlCount at DispId 269.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(212)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object getControl([In()] int Parameter0);
        
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(213)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object getRegion();
        
        /// <summary>
        /// Four VARIANTs passed by reference, of which only the first is required. Each omitted
        /// argument is given as Type.Missing, and each variable passed in may be rewritten by the
        /// component.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(214)]
        [return: MarshalAs(UnmanagedType.Struct)]
        public virtual extern object setBounds([MarshalAs(UnmanagedType.Struct)] [In()] [Out()] ref object Parameter0, [MarshalAs(UnmanagedType.Struct)] [In()] [Out()] [Optional()] ref object Parameter1, [MarshalAs(UnmanagedType.Struct)] [In()] [Out()] [Optional()] ref object Parameter2, [MarshalAs(UnmanagedType.Struct)] [In()] [Out()] [Optional()] ref object Parameter3);
        
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(215)]
        public virtual extern void addOwnedForm([MarshalAs(UnmanagedType.IDispatch), In()] object Parameter0);
        
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(216)]
        [TypeLibFunc(64)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object getAutoScaleBaseSize();
        
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(217)]
        [TypeLibFunc(64)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object getAutoScrollMargin();
        
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(218)]
        public virtual extern bool getIsMenuBarContainer();
        
        /// <summary>
        /// notify at DispId 219 and notifyAll at DispId 253 take nothing and return nothing. They
        /// are unrelated to Monitor.Pulse in .NET and act only inside the component.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(219)]
        public virtual extern void notify();
        
        /// <summary>
        /// Sends a 32-bit int by value, and getDialogResult at DispId 135 reads it back. A value
        /// written here can be read again on the next get call.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(220)]
        public virtual extern void setDialogResult([In()] int Parameter0);
        
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(221)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object getChildAtPoint([MarshalAs(UnmanagedType.IDispatch), In()] object Parameter0);
        
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(222)]
        [return: MarshalAs(UnmanagedType.Struct)]
        public virtual extern object getMDIChildren();
        
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(223)]
        public virtual extern bool getDesignMode();
        
        /// <summary>
        /// Asks the component with an IDispatch argument. It shares its signature with getChildOf
        /// at DispId 172 but binds to a different id.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(225)]
        public virtual extern bool contains([MarshalAs(UnmanagedType.IDispatch), In()] object Parameter0);
        
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(226)]
        [TypeLibFunc(64)]
        public virtual extern bool getKeyPreview();
        
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(227)]
        [return: MarshalAs(UnmanagedType.Struct)]
        public virtual extern object getOwnedForms();
        
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(228)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object pointToScreen([MarshalAs(UnmanagedType.IDispatch), In()] object Parameter0);
        
        /// <summary>
        /// Its only parameter is an optional VARIANT passed by reference. Pass Type.Missing to omit
        /// it. The result is a VARIANT chosen by the component.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(229)]
        [return: MarshalAs(UnmanagedType.Struct)]
        public virtual extern object performLayout([MarshalAs(UnmanagedType.Struct)] [In()] [Out()] [Optional()] ref object Parameter0);
        
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(230)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object rectToScreen([MarshalAs(UnmanagedType.IDispatch), In()] object Parameter0);
        
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(231)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object getPalette();
        
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(232)]
        public virtual extern bool getCreated();
        
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(233)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object getContainer();
        
        /// <summary>
        /// Hands the component an IDispatch site object. getComponentSite at DispId 270 returns the
        /// site the component currently holds.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(234)]
        public virtual extern void setComponentSite([MarshalAs(UnmanagedType.IDispatch), In()] object Parameter0);
        
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(235)]
        [TypeLibFunc(64)]
        public virtual extern bool getAutoScale();
        
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(236)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object getBrush();
        
        /// <summary>
        /// Two 32-bit ints by value, in declared order. Swapping them compiles without error, so
        /// the order must be kept.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(237)]
        public virtual extern void setLocation([In()] int Parameter0, [In()] int Parameter1);
        
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(238)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object getClass();
        
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(239)]
        public virtual extern bool getModal();
        
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(240)]
        public virtual extern bool getTopLevel();
        
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(241)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object getOwner();
        
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(242)]
        public virtual extern int getRight();
        
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(243)]
        [TypeLibFunc(64)]
        public virtual extern bool shouldPersistFont();
        
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(244)]
        public virtual extern int getWidth();
        
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(245)]
        [TypeLibFunc(64)]
        public virtual extern void setTopMost([In()] bool Parameter0);
        
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(246)]
        [TypeLibFunc(64)]
        public virtual extern void setIcon([MarshalAs(UnmanagedType.IDispatch), In()] object Parameter0);
        
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(247)]
        public virtual extern void setLeft([In()] int Parameter0);
        
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(248)]
        [TypeLibFunc(64)]
        public virtual extern void setMenu([MarshalAs(UnmanagedType.IDispatch), In()] object Parameter0);
        
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(249)]
        public virtual extern void setName([MarshalAs(UnmanagedType.BStr), In()] string Parameter0);
        
        /// <summary>
        /// Two 32-bit ints by value, in declared order. As with setLocation, swapping them compiles
        /// silently, and nothing is written back to the caller.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(250)]
        public virtual extern void setSize([In()] int Parameter0, [In()] int Parameter1);
        
        /// <summary>
        /// Takes the same IDispatch shape as add at DispId 100. The component decides what happens
        /// when it is given an object it does not hold.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(251)]
        public virtual extern void remove([MarshalAs(UnmanagedType.IDispatch), In()] object Parameter0);
        
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(252)]
        [TypeLibFunc(64)]
        public virtual extern bool getMinimizeBox();
        
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(253)]
        public virtual extern void notifyAll();
        
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(254)]
        public virtual extern void componentChanged();
        
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(255)]
        public virtual extern void setNewControls([MarshalAs(UnmanagedType.Struct), In()] object Parameter0);
        
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(256)]
        public virtual extern void select();
        
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(257)]
        public virtual extern void setTop([In()] int Parameter0);
        
        /// <summary>
        /// Returns the component's Boolean answer. The runtime marshals this call like any other
        /// member, so the call itself does not move execution onto another thread.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(258)]
        public virtual extern bool getInvokeRequired();
        
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(259)]
        public virtual extern void setTopLevel([In()] bool Parameter0);
        
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(260)]
        public virtual extern void setHeight([In()] int Parameter0);
        
        /// <summary>
        /// One optional VARIANT passed by reference and a VARIANT result. The call returns only
        /// when the component returns, so the calling thread is blocked until then.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(261)]
        [return: MarshalAs(UnmanagedType.Struct)]
        public virtual extern object showDialog([MarshalAs(UnmanagedType.Struct)] [In()] [Out()] [Optional()] ref object Parameter0);
        
        /// <summary>
        /// Takes one 32-bit int by value and returns nothing. Any valid values are defined by the
        /// component.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(262)]
        public virtual extern void layoutMDI([In()] int Parameter0);
        
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(263)]
        [TypeLibFunc(64)]
        public virtual extern bool getMaximizeBox();
        
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(264)]
        public virtual extern void removeOnCreateHandle([MarshalAs(UnmanagedType.IDispatch), In()] object Parameter0);
        
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(265)]
        [TypeLibFunc(64)]
        public virtual extern void setMinimizeBox([In()] bool Parameter0);
        
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(266)]
        public virtual extern void update();
        
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(267)]
        [TypeLibFunc(64)]
        public virtual extern void setAutoScroll([In()] bool Parameter0);
        
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(268)]
        public virtual extern void removeOnDispose([MarshalAs(UnmanagedType.IDispatch), In()] object Parameter0);
        
        /// <summary>
        /// Returns a 32-bit int read from the component on each call. Read it again after add or
        /// remove rather than caching it.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(269)]
        public virtual extern int getControlCount();
        
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(270)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object getComponentSite();
        
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(271)]
        public virtual extern int getControlIndex();
        
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(272)]
        [TypeLibFunc(64)]
        public virtual extern void setCancelButton([MarshalAs(UnmanagedType.IDispatch), In()] object Parameter0);
        
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(273)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object getDesktopLocation();
        
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(274)]
        [TypeLibFunc(64)]
        public virtual extern void setAcceptButton([MarshalAs(UnmanagedType.IDispatch), In()] object Parameter0);
        
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(275)]
        [TypeLibFunc(64)]
        public virtual extern void resetFont();
        
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(276)]
        [TypeLibFunc(64)]
        public virtual extern void setMaximizeBox([In()] bool Parameter0);
        
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(277)]
        [TypeLibFunc(64)]
        public virtual extern void setStartPosition([In()] int Parameter0);
        
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(278)]
        [TypeLibFunc(64)]
        public virtual extern bool getTopMost();
        
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(279)]
        [TypeLibFunc(64)]
        public virtual extern void setHelpButton([In()] bool Parameter0);
        
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(280)]
        public virtual extern bool canFocus();
        
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(281)]
        [TypeLibFunc(64)]
        public virtual extern void setAutoScrollPosition([MarshalAs(UnmanagedType.IDispatch), In()] object Parameter0);
        
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(282)]
        [TypeLibFunc(64)]
        public virtual extern void resetBackColor();
        
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(283)]
        [TypeLibFunc(64)]
        public virtual extern int getPaletteMode();
        
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(284)]
        public virtual extern bool getDisposing();
        
        /// <summary>
        /// Dispatches to the component's own function and is separate from IDisposable on the
        /// wrapper. It does not release the runtime's COM reference; that release needs
        /// Marshal.ReleaseComObject or Marshal.FinalReleaseComObject.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(285)]
        public virtual extern void dispose();
        
        /// <summary>
        /// Registers an IDispatch object, with removeOnDispose at DispId 268 taking the same shape.
        /// getDisposing at DispId 284 is the matching Boolean query.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(286)]
        public virtual extern void addOnDispose([MarshalAs(UnmanagedType.IDispatch), In()] object Parameter0);
        
        /// <summary>
        /// Takes no arguments and returns nothing. getCreated at DispId 232 is the query a caller
        /// can use to check the component's state after this call.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(287)]
        public virtual extern void createControl();
        
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(288)]
        [TypeLibFunc(64)]
        public virtual extern bool getAutoScroll();
        
        /// <summary>
        /// Sends one bool by value. getCapture at DispId 131 reads the value back from the
        /// component.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(289)]
        public virtual extern void setCapture([In()] bool Parameter0);
        
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(290)]
        public virtual extern void removeOnDestroyHandle([MarshalAs(UnmanagedType.IDispatch), In()] object Parameter0);
        
        /// <summary>
        /// Takes no arguments and returns nothing. Its DispId, 291, is the highest in the class,
        /// and sendToBack at DispId 199 is its opposite in name only, with no link between them
        /// here.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(291)]
        public virtual extern void bringToFront();

        // The events of _RevdentrEvents, advised through _RevdentrEvents_EventProvider.
        public virtual extern event _RevdentrEvents_clickEventHandler click;
        public virtual extern event _RevdentrEvents_doubleClickEventHandler doubleClick;
        public virtual extern event _RevdentrEvents_helpEventHandler help;
        public virtual extern event _RevdentrEvents_keyDownEventHandler keyDown;
        public virtual extern event _RevdentrEvents_keyPressEventHandler keyPress;
        public virtual extern event _RevdentrEvents_keyUpEventHandler keyUp;
        public virtual extern event _RevdentrEvents_layoutEventHandler layout;
        public virtual extern event _RevdentrEvents_moveEventHandler move;
        public virtual extern event _RevdentrEvents_mouseDownEventHandler mouseDown;
        public virtual extern event _RevdentrEvents_mouseEnterEventHandler mouseEnter;
        public virtual extern event _RevdentrEvents_mouseLeaveEventHandler mouseLeave;
        public virtual extern event _RevdentrEvents_mouseMoveEventHandler mouseMove;
        public virtual extern event _RevdentrEvents_mouseUpEventHandler mouseUp;
        public virtual extern event _RevdentrEvents_mouseWheelEventHandler mouseWheel;
        public virtual extern event _RevdentrEvents_paintEventHandler paint;
        public virtual extern event _RevdentrEvents_resizeEventHandler resize;
    }
}
