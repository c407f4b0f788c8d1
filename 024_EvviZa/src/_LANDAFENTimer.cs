/*
 * Declares a late-bound COM dispatch interface through which a .NET host drives a timer window
 * component. A COM object is cast to _LANDAFENTimer, and the runtime sends each call as an
 * IDispatch::Invoke carrying the member's dispatch id, so no managed code runs for any member and
 * nothing is cached on the managed side. Arguments declared as IDispatch travel as COM object
 * pointers, ref object parameters travel as VARIANTs the component may overwrite, and IDispatch
 * results come back as further late-bound objects. Many members form get/set or add/remove pairs
 * by name, each with its own dispatch id. The interface fixes no call order, so any sequencing the
 * component needs is enforced on its side.
 */
namespace EvviZa {
    using System.Runtime.InteropServices;
    
    
    /// <summary>
    /// The GUID identifies this interface to COM. InterfaceTypeAttribute value 2 makes it a pure
    /// dispatch interface, so every call goes through IDispatch::Invoke rather than a vtable slot,
    /// and TypeLibTypeAttribute 4096 marks it dispatchable in the type library. ComImport tells the
    /// runtime that the implementation lives in the COM object. Because calls are routed by
    /// dispatch id, the order of the declarations below does not matter, but every DispIdAttribute
    /// value does: changing one sends the call to a different member of the component, while
    /// renaming the C# method changes nothing at run time.
    /// </summary>
    [System.Runtime.InteropServices.TypeLibTypeAttribute(((short)(4096)))]
    [System.Runtime.InteropServices.GuidAttribute("35F26184-177F-4D16-BFE3-79E7FAE7732C")]
    [System.Runtime.InteropServices.InterfaceTypeAttribute(((short)(2)))]
    [System.Runtime.InteropServices.ComImport()]
    public interface _LANDAFENTimer {
        
        /// <summary>
        /// Hands one COM object, marshalled as an IDispatch pointer, to the component under
        /// dispatch id 100. The @ prefix only lets the C# identifier read as add; the id, not the
        /// name, decides what the component runs. Its counterpart by name is remove at id 250.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(100)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        void @add([In()] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        
        /// <summary>
        /// Takes no arguments and returns nothing, so the caller gets no sign of whether anything
        /// changed, and any effect has to be read back through a getter afterwards. show at id 103
        /// is the opposite call by name.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(102)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        void hide();
        
        /// <summary>
        /// Id 103 sits next to hide at 102. Because nothing is returned, a failure inside the
        /// component surfaces as an exception in the caller rather than as a result value.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(103)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        void show();
        
        /// <summary>
        /// Both arguments are optional VARIANTs passed by reference in both directions, so the
        /// component may write new values back into the caller's variables. The result is a bare
        /// VARIANT whose runtime type the caller must check before casting.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(105)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object wait([In()] [Out()] [Optional()] [MarshalAs(UnmanagedType.Struct)] ref object Parameter0, [In()] [Out()] [Optional()] [MarshalAs(UnmanagedType.Struct)] ref object Parameter1);
        
        /// <summary>
        /// Three integers go by value and one integer comes back. Nothing is written back into the
        /// arguments, so the int result is the only data this call returns.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(106)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        int sendMessage([In()] int Parameter0, [In()] int Parameter1, [In()] int Parameter2);
        
        /// <summary>
        /// Returns the component's answer as a bool converted from the VARIANT that
        /// IDispatch::Invoke yields. Like every getter here, it makes a fresh round trip on each
        /// call, so a value read earlier can be stale.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(107)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        bool getRecreatingHandle();
        
        /// <summary>
        /// Related by name to setMDIParent (id 119) and getMDIParent (id 208). Reading it makes one
        /// dispatch call and keeps nothing on the managed side.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(108)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        bool getIsMDIChild();
        
        /// <summary>
        /// TypeLibFuncAttribute 64 flags the member as hidden in the type library. This keeps it
        /// out of object browsers but does not stop calls. setHelpButton at id 278 is its setter by
        /// name.
        /// </summary>
        [System.Runtime.InteropServices.TypeLibFuncAttribute(((short)(64)))]
        [System.Runtime.InteropServices.DispIdAttribute(109)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        bool getHelpButton();
        
        /// <summary>
        /// Hidden, like getHelpButton. The int goes by value and is not range-checked here, so any
        /// value reaches the component and only the component decides whether it is valid.
        /// getPaletteMode at id 282 reads it back by name.
        /// </summary>
        [System.Runtime.InteropServices.TypeLibFuncAttribute(((short)(64)))]
        [System.Runtime.InteropServices.DispIdAttribute(110)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        void setPaletteMode([In()] int Parameter0);
        
        /// <summary>
        /// The parent argument travels as an IDispatch pointer, and a null reference is sent as a
        /// null interface pointer for the component to handle. getParent at id 199 reads the value
        /// back by name.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(112)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        void setParent([In()] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        
        /// <summary>
        /// Hidden, with no arguments and no result. shouldPersistForeColor at id 205 concerns the
        /// same property by name.
        /// </summary>
        [System.Runtime.InteropServices.TypeLibFuncAttribute(((short)(64)))]
        [System.Runtime.InteropServices.DispIdAttribute(113)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        void resetForeColor();
        
        /// <summary>
        /// After this call, the runtime callable wrapper still references the component object, so
        /// later calls still reach it; whether they succeed depends on the component.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(114)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        void close();
        
        /// <summary>
        /// Returns a bool instead of throwing when the focus request is refused, so callers that
        /// need focus should check the result. canFocus at id 279 can be asked first.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(115)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        bool focus();
        
        /// <summary>
        /// Returns whatever IDispatch object the component hands back. The caller holds the wrapper
        /// for it and is responsible for ending its use, since nothing in this interface does so.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(116)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object createWindowGraphics();
        
        /// <summary>
        /// Hidden. The position comes back as a plain int code, and the interface gives those
        /// values no meaning of its own. setStartPosition at id 276 writes it by name.
        /// </summary>
        [System.Runtime.InteropServices.TypeLibFuncAttribute(((short)(64)))]
        [System.Runtime.InteropServices.DispIdAttribute(117)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        int getStartPosition();
        
        /// <summary>
        /// The first VARIANT argument is required and the second is optional; both are passed by
        /// reference in both directions. Values may therefore come back both as the VARIANT result
        /// and through the two arguments, so a caller that needs them should read all three.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(118)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object scale([In()] [Out()] [MarshalAs(UnmanagedType.Struct)] ref object Parameter0, [In()] [Out()] [Optional()] [MarshalAs(UnmanagedType.Struct)] ref object Parameter1);
        
        /// <summary>
        /// Takes the new MDI parent as an IDispatch pointer. getMDIParent (208) and getIsMDIChild
        /// (108) read related state by name, and each of those is a separate round trip.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(119)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        void setMDIParent([In()] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        
        /// <summary>
        /// An integer coordinate read in one dispatch call. It is not computed on the managed side
        /// from getTop and getHeight, so it reflects whatever the component reports at that moment.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(120)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        int getBottom();
        
        /// <summary>
        /// The bounds come back as a late-bound object rather than four integers, so reading its
        /// fields takes further dispatch calls on that object. setBounds at id 213 takes VARIANTs
        /// instead.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(121)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object getBounds();
        
        /// <summary>
        /// Hidden setter taking an IDispatch. getPaletteSource at id 155 reads the same setting by
        /// name.
        /// </summary>
        [System.Runtime.InteropServices.TypeLibFuncAttribute(((short)(64)))]
        [System.Runtime.InteropServices.DispIdAttribute(122)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        void setPaletteSource([In()] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        
        /// <summary>
        /// By name, this closes a suspendLayout (id 210) pairing. The interface itself neither
        /// counts nor enforces the pairing, so an unbalanced call reaches the component unchecked.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(123)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        void resumeLayout();
        
        /// <summary>
        /// Returns a plain int from the component. This is a COM member reached by dispatch id 124,
        /// not an override of object.GetHashCode, so .NET hashing of the wrapper never calls it.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(124)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        int hashCode();
        
        /// <summary>
        /// Registers an IDispatch object by name, and removeOnCreateHandle at id 263 takes the same
        /// kind of argument. The interface keeps no list, so any tracking of registered objects
        /// happens in the component or in the caller.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(125)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        void addOnCreateHandle([In()] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        
        /// <summary>
        /// Sends a region object as an IDispatch pointer. getRegion at id 212 reads it back by
        /// name.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(126)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        void setRegion([In()] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        
        /// <summary>
        /// Takes no arguments and returns nothing, so the call can only signal the component. Any
        /// effect is visible only through other members, such as getPalette at id 230.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(127)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        void notifyPaletteChange();
        
        /// <summary>
        /// Hidden setter for a bool passed by value. getControlBox at id 150 is the matching hidden
        /// getter by name.
        /// </summary>
        [System.Runtime.InteropServices.TypeLibFuncAttribute(((short)(64)))]
        [System.Runtime.InteropServices.DispIdAttribute(128)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        void setControlBox([In()] bool Parameter0);
        
        /// <summary>
        /// Answers with a bool from one dispatch call. By name, select at id 255 is the member that
        /// acts.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(130)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        bool canSelect();
        
        /// <summary>
        /// setCapture at id 288 writes the same flag by name, and both travel as booleans by value.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(131)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        bool getCapture();
        
        /// <summary>
        /// Returns a bare VARIANT, so this declaration does not fix the collection's type and the
        /// caller must inspect the returned object. getControl and getControlCount (ids 211 and
        /// 268) offer indexed access by name.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(132)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object getControls();
        
        /// <summary>
        /// Converts a point object passed as an IDispatch and returns another IDispatch object.
        /// pointToScreen at id 227 works in the other direction by name.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(133)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object pointToClient([In()] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        
        /// <summary>
        /// The first VARIANT is required and the second optional, both passed in and out by
        /// reference. The result is again a VARIANT, so this setter can report a value back, unlike
        /// void setters such as setWidth.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(134)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object setClientSize([In()] [Out()] [MarshalAs(UnmanagedType.Struct)] ref object Parameter0, [In()] [Out()] [Optional()] [MarshalAs(UnmanagedType.Struct)] ref object Parameter1);
        
        /// <summary>
        /// Returns the dialog result as an int code. setDialogResult at id 219 writes it by name.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(135)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        int getDialogResult();
        
        /// <summary>
        /// Takes a rectangle and returns one, both as IDispatch objects. rectToScreen at id 229 is
        /// its opposite by name.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(136)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object rectToClient([In()] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        
        /// <summary>
        /// Returns an IDispatch object. A null result arrives in C# as null, so check it before
        /// making further calls on it.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(137)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object getMDIClient();
        
        /// <summary>
        /// Reports focus state as a bool. focus at id 115 is the call that requests focus.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(138)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        bool getFocused();
        
        /// <summary>
        /// Passes a brush object as an IDispatch pointer. getBrush at id 235 returns it by name.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(139)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        void setBrush([In()] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        
        /// <summary>
        /// Passes the control to activate as an IDispatch pointer, and getActiveControl at id 170
        /// reads it back by name. The component decides what happens if the object is not one of
        /// its controls.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(140)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        void setActiveControl([In()] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        
        /// <summary>
        /// Hidden bool setter. getIsMDIContainer at id 196 reads the same flag.
        /// </summary>
        [System.Runtime.InteropServices.TypeLibFuncAttribute(((short)(64)))]
        [System.Runtime.InteropServices.DispIdAttribute(141)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        void setIsMDIContainer([In()] bool Parameter0);
        
        /// <summary>
        /// Takes a starting control as an IDispatch and four bools by value, and returns a bool.
        /// The four flags are positional, so swapping any two changes the request without any
        /// compile-time error.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(142)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        bool selectNextControl([In()] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In()] bool Parameter1, [In()] bool Parameter2, [In()] bool Parameter3, [In()] bool Parameter4);
        
        /// <summary>
        /// Sets the owner as an IDispatch. getOwner at id 240 reads it, and addOwnedForm and
        /// removeOwnedForm (ids 214 and 197) manage the owned list by name.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(143)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        void setOwner([In()] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        
        /// <summary>
        /// Hidden bool query. The shouldPersist members (ids 144, 203, 205 and 242) all share this
        /// shape: no arguments and a bool result.
        /// </summary>
        [System.Runtime.InteropServices.TypeLibFuncAttribute(((short)(64)))]
        [System.Runtime.InteropServices.DispIdAttribute(144)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        bool shouldPersistAutoScrollPosition();
        
        /// <summary>
        /// Width goes as an int by value, and getWidth at id 243 reads it. No range check happens
        /// before the dispatch, so a negative width reaches the component as it is.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(145)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        void setWidth([In()] int Parameter0);
        
        /// <summary>
        /// Hidden. The position comes back as an IDispatch object, and setAutoScrollPosition at id
        /// 280 takes the same kind of argument by name.
        /// </summary>
        [System.Runtime.InteropServices.TypeLibFuncAttribute(((short)(64)))]
        [System.Runtime.InteropServices.DispIdAttribute(146)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object getAutoScrollPosition();
        
        /// <summary>
        /// Returns the parent form as an IDispatch, or null if the component returns none.
        /// getParent at id 199 is a separate call with its own id.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(148)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object getParentForm();
        
        /// <summary>
        /// Hidden bool setter. getAutoScale at id 234 reads the same flag.
        /// </summary>
        [System.Runtime.InteropServices.TypeLibFuncAttribute(((short)(64)))]
        [System.Runtime.InteropServices.DispIdAttribute(149)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        void setAutoScale([In()] bool Parameter0);
        
        /// <summary>
        /// Hidden reader for the flag that setControlBox writes at id 128.
        /// </summary>
        [System.Runtime.InteropServices.TypeLibFuncAttribute(((short)(64)))]
        [System.Runtime.InteropServices.DispIdAttribute(150)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        bool getControlBox();
        
        /// <summary>
        /// Takes its argument as a VARIANT by value, so a .NET array or other value is converted
        /// before the call and no changes flow back. getControls at id 132 returns a VARIANT.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(151)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        void setControls([In()] [MarshalAs(UnmanagedType.Struct)] object Parameter0);
        
        /// <summary>
        /// Takes one required VARIANT by reference in both directions and returns a VARIANT. The
        /// hidden getAutoScaleBaseSize at id 215 returns an IDispatch instead, so the types on the
        /// two sides differ.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(152)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object setAutoScaleBaseSize([In()] [Out()] [MarshalAs(UnmanagedType.Struct)] ref object Parameter0);
        
        /// <summary>
        /// The first VARIANT is required and the second optional. getAutoScrollMargin at id 216
        /// returns the margin as an IDispatch.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(153)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object setAutoScrollMargin([In()] [Out()] [MarshalAs(UnmanagedType.Struct)] ref object Parameter0, [In()] [Out()] [Optional()] [MarshalAs(UnmanagedType.Struct)] ref object Parameter1);
        
        /// <summary>
        /// Returns whether the component has created its handle. getHandle at id 159 and getCreated
        /// at id 231 are separate round trips, so their answers are read at different moments.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(154)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        bool getHandleCreated();
        
        /// <summary>
        /// Hidden. By name, it returns the object set through setPaletteSource at id 122.
        /// </summary>
        [System.Runtime.InteropServices.TypeLibFuncAttribute(((short)(64)))]
        [System.Runtime.InteropServices.DispIdAttribute(155)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object getPaletteSource();
        
        /// <summary>
        /// Returns a rectangle object as an IDispatch. getDisplayRect at id 204 and getBounds at id
        /// 121 are distinct calls that return the same kind of result.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(156)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object getClientRect();
        
        /// <summary>
        /// Hidden. Returns the client size as an IDispatch object, while setClientSize at id 134
        /// takes VARIANTs by reference.
        /// </summary>
        [System.Runtime.InteropServices.TypeLibFuncAttribute(((short)(64)))]
        [System.Runtime.InteropServices.DispIdAttribute(157)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object getClientSize();
        
        /// <summary>
        /// Takes one required and three optional VARIANTs, all passed by reference in both
        /// directions. Trailing arguments left out are passed as absent values, and the component
        /// decides how to treat them. Any values it writes back replace the caller's variables.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(158)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object setDesktopBounds([In()] [Out()] [MarshalAs(UnmanagedType.Struct)] ref object Parameter0, [In()] [Out()] [Optional()] [MarshalAs(UnmanagedType.Struct)] ref object Parameter1, [In()] [Out()] [Optional()] [MarshalAs(UnmanagedType.Struct)] ref object Parameter2, [In()] [Out()] [Optional()] [MarshalAs(UnmanagedType.Struct)] ref object Parameter3);
        
        /// <summary>
        /// The handle comes back as a 32-bit int. getHandleCreated at id 154 reports by name
        /// whether a handle exists.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(159)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        int getHandle();
        
        /// <summary>
        /// Height as an int. setHeight at id 259 writes it, and setSize at id 249 writes both
        /// dimensions in one call.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(161)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        int getHeight();
        
        /// <summary>
        /// The single optional VARIANT goes by reference in both directions. createWindowGraphics
        /// at id 116 returns an IDispatch instead of a VARIANT, so the two calls are not
        /// interchangeable at the type level.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(162)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object createGraphics([In()] [Out()] [Optional()] [MarshalAs(UnmanagedType.Struct)] ref object Parameter0);
        
        /// <summary>
        /// Passes a message object as an IDispatch and returns a bool. The object is not passed by
        /// reference, so any change the component makes has to be made on that object; it cannot
        /// replace it.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(163)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        bool preProcessMessage([In()] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        
        /// <summary>
        /// Returns the top-level control as an IDispatch. getTopLevel at id 239 answers a yes/no
        /// question about this object by name.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(164)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object getTopLevelControl();
        
        /// <summary>
        /// Returns a BSTR converted to a .NET string, and a null BSTR arrives as null. As a COM
        /// member at id 165, it is not object.ToString, so string formatting of the wrapper never
        /// calls it.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(165)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string toString();
        
        /// <summary>
        /// Writes an int position by value. getControlIndex at id 270 reads it.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(166)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        void setControlIndex([In()] int Parameter0);
        
        /// <summary>
        /// Takes one required and one optional VARIANT, both by reference in both directions, and
        /// returns a VARIANT that the caller must cast. invoke at id 191 has the same shape.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(167)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object invokeAsync([In()] [Out()] [MarshalAs(UnmanagedType.Struct)] ref object Parameter0, [In()] [Out()] [Optional()] [MarshalAs(UnmanagedType.Struct)] ref object Parameter1);
        
        /// <summary>
        /// Compares against another object passed as an IDispatch, inside the component. Like
        /// hashCode, it is not an override of object.Equals, so == and Equals on the wrapper never
        /// reach it.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(168)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        bool equals([In()] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        
        /// <summary>
        /// Returns a menu object as an IDispatch, and a null result arrives as null. getMenu at id
        /// 179 is a separate, hidden call.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(169)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object getMergedMenu();
        
        /// <summary>
        /// Returns the active control as an IDispatch, and null arrives as null. setActiveControl
        /// at id 140 writes it.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(170)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object getActiveControl();
        
        /// <summary>
        /// Bool query with no arguments, answered by the component on each call.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(171)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        bool getAcceptsChildren();
        
        /// <summary>
        /// Takes a candidate object as an IDispatch and returns a bool. contains at id 224 has the
        /// same signature.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(172)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        bool getChildOf([In()] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        
        /// <summary>
        /// Hidden. The style comes back as an int code, and setBorderStyle at id 192 writes one.
        /// </summary>
        [System.Runtime.InteropServices.TypeLibFuncAttribute(((short)(64)))]
        [System.Runtime.InteropServices.DispIdAttribute(173)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        int getBorderStyle();
        
        /// <summary>
        /// Top coordinate as an int. setTop at id 256 writes it.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(174)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        int getTop();
        
        /// <summary>
        /// Takes the service key as an IDispatch object rather than a string or a Type. Returns the
        /// service as an IDispatch, or null.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(175)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object getService([In()] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        
        /// <summary>
        /// Returns the form object as an IDispatch. getParentForm at id 148 is a different dispatch
        /// id.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(176)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object getForm();
        
        /// <summary>
        /// Hidden. Returns the icon as an IDispatch, and setIcon at id 245 is its hidden setter.
        /// </summary>
        [System.Runtime.InteropServices.TypeLibFuncAttribute(((short)(64)))]
        [System.Runtime.InteropServices.DispIdAttribute(177)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object getIcon();
        
        /// <summary>
        /// Left coordinate as an int. setLeft at id 246 and setLocation at id 236 write it.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(178)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        int getLeft();
        
        /// <summary>
        /// Hidden. Returns the menu object that the hidden setMenu at id 247 sets by name.
        /// </summary>
        [System.Runtime.InteropServices.TypeLibFuncAttribute(((short)(64)))]
        [System.Runtime.InteropServices.DispIdAttribute(179)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object getMenu();
        
        /// <summary>
        /// Returns the name as a BSTR converted to a .NET string. setName at id 248 writes it.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(180)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string getName();
        
        /// <summary>
        /// Hidden. Returns the object set through setCancelButton at id 271.
        /// </summary>
        [System.Runtime.InteropServices.TypeLibFuncAttribute(((short)(64)))]
        [System.Runtime.InteropServices.DispIdAttribute(181)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object getCancelButton();
        
        /// <summary>
        /// Hidden bool setter. getShowInTaskbar at id 207 reads it.
        /// </summary>
        [System.Runtime.InteropServices.TypeLibFuncAttribute(((short)(64)))]
        [System.Runtime.InteropServices.DispIdAttribute(182)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        void setShowInTaskbar([In()] bool Parameter0);
        
        /// <summary>
        /// Hidden. Returns the object set through setAcceptButton at id 273.
        /// </summary>
        [System.Runtime.InteropServices.TypeLibFuncAttribute(((short)(64)))]
        [System.Runtime.InteropServices.DispIdAttribute(183)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object getAcceptButton();
        
        /// <summary>
        /// Returns the desktop bounds as an IDispatch object, while setDesktopBounds at id 158
        /// takes up to four VARIANTs, so reading and writing use different shapes.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(184)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object getDesktopBounds();
        
        /// <summary>
        /// Hidden. The state is an int code, written by setWindowState at id 200.
        /// </summary>
        [System.Runtime.InteropServices.TypeLibFuncAttribute(((short)(64)))]
        [System.Runtime.InteropServices.DispIdAttribute(186)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        int getWindowState();
        
        /// <summary>
        /// Returns a bare VARIANT whose content the caller must inspect before use.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(187)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object getTabList();
        
        /// <summary>
        /// The optional VARIANT goes in and out by reference. If it is left out, the component
        /// receives an absent argument and decides what to do itself.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(189)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object invalidate([In()] [Out()] [Optional()] [MarshalAs(UnmanagedType.Struct)] ref object Parameter0);
        
        /// <summary>
        /// Takes the resource key as a string marshalled as a BSTR, and a null string is sent as a
        /// null BSTR. The result is an IDispatch object or null.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(190)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object getResource([In()] [MarshalAs(UnmanagedType.BStr)] string Parameter0);
        
        /// <summary>
        /// Same shape as invokeAsync at id 167: one required and one optional VARIANT by reference,
        /// and a VARIANT result that the caller must cast.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(191)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object invoke([In()] [Out()] [MarshalAs(UnmanagedType.Struct)] ref object Parameter0, [In()] [Out()] [Optional()] [MarshalAs(UnmanagedType.Struct)] ref object Parameter1);
        
        /// <summary>
        /// Hidden int setter. The value is not checked before the call, and getBorderStyle at id
        /// 173 reads it back.
        /// </summary>
        [System.Runtime.InteropServices.TypeLibFuncAttribute(((short)(64)))]
        [System.Runtime.InteropServices.DispIdAttribute(192)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        void setBorderStyle([In()] int Parameter0);
        
        /// <summary>
        /// Takes a start control as an IDispatch and a bool by value, and returns the next control
        /// as an IDispatch, or null. selectNextControl at id 142 is a separate call.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(193)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object getNextControl([In()] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In()] bool Parameter1);
        
        /// <summary>
        /// Returns a bool and takes no arguments, so the interface gives no further detail behind
        /// the answer.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(194)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        bool checkCloseDialog();
        
        /// <summary>
        /// Returns the active MDI child as an IDispatch. A null result arrives as null in C#.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(195)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object getActiveMDIChild();
        
        /// <summary>
        /// Hidden reader for the flag that setIsMDIContainer writes at id 141.
        /// </summary>
        [System.Runtime.InteropServices.TypeLibFuncAttribute(((short)(64)))]
        [System.Runtime.InteropServices.DispIdAttribute(196)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        bool getIsMDIContainer();
        
        /// <summary>
        /// Removes an owned form passed as an IDispatch. It is the counterpart by name of
        /// addOwnedForm at id 214, and getOwnedForms at id 226 lists the current set.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(197)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        void removeOwnedForm([In()] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        
        /// <summary>
        /// No arguments and no result. bringToFront at id 291 moves the other way by name.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(198)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        void sendToBack();
        
        /// <summary>
        /// Returns the parent as an IDispatch, or null. setParent at id 112 writes it.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(199)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object getParent();
        
        /// <summary>
        /// Hidden int setter, paired with getWindowState at id 186.
        /// </summary>
        [System.Runtime.InteropServices.TypeLibFuncAttribute(((short)(64)))]
        [System.Runtime.InteropServices.DispIdAttribute(200)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        void setWindowState([In()] int Parameter0);
        
        /// <summary>
        /// Hidden bool setter, paired with getKeyPreview at id 225.
        /// </summary>
        [System.Runtime.InteropServices.TypeLibFuncAttribute(((short)(64)))]
        [System.Runtime.InteropServices.DispIdAttribute(201)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        void setKeyPreview([In()] bool Parameter0);
        
        /// <summary>
        /// The first VARIANT is required and the second optional, both passed in and out by
        /// reference. getDesktopLocation at id 272 reads the location back as an IDispatch.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(202)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object setDesktopLocation([In()] [Out()] [MarshalAs(UnmanagedType.Struct)] ref object Parameter0, [In()] [Out()] [Optional()] [MarshalAs(UnmanagedType.Struct)] ref object Parameter1);
        
        /// <summary>
        /// Hidden bool query, with the same shape as shouldPersistForeColor at id 205.
        /// resetBackColor at id 281 acts on the same property by name.
        /// </summary>
        [System.Runtime.InteropServices.TypeLibFuncAttribute(((short)(64)))]
        [System.Runtime.InteropServices.DispIdAttribute(203)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        bool shouldPersistBackColor();
        
        /// <summary>
        /// Returns the display rectangle as an IDispatch object. Reading its fields takes further
        /// dispatch calls.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(204)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object getDisplayRect();
        
        /// <summary>
        /// Hidden bool query. resetForeColor at id 113 acts on the same property by name.
        /// </summary>
        [System.Runtime.InteropServices.TypeLibFuncAttribute(((short)(64)))]
        [System.Runtime.InteropServices.DispIdAttribute(205)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        bool shouldPersistForeColor();
        
        /// <summary>
        /// Takes the data as an IDispatch and an int code by value, and returns an int code. Both
        /// codes are plain integers, so the caller must use values the component accepts.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(206)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        int doDragDrop([In()] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In()] int Parameter1);
        
        /// <summary>
        /// Hidden reader for the flag that setShowInTaskbar writes at id 182.
        /// </summary>
        [System.Runtime.InteropServices.TypeLibFuncAttribute(((short)(64)))]
        [System.Runtime.InteropServices.DispIdAttribute(207)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        bool getShowInTaskbar();
        
        /// <summary>
        /// By name, returns the MDI parent set through setMDIParent at id 119, as an IDispatch or
        /// null.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(208)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object getMDIParent();
        
        /// <summary>
        /// Registers an IDispatch object by name. removeOnDestroyHandle at id 289 is the matching
        /// removal.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(209)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        void addOnDestroyHandle([In()] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        
        /// <summary>
        /// Opens the suspendLayout/resumeLayout pair by name. There is no counter on the managed
        /// side, so matching the calls is the caller's job, for example by calling resumeLayout in
        /// a finally block.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(210)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        void suspendLayout();
        
        /// <summary>
        /// Takes an int index by value and returns one control as an IDispatch. The index is not
        /// checked against getControlCount at id 268 before the call, so an out-of-range index is
        /// handled, or rejected with an exception, inside the component.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(211)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object getControl([In()] int Parameter0);
        
        /// <summary>
        /// Returns the region as an IDispatch. setRegion at id 126 writes it.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(212)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object getRegion();
        
        /// <summary>
        /// Takes one required VARIANT and three optional ones, all by reference in both directions,
        /// like setDesktopBounds at id 158. getBounds at id 121 reads bounds back as an IDispatch
        /// object.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(213)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object setBounds([In()] [Out()] [MarshalAs(UnmanagedType.Struct)] ref object Parameter0, [In()] [Out()] [Optional()] [MarshalAs(UnmanagedType.Struct)] ref object Parameter1, [In()] [Out()] [Optional()] [MarshalAs(UnmanagedType.Struct)] ref object Parameter2, [In()] [Out()] [Optional()] [MarshalAs(UnmanagedType.Struct)] ref object Parameter3);
        
        /// <summary>
        /// Adds an owned form passed as an IDispatch. removeOwnedForm at id 197 undoes it by name,
        /// and getOwnedForms at id 226 reads the list.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(214)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        void addOwnedForm([In()] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        
        /// <summary>
        /// Hidden. Returns an IDispatch, while setAutoScaleBaseSize at id 152 takes a VARIANT by
        /// reference.
        /// </summary>
        [System.Runtime.InteropServices.TypeLibFuncAttribute(((short)(64)))]
        [System.Runtime.InteropServices.DispIdAttribute(215)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object getAutoScaleBaseSize();
        
        /// <summary>
        /// Hidden. Returns the margin as an IDispatch, as set by setAutoScrollMargin at id 153.
        /// </summary>
        [System.Runtime.InteropServices.TypeLibFuncAttribute(((short)(64)))]
        [System.Runtime.InteropServices.DispIdAttribute(216)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object getAutoScrollMargin();
        
        /// <summary>
        /// Bool query with no arguments, one dispatch call per read.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(217)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        bool getIsMenuBarContainer();
        
        /// <summary>
        /// No arguments and no result. notifyAll at id 252 has the same shape, and wait at id 105
        /// is the related call by name.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(218)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        void notify();
        
        /// <summary>
        /// Writes an int code by value. getDialogResult at id 135 reads it.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(219)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        void setDialogResult([In()] int Parameter0);
        
        /// <summary>
        /// Takes a point as an IDispatch and returns the control there as an IDispatch, or null
        /// when the component returns none.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(220)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object getChildAtPoint([In()] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        
        /// <summary>
        /// Returns a bare VARIANT. The caller must check its runtime type, for instance whether it
        /// is an array, before indexing it.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(221)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object getMDIChildren();
        
        /// <summary>
        /// Bool query with no arguments, one dispatch call per read.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(222)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        bool getDesignMode();
        
        /// <summary>
        /// Takes a candidate as an IDispatch and returns a bool. getChildOf at id 172 takes the
        /// same argument type.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(224)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        bool contains([In()] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        
        /// <summary>
        /// Hidden reader for the flag that setKeyPreview writes at id 201.
        /// </summary>
        [System.Runtime.InteropServices.TypeLibFuncAttribute(((short)(64)))]
        [System.Runtime.InteropServices.DispIdAttribute(225)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        bool getKeyPreview();
        
        /// <summary>
        /// Returns the owned forms as a bare VARIANT. By name, this is the list that addOwnedForm
        /// and removeOwnedForm change.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(226)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object getOwnedForms();
        
        /// <summary>
        /// Takes a point and returns one, both as IDispatch objects. pointToClient at id 133 is the
        /// reverse by name.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(227)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object pointToScreen([In()] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        
        /// <summary>
        /// The optional VARIANT goes by reference in both directions. If it is left out, the
        /// component receives an absent argument.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(228)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object performLayout([In()] [Out()] [Optional()] [MarshalAs(UnmanagedType.Struct)] ref object Parameter0);
        
        /// <summary>
        /// Takes a rectangle and returns one as IDispatch objects. rectToClient at id 136 is the
        /// reverse by name.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(229)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object rectToScreen([In()] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        
        /// <summary>
        /// Returns the palette as an IDispatch, or null.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(230)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object getPalette();
        
        /// <summary>
        /// Bool query. getHandleCreated at id 154 is a separate call and may be answered at a
        /// different moment.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(231)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        bool getCreated();
        
        /// <summary>
        /// Returns the container object as an IDispatch, or null.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(232)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object getContainer();
        
        /// <summary>
        /// Passes the site object as an IDispatch. getComponentSite at id 269 reads it back.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(233)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        void setComponentSite([In()] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        
        /// <summary>
        /// Hidden reader for the flag that setAutoScale writes at id 149.
        /// </summary>
        [System.Runtime.InteropServices.TypeLibFuncAttribute(((short)(64)))]
        [System.Runtime.InteropServices.DispIdAttribute(234)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        bool getAutoScale();
        
        /// <summary>
        /// Returns the brush as an IDispatch. setBrush at id 139 writes it.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(235)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object getBrush();
        
        /// <summary>
        /// Takes two ints by value, and only their position, Parameter0 then Parameter1, gives them
        /// meaning. setLeft (246) and setTop (256) set single coordinates in separate calls.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(236)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        void setLocation([In()] int Parameter0, [In()] int Parameter1);
        
        /// <summary>
        /// Returns a class object as an IDispatch. It is a COM member, not object.GetType, so .NET
        /// reflection on the wrapper never calls it.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(237)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object getClass();
        
        /// <summary>
        /// Bool query. By name, showDialog at id 260 is the call that shows the window modally.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(238)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        bool getModal();
        
        /// <summary>
        /// Bool query. setTopLevel at id 258 writes it.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(239)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        bool getTopLevel();
        
        /// <summary>
        /// Returns the owner as an IDispatch, or null. setOwner at id 143 writes it.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(240)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object getOwner();
        
        /// <summary>
        /// Right coordinate as an int, read directly from the component and not derived here from
        /// getLeft and getWidth.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(241)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        int getRight();
        
        /// <summary>
        /// Hidden bool query. resetFont at id 274 acts on the same property by name.
        /// </summary>
        [System.Runtime.InteropServices.TypeLibFuncAttribute(((short)(64)))]
        [System.Runtime.InteropServices.DispIdAttribute(242)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        bool shouldPersistFont();
        
        /// <summary>
        /// Width as an int. setWidth at id 145 and setSize at id 249 write it.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(243)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        int getWidth();
        
        /// <summary>
        /// Hidden bool setter, paired with the hidden getTopMost at id 277.
        /// </summary>
        [System.Runtime.InteropServices.TypeLibFuncAttribute(((short)(64)))]
        [System.Runtime.InteropServices.DispIdAttribute(244)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        void setTopMost([In()] bool Parameter0);
        
        /// <summary>
        /// Hidden. Passes the icon as an IDispatch, which getIcon at id 177 reads back.
        /// </summary>
        [System.Runtime.InteropServices.TypeLibFuncAttribute(((short)(64)))]
        [System.Runtime.InteropServices.DispIdAttribute(245)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        void setIcon([In()] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        
        /// <summary>
        /// Writes the left coordinate as an int by value. setLocation at id 236 writes it together
        /// with a second value.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(246)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        void setLeft([In()] int Parameter0);
        
        /// <summary>
        /// Hidden. Passes the menu as an IDispatch, which getMenu at id 179 reads back.
        /// </summary>
        [System.Runtime.InteropServices.TypeLibFuncAttribute(((short)(64)))]
        [System.Runtime.InteropServices.DispIdAttribute(247)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        void setMenu([In()] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        
        /// <summary>
        /// Passes the name as a BSTR, and a null string is sent as a null BSTR. getName at id 180
        /// reads the value back.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(248)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        void setName([In()] [MarshalAs(UnmanagedType.BStr)] string Parameter0);
        
        /// <summary>
        /// Takes two ints by value, Parameter0 then Parameter1. Swapping them still compiles, so
        /// keep the order the component expects.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(249)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        void setSize([In()] int Parameter0, [In()] int Parameter1);
        
        /// <summary>
        /// Passes one object as an IDispatch. add at id 100 is its counterpart by name, and the @
        /// prefix only makes the identifier read as remove.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(250)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        void @remove([In()] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        
        /// <summary>
        /// Hidden reader for the flag that setMinimizeBox writes at id 264.
        /// </summary>
        [System.Runtime.InteropServices.TypeLibFuncAttribute(((short)(64)))]
        [System.Runtime.InteropServices.DispIdAttribute(251)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        bool getMinimizeBox();
        
        /// <summary>
        /// No arguments and no result, the same shape as notify at id 218.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(252)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        void notifyAll();
        
        /// <summary>
        /// No arguments and no result, so the call can only signal the component.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(253)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        void componentChanged();
        
        /// <summary>
        /// Passes a value as a VARIANT by value, like setControls at id 151, so changes inside the
        /// component do not flow back into the caller's variable.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(254)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        void setNewControls([In()] [MarshalAs(UnmanagedType.Struct)] object Parameter0);
        
        /// <summary>
        /// No arguments and no result. canSelect at id 130 can be asked first, by name.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(255)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        void select();
        
        /// <summary>
        /// Writes the top coordinate as an int. getTop at id 174 reads it.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(256)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        void setTop([In()] int Parameter0);
        
        /// <summary>
        /// Bool query. invoke (191) and invokeAsync (167) are the related calls by name.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(257)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        bool getInvokeRequired();
        
        /// <summary>
        /// Bool setter taking its value by value. getTopLevel at id 239 reads it, and unlike many
        /// flag setters here it is not hidden.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(258)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        void setTopLevel([In()] bool Parameter0);
        
        /// <summary>
        /// Writes the height as an int. getHeight at id 161 reads it.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(259)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        void setHeight([In()] int Parameter0);
        
        /// <summary>
        /// The optional VARIANT goes by reference in both directions. The result comes back as a
        /// VARIANT, while getDialogResult at id 135 returns an int, so the two may need different
        /// handling.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(260)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object showDialog([In()] [Out()] [Optional()] [MarshalAs(UnmanagedType.Struct)] ref object Parameter0);
        
        /// <summary>
        /// Takes a layout code as an int by value. The interface defines no valid range for it.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(261)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        void layoutMDI([In()] int Parameter0);
        
        /// <summary>
        /// Hidden reader for the flag that setMaximizeBox writes at id 275.
        /// </summary>
        [System.Runtime.InteropServices.TypeLibFuncAttribute(((short)(64)))]
        [System.Runtime.InteropServices.DispIdAttribute(262)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        bool getMaximizeBox();
        
        /// <summary>
        /// Removes an object registered through addOnCreateHandle at id 125. The interface keeps no
        /// registry, so matching the objects is left to the component.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(263)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        void removeOnCreateHandle([In()] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        
        /// <summary>
        /// Hidden bool setter, paired with getMinimizeBox at id 251.
        /// </summary>
        [System.Runtime.InteropServices.TypeLibFuncAttribute(((short)(64)))]
        [System.Runtime.InteropServices.DispIdAttribute(264)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        void setMinimizeBox([In()] bool Parameter0);
        
        /// <summary>
        /// No arguments and no result. invalidate at id 189 is the related call by name.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(265)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        void update();
        
        /// <summary>
        /// Hidden bool setter, paired with getAutoScroll at id 287.
        /// </summary>
        [System.Runtime.InteropServices.TypeLibFuncAttribute(((short)(64)))]
        [System.Runtime.InteropServices.DispIdAttribute(266)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        void setAutoScroll([In()] bool Parameter0);
        
        /// <summary>
        /// Removes an object registered through addOnDispose at id 285.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(267)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        void removeOnDispose([In()] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        
        /// <summary>
        /// Returns the control count as an int. Indexes passed to getControl at id 211 are not
        /// checked against it on the managed side.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(268)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        int getControlCount();
        
        /// <summary>
        /// Returns the site as an IDispatch, or null. setComponentSite at id 233 writes it.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(269)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object getComponentSite();
        
        /// <summary>
        /// Returns an int index. setControlIndex at id 166 writes it.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(270)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        int getControlIndex();
        
        /// <summary>
        /// Hidden. Passes the button object as an IDispatch, which getCancelButton at id 181 reads
        /// back.
        /// </summary>
        [System.Runtime.InteropServices.TypeLibFuncAttribute(((short)(64)))]
        [System.Runtime.InteropServices.DispIdAttribute(271)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        void setCancelButton([In()] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        
        /// <summary>
        /// Returns the location as an IDispatch. setDesktopLocation at id 202 writes it through
        /// VARIANTs.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(272)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object getDesktopLocation();
        
        /// <summary>
        /// Hidden. Passes the button object as an IDispatch, which getAcceptButton at id 183 reads
        /// back.
        /// </summary>
        [System.Runtime.InteropServices.TypeLibFuncAttribute(((short)(64)))]
        [System.Runtime.InteropServices.DispIdAttribute(273)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        void setAcceptButton([In()] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        
        /// <summary>
        /// Hidden, with no arguments. shouldPersistFont at id 242 queries the same property by
        /// name.
        /// </summary>
        [System.Runtime.InteropServices.TypeLibFuncAttribute(((short)(64)))]
        [System.Runtime.InteropServices.DispIdAttribute(274)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        void resetFont();
        
        /// <summary>
        /// Hidden bool setter, paired with getMaximizeBox at id 262.
        /// </summary>
        [System.Runtime.InteropServices.TypeLibFuncAttribute(((short)(64)))]
        [System.Runtime.InteropServices.DispIdAttribute(275)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        void setMaximizeBox([In()] bool Parameter0);
        
        /// <summary>
        /// Hidden int setter, paired with getStartPosition at id 117. The code is not checked
        /// before the call.
        /// </summary>
        [System.Runtime.InteropServices.TypeLibFuncAttribute(((short)(64)))]
        [System.Runtime.InteropServices.DispIdAttribute(276)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        void setStartPosition([In()] int Parameter0);
        
        /// <summary>
        /// Hidden bool query for the flag that setTopMost writes at id 244.
        /// </summary>
        [System.Runtime.InteropServices.TypeLibFuncAttribute(((short)(64)))]
        [System.Runtime.InteropServices.DispIdAttribute(277)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        bool getTopMost();
        
        /// <summary>
        /// Hidden bool setter for the flag that getHelpButton reads at id 109.
        /// </summary>
        [System.Runtime.InteropServices.TypeLibFuncAttribute(((short)(64)))]
        [System.Runtime.InteropServices.DispIdAttribute(278)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        void setHelpButton([In()] bool Parameter0);
        
        /// <summary>
        /// Bool query. focus at id 115 returns its own bool, so both can be checked.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(279)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        bool canFocus();
        
        /// <summary>
        /// Hidden. Passes the position as an IDispatch, which getAutoScrollPosition at id 146 reads
        /// back.
        /// </summary>
        [System.Runtime.InteropServices.TypeLibFuncAttribute(((short)(64)))]
        [System.Runtime.InteropServices.DispIdAttribute(280)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        void setAutoScrollPosition([In()] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        
        /// <summary>
        /// Hidden, with no arguments. shouldPersistBackColor at id 203 queries the same property by
        /// name.
        /// </summary>
        [System.Runtime.InteropServices.TypeLibFuncAttribute(((short)(64)))]
        [System.Runtime.InteropServices.DispIdAttribute(281)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        void resetBackColor();
        
        /// <summary>
        /// Hidden int reader for the value that setPaletteMode writes at id 110.
        /// </summary>
        [System.Runtime.InteropServices.TypeLibFuncAttribute(((short)(64)))]
        [System.Runtime.InteropServices.DispIdAttribute(282)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        int getPaletteMode();
        
        /// <summary>
        /// Bool query. Reading it is itself a call on the component, so it only helps while the
        /// object still answers calls.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(283)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        bool getDisposing();
        
        /// <summary>
        /// A COM call, not IDisposable.Dispose. The interface does not extend IDisposable, so a
        /// using block cannot call it, and it does not release the runtime callable wrapper;
        /// Marshal.ReleaseComObject does that separately.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(284)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        void dispose();
        
        /// <summary>
        /// Registers an IDispatch object by name. removeOnDispose at id 267 is the matching
        /// removal.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(285)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        void addOnDispose([In()] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        
        /// <summary>
        /// No arguments and no result. getCreated at id 231 and getHandleCreated at id 154 can be
        /// read afterwards to see the outcome.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(286)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        void createControl();
        
        /// <summary>
        /// Hidden reader for the flag that setAutoScroll writes at id 266.
        /// </summary>
        [System.Runtime.InteropServices.TypeLibFuncAttribute(((short)(64)))]
        [System.Runtime.InteropServices.DispIdAttribute(287)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        bool getAutoScroll();
        
        /// <summary>
        /// Bool setter taking its value by value. getCapture at id 131 reads it.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(288)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        void setCapture([In()] bool Parameter0);
        
        /// <summary>
        /// Removes an object registered through addOnDestroyHandle at id 209.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(289)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        void removeOnDestroyHandle([In()] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        
        /// <summary>
        /// Both VARIANT arguments are optional and pass by reference in both directions, so this
        /// can be called with none, one or both of them. For example, with both left out, the
        /// component receives two absent arguments and returns whatever VARIANT it chooses. wait at
        /// id 105 takes the same two optional arguments.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(290)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object startTimer([In()] [Out()] [Optional()] [MarshalAs(UnmanagedType.Struct)] ref object Parameter0, [In()] [Out()] [Optional()] [MarshalAs(UnmanagedType.Struct)] ref object Parameter1);
        
        /// <summary>
        /// No arguments and no result, at 291, the highest dispatch id in the interface. sendToBack
        /// at id 198 is the opposite by name.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(291)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        void bringToFront();
    }
}
