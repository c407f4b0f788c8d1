/*
 * Binds managed code to one COM component: _LANDAFENTimer lists its callable members,
 * LANDAFENTimerClass repeats each as an extern method with the same DispId, and LANDAFENTimer joins
 * that list to the event interface and names the class through CoClass. Creating an
 * LANDAFENTimerClass has the runtime activate the COM class registered under that class's Guid.
 * Every later call leaves managed code and reaches the component by member id, so no logic runs on
 * the managed side. Values cross as VARIANTs, IDispatch pointers, BSTRs, VARIANT_BOOLs or 32-bit
 * integers, and interface and class must keep the same id for each member.
 */
namespace EvviZa {
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;
    
    
#if DUPLICATE_COPIES // a fuller copy of this type is built from _LANDAFENTimerEvents.cs
    /// <summary>
    /// Declares no members of its own. It is named as the event source by the ComSourceInterfaces
    /// attributes, which find it through the string EvviZa._LANDAFENTimerEvents. Renaming the
    /// interface or its namespace therefore breaks that lookup at run time, not at compile time.
    /// </summary>
    [TypeLibType(((short)(4160)))]
    [Guid("9C080EE8-D4AF-4026-89AE-67855D748AA3")]
    public interface _LANDAFENTimerEvents{
    }
#endif
    
    /// <summary>
    /// Adds nothing to its two bases, so one reference reaches both the methods of _LANDAFENTimer
    /// and the event members of _LANDAFENTimerEvents_Event. CoClass names LANDAFENTimerClass as the
    /// implementing class.
    /// </summary>
    [CoClass(typeof(LANDAFENTimerClass))]
    [Guid("9C080EE8-D4AF-4026-89AE-67855D748AA3")]
    public interface LANDAFENTimer : _LANDAFENTimer, _LANDAFENTimerEvents_Event {
    }
    
#if DUPLICATE_COPIES // a fuller copy of this type is built from _LANDAFENTimer.cs
    /// <summary>
    /// Lists every member a caller can reach on the component. Each DispId is the member id passed
    /// to IDispatch for late-bound calls, and LANDAFENTimerClass carries the same ids. Changing a
    /// number on one side only sends calls to the wrong member or to none. Parameters are named
    /// only by position, so a call's meaning rests on argument order, marshaled type and id alone.
    /// </summary>
    [TypeLibType(((short)(2)))]
    [Guid("B1B2A218-43F0-4F71-A675-CE219E9E8EC6")]
    public interface _LANDAFENTimer {
        
        /// <summary>
        /// The argument crosses as an IDispatch pointer, so it has to be an object COM can expose
        /// through IDispatch, or null, which arrives as a null pointer. remove at DispId 250 takes
        /// the same argument type, so a caller can hand back the reference it added here.
        /// </summary>
        [DispId(100)]
        [MethodImpl(MethodImplOptions.PreserveSig)]
        void add([In] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        
        /// <summary>
        /// Neither takes nor returns a value. Its effect and that of show at DispId 103 stay inside
        /// the component, and no managed field records which of the two ran last, so a caller that
        /// needs to know must track it itself.
        /// </summary>
        [DispId(102)]
        [MethodImpl(MethodImplOptions.PreserveSig)]
        void hide();
        
        [DispId(103)]
        [MethodImpl(MethodImplOptions.PreserveSig)]
        void show();
        
        /// <summary>
        /// Both arguments are VARIANTs passed by reference with In and Out, so the component may
        /// overwrite the caller's variables. Both are optional, so a caller with nothing to pass
        /// supplies Type.Missing, which COM sees as a parameter not supplied. The result is a
        /// VARIANT that arrives as a boxed value, a COM object or null and has to be cast. With
        /// object a = 100, b = Type.Missing, wait(ref a, ref b) sends 100 as an I4 VARIANT, and a
        /// may hold another value afterwards.
        /// </summary>
        [DispId(105)]
        [return: MarshalAs(UnmanagedType.Struct)]
        [MethodImpl(MethodImplOptions.PreserveSig)]
        object wait([In] [Out] [MarshalAs(UnmanagedType.Struct)] [Optional] ref object Parameter0, [In] [Out] [MarshalAs(UnmanagedType.Struct)] [Optional] ref object Parameter1);
        
        /// <summary>
        /// Three 32-bit signed integers go in by value and one comes back. A caller holding a long
        /// or an IntPtr has to narrow it to int before the call, because the declaration offers no
        /// wider slot.
        /// </summary>
        [DispId(106)]
        [MethodImpl(MethodImplOptions.PreserveSig)]
        int sendMessage([In] int Parameter0, [In] int Parameter1, [In] int Parameter2);
        
        /// <summary>
        /// The result crosses as a VARIANT_BOOL, in which true is written as -1 and false as 0. The
        /// marshaler turns any nonzero value into true, so a component that returns 1 still reads
        /// as true.
        /// </summary>
        [DispId(107)]
        [return: MarshalAs(UnmanagedType.VariantBool)]
        [MethodImpl(MethodImplOptions.PreserveSig)]
        bool getRecreatingHandle();
        
        /// <summary>
        /// Returns a flag the component computes. setMDIParent at DispId 119 and getMDIParent at
        /// 208 share the MDI stem, but nothing in these declarations ties their results to this
        /// one, so any link between them exists only inside the component.
        /// </summary>
        [DispId(108)]
        [return: MarshalAs(UnmanagedType.VariantBool)]
        [MethodImpl(MethodImplOptions.PreserveSig)]
        bool getIsMDIChild();
        
        /// <summary>
        /// TypeLibFunc records a type-library function flag as metadata, and the marshaler doesn't
        /// consult it when making the call. setHelpButton at DispId 278 carries the same flag.
        /// </summary>
        [DispId(109)]
        [return: MarshalAs(UnmanagedType.VariantBool)]
        [MethodImpl(MethodImplOptions.PreserveSig)]
        [TypeLibFunc(((short)(64)))]
        bool getHelpButton();
        
        /// <summary>
        /// Takes a plain 32-bit int with no range in the declaration, so the component decides
        /// which values are valid. getPaletteMode at DispId 282 returns the same type.
        /// </summary>
        [DispId(110)]
        [MethodImpl(MethodImplOptions.PreserveSig)]
        [TypeLibFunc(((short)(64)))]
        void setPaletteMode([In] int Parameter0);
        
        /// <summary>
        /// A null argument reaches the component as a null pointer. getParent at DispId 199 returns
        /// an IDispatch of the same kind, and the runtime hands back one wrapper per COM identity,
        /// so reading the same object twice yields the same managed reference.
        /// </summary>
        [DispId(112)]
        [MethodImpl(MethodImplOptions.PreserveSig)]
        void setParent([In] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        
        /// <summary>
        /// Takes nothing and returns nothing, so its whole effect stays inside the component.
        /// shouldPersistForeColor at DispId 205 shares the ForeColor stem and the TypeLibFunc flag.
        /// </summary>
        [DispId(113)]
        [MethodImpl(MethodImplOptions.PreserveSig)]
        [TypeLibFunc(((short)(64)))]
        void resetForeColor();
        
        /// <summary>
        /// Declared with no result, so the call itself tells the caller nothing about what changed.
        /// Members such as getCreated at 231 and getDisposing at 283 return flags a caller can read
        /// afterwards.
        /// </summary>
        [DispId(114)]
        [MethodImpl(MethodImplOptions.PreserveSig)]
        void close();
        
        /// <summary>
        /// Returns a VARIANT_BOOL the caller can test straight away. canFocus at DispId 279 and
        /// getFocused at 138 also return bools, so checking state before and after this call costs
        /// two extra round trips.
        /// </summary>
        [DispId(115)]
        [return: MarshalAs(UnmanagedType.VariantBool)]
        [MethodImpl(MethodImplOptions.PreserveSig)]
        bool focus();
        
        /// <summary>
        /// The returned IDispatch comes back inside a runtime callable wrapper. The wrapper holds a
        /// COM reference until it is collected or released with Marshal.ReleaseComObject, so a
        /// caller that creates many of these can release each one when done.
        /// </summary>
        [DispId(116)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        [MethodImpl(MethodImplOptions.PreserveSig)]
        object createWindowGraphics();
        
        /// <summary>
        /// Marshaled as I4, a signed 32-bit integer, which is the type setStartPosition at DispId
        /// 276 accepts, so a value read here can be passed there unchanged.
        /// </summary>
        [DispId(117)]
        [return: MarshalAs(UnmanagedType.I4)]
        [MethodImpl(MethodImplOptions.PreserveSig)]
        [TypeLibFunc(((short)(64)))]
        int getStartPosition();
        
        /// <summary>
        /// The first VARIANT has no Optional attribute, so a caller must always supply a real value
        /// there, while the second may be Type.Missing. Both travel In and Out, and the result is a
        /// VARIANT. With object f = 2.0, rest = Type.Missing, scale(ref f, ref rest) sends 2.0 as a
        /// double VARIANT and the second slot as not supplied.
        /// </summary>
        [DispId(118)]
        [return: MarshalAs(UnmanagedType.Struct)]
        [MethodImpl(MethodImplOptions.PreserveSig)]
        object scale([In] [Out] [MarshalAs(UnmanagedType.Struct)] ref object Parameter0, [In] [Out] [MarshalAs(UnmanagedType.Struct)] [Optional] ref object Parameter1);
        
        /// <summary>
        /// Takes an IDispatch that may be null. getMDIParent at DispId 208 returns the same kind of
        /// pointer and getIsMDIChild at 108 returns a bool, giving three ids with the MDI stem.
        /// </summary>
        [DispId(119)]
        [MethodImpl(MethodImplOptions.PreserveSig)]
        void setMDIParent([In] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        
        /// <summary>
        /// One of six signed 32-bit getters, with getTop, getLeft, getRight, getHeight and
        /// getWidth. Each is its own call into the component, so reading all four edges costs four
        /// round trips, while getBounds at DispId 121 returns a single IDispatch instead.
        /// </summary>
        [DispId(120)]
        [return: MarshalAs(UnmanagedType.I4)]
        [MethodImpl(MethodImplOptions.PreserveSig)]
        int getBottom();
        
        [DispId(121)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        [MethodImpl(MethodImplOptions.PreserveSig)]
        object getBounds();
        
        /// <summary>
        /// Takes an IDispatch, and null is sent as a null pointer. getPaletteSource at DispId 155
        /// returns the same kind, and both carry the TypeLibFunc flag.
        /// </summary>
        [DispId(122)]
        [MethodImpl(MethodImplOptions.PreserveSig)]
        [TypeLibFunc(((short)(64)))]
        void setPaletteSource([In] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        
        /// <summary>
        /// Shares its name stem with suspendLayout at DispId 210. The declarations set no order or
        /// count between the two, so any rule that they be balanced is enforced, if at all, by the
        /// component.
        /// </summary>
        [DispId(123)]
        [MethodImpl(MethodImplOptions.PreserveSig)]
        void resumeLayout();
        
        /// <summary>
        /// Returns an I4 produced by the component. It is unrelated to the managed GetHashCode of
        /// the wrapper object, so the two values can differ for the same instance and neither
        /// stands in for the other.
        /// </summary>
        [DispId(124)]
        [return: MarshalAs(UnmanagedType.I4)]
        [MethodImpl(MethodImplOptions.PreserveSig)]
        int hashCode();
        
        /// <summary>
        /// Takes an IDispatch. removeOnCreateHandle at DispId 263 takes the same type, so a caller
        /// keeps the reference it registered here to pass there later. The pairs addOnDestroyHandle
        /// and removeOnDestroyHandle at 209 and 289, and addOnDispose and removeOnDispose at 285
        /// and 267, have the same shape.
        /// </summary>
        [DispId(125)]
        [MethodImpl(MethodImplOptions.PreserveSig)]
        void addOnCreateHandle([In] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        
        /// <summary>
        /// IDispatch in, nothing out. getRegion at DispId 212 returns an IDispatch of the same
        /// kind.
        /// </summary>
        [DispId(126)]
        [MethodImpl(MethodImplOptions.PreserveSig)]
        void setRegion([In] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        
        [DispId(127)]
        [MethodImpl(MethodImplOptions.PreserveSig)]
        void notifyPaletteChange();
        
        /// <summary>
        /// The bool argument crosses as a VARIANT_BOOL, so true reaches the component as -1.
        /// getControlBox at DispId 150 returns the same type.
        /// </summary>
        [DispId(128)]
        [MethodImpl(MethodImplOptions.PreserveSig)]
        [TypeLibFunc(((short)(64)))]
        void setControlBox([In] [MarshalAs(UnmanagedType.VariantBool)] bool Parameter0);
        
        [DispId(130)]
        [return: MarshalAs(UnmanagedType.VariantBool)]
        [MethodImpl(MethodImplOptions.PreserveSig)]
        bool canSelect();
        
        [DispId(131)]
        [return: MarshalAs(UnmanagedType.VariantBool)]
        [MethodImpl(MethodImplOptions.PreserveSig)]
        bool getCapture();
        
        /// <summary>
        /// Returns a VARIANT rather than an IDispatch, so the value can arrive as an array, a COM
        /// object or null and has to be type-checked before use. setControls at DispId 151 and
        /// setNewControls at 254 take a VARIANT by value, so a result read here can be handed back
        /// without conversion.
        /// </summary>
        [DispId(132)]
        [return: MarshalAs(UnmanagedType.Struct)]
        [MethodImpl(MethodImplOptions.PreserveSig)]
        object getControls();
        
        /// <summary>
        /// IDispatch in and IDispatch out. pointToScreen at DispId 227, rectToClient at 136 and
        /// rectToScreen at 229 have the same shape. None of the four accepts plain integers, so
        /// each caller needs an object the component can read through IDispatch.
        /// </summary>
        [DispId(133)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        [MethodImpl(MethodImplOptions.PreserveSig)]
        object pointToClient([In] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        
        /// <summary>
        /// As with scale, the first VARIANT is required and the second may be Type.Missing.
        /// getClientSize at DispId 157 returns an IDispatch, not a VARIANT, so a value read there
        /// would travel back here as a VARIANT holding that object.
        /// </summary>
        [DispId(134)]
        [return: MarshalAs(UnmanagedType.Struct)]
        [MethodImpl(MethodImplOptions.PreserveSig)]
        object setClientSize([In] [Out] [MarshalAs(UnmanagedType.Struct)] ref object Parameter0, [In] [Out] [MarshalAs(UnmanagedType.Struct)] [Optional] ref object Parameter1);
        
        /// <summary>
        /// Returns a signed 32-bit integer. setDialogResult at DispId 219 takes the same type, and
        /// neither declaration states a range.
        /// </summary>
        [DispId(135)]
        [return: MarshalAs(UnmanagedType.I4)]
        [MethodImpl(MethodImplOptions.PreserveSig)]
        int getDialogResult();
        
        [DispId(136)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        [MethodImpl(MethodImplOptions.PreserveSig)]
        object rectToClient([In] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        
        [DispId(137)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        [MethodImpl(MethodImplOptions.PreserveSig)]
        object getMDIClient();
        
        [DispId(138)]
        [return: MarshalAs(UnmanagedType.VariantBool)]
        [MethodImpl(MethodImplOptions.PreserveSig)]
        bool getFocused();
        
        /// <summary>
        /// Takes an IDispatch, and null is allowed. getBrush at DispId 235 returns one.
        /// </summary>
        [DispId(139)]
        [MethodImpl(MethodImplOptions.PreserveSig)]
        void setBrush([In] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        
        /// <summary>
        /// Takes an IDispatch, and a null argument reaches the component as a null pointer.
        /// getActiveControl at DispId 170 returns the same kind.
        /// </summary>
        [DispId(140)]
        [MethodImpl(MethodImplOptions.PreserveSig)]
        void setActiveControl([In] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        
        /// <summary>
        /// The bool travels as VARIANT_BOOL. getIsMDIContainer at DispId 196 reads the matching
        /// flag, and both carry the TypeLibFunc flag.
        /// </summary>
        [DispId(141)]
        [MethodImpl(MethodImplOptions.PreserveSig)]
        [TypeLibFunc(((short)(64)))]
        void setIsMDIContainer([In] [MarshalAs(UnmanagedType.VariantBool)] bool Parameter0);
        
        /// <summary>
        /// One IDispatch is followed by four bools, each marshaled as VARIANT_BOOL in a fixed
        /// order. Because the parameters carry no meaningful names, swapping two of the bool
        /// arguments still compiles and silently changes the request. The component alone sets the
        /// meaning of the VARIANT_BOOL result.
        /// </summary>
        [DispId(142)]
        [return: MarshalAs(UnmanagedType.VariantBool)]
        [MethodImpl(MethodImplOptions.PreserveSig)]
        bool selectNextControl([In] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In] [MarshalAs(UnmanagedType.VariantBool)] bool Parameter1, [In] [MarshalAs(UnmanagedType.VariantBool)] bool Parameter2, [In] [MarshalAs(UnmanagedType.VariantBool)] bool Parameter3, [In] [MarshalAs(UnmanagedType.VariantBool)] bool Parameter4);
        
        /// <summary>
        /// Takes an IDispatch, and getOwner at DispId 240 returns one. addOwnedForm at 214,
        /// removeOwnedForm at 197 and getOwnedForms at 226 form a separate group that adds, removes
        /// or lists objects rather than setting a single one.
        /// </summary>
        [DispId(143)]
        [MethodImpl(MethodImplOptions.PreserveSig)]
        void setOwner([In] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        
        /// <summary>
        /// One of four shouldPersist members, with 203, 205 and 242, all returning VARIANT_BOOL and
        /// carrying the TypeLibFunc flag.
        /// </summary>
        [DispId(144)]
        [return: MarshalAs(UnmanagedType.VariantBool)]
        [MethodImpl(MethodImplOptions.PreserveSig)]
        [TypeLibFunc(((short)(64)))]
        bool shouldPersistAutoScrollPosition();
        
        /// <summary>
        /// Takes a signed 32-bit int with no range in the declaration. getWidth at DispId 243
        /// returns the same type, and setSize at 249 sets two such values in one call.
        /// </summary>
        [DispId(145)]
        [MethodImpl(MethodImplOptions.PreserveSig)]
        void setWidth([In] int Parameter0);
        
        /// <summary>
        /// Returns an IDispatch. setAutoScrollPosition at DispId 280 takes one, so an object read
        /// here can be passed there as it is.
        /// </summary>
        [DispId(146)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        [MethodImpl(MethodImplOptions.PreserveSig)]
        [TypeLibFunc(((short)(64)))]
        object getAutoScrollPosition();
        
        [DispId(148)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        [MethodImpl(MethodImplOptions.PreserveSig)]
        object getParentForm();
        
        /// <summary>
        /// Takes a bool sent as VARIANT_BOOL. getAutoScale, which is at DispId 234, returns the
        /// matching flag.
        /// </summary>
        [DispId(149)]
        [MethodImpl(MethodImplOptions.PreserveSig)]
        [TypeLibFunc(((short)(64)))]
        void setAutoScale([In] [MarshalAs(UnmanagedType.VariantBool)] bool Parameter0);
        
        [DispId(150)]
        [return: MarshalAs(UnmanagedType.VariantBool)]
        [MethodImpl(MethodImplOptions.PreserveSig)]
        [TypeLibFunc(((short)(64)))]
        bool getControlBox();
        
        /// <summary>
        /// The VARIANT is In only and passed by value, unlike the ref VARIANTs elsewhere, so
        /// nothing the component does with it flows back into the caller's variable.
        /// </summary>
        [DispId(151)]
        [MethodImpl(MethodImplOptions.PreserveSig)]
        void setControls([In] [MarshalAs(UnmanagedType.Struct)] object Parameter0);
        
        /// <summary>
        /// The single VARIANT is required and travels In and Out, so the caller passes a variable
        /// the call may overwrite. getAutoScaleBaseSize at DispId 215 returns an IDispatch rather
        /// than a VARIANT.
        /// </summary>
        [DispId(152)]
        [return: MarshalAs(UnmanagedType.Struct)]
        [MethodImpl(MethodImplOptions.PreserveSig)]
        object setAutoScaleBaseSize([In] [Out] [MarshalAs(UnmanagedType.Struct)] ref object Parameter0);
        
        /// <summary>
        /// Two In-Out VARIANTs, the first required and the second optional, with a VARIANT result.
        /// getAutoScrollMargin at DispId 216 returns an IDispatch.
        /// </summary>
        [DispId(153)]
        [return: MarshalAs(UnmanagedType.Struct)]
        [MethodImpl(MethodImplOptions.PreserveSig)]
        object setAutoScrollMargin([In] [Out] [MarshalAs(UnmanagedType.Struct)] ref object Parameter0, [In] [Out] [MarshalAs(UnmanagedType.Struct)] [Optional] ref object Parameter1);
        
        [DispId(154)]
        [return: MarshalAs(UnmanagedType.VariantBool)]
        [MethodImpl(MethodImplOptions.PreserveSig)]
        bool getHandleCreated();
        
        [DispId(155)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        [MethodImpl(MethodImplOptions.PreserveSig)]
        [TypeLibFunc(((short)(64)))]
        object getPaletteSource();
        
        [DispId(156)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        [MethodImpl(MethodImplOptions.PreserveSig)]
        object getClientRect();
        
        /// <summary>
        /// Returns an IDispatch, while setClientSize at DispId 134 takes VARIANTs, so getter and
        /// setter don't share a type.
        /// </summary>
        [DispId(157)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        [MethodImpl(MethodImplOptions.PreserveSig)]
        [TypeLibFunc(((short)(64)))]
        object getClientSize();
        
        /// <summary>
        /// Four In-Out VARIANTs, the first required and the other three optional, with a VARIANT
        /// result, and setBounds at DispId 213 has the same shape. For example, a boxed 0 in the
        /// first slot and Type.Missing in the other three sends one I4 VARIANT and three marked not
        /// supplied. Any of the four variables may hold a new value afterwards.
        /// </summary>
        [DispId(158)]
        [return: MarshalAs(UnmanagedType.Struct)]
        [MethodImpl(MethodImplOptions.PreserveSig)]
        object setDesktopBounds([In] [Out] [MarshalAs(UnmanagedType.Struct)] ref object Parameter0, [In] [Out] [MarshalAs(UnmanagedType.Struct)] [Optional] ref object Parameter1, [In] [Out] [MarshalAs(UnmanagedType.Struct)] [Optional] ref object Parameter2, [In] [Out] [MarshalAs(UnmanagedType.Struct)] [Optional] ref object Parameter3);
        
        /// <summary>
        /// The handle comes back as a signed 32-bit integer. A caller that needs it as a native
        /// handle converts it with new IntPtr(value).
        /// </summary>
        [DispId(159)]
        [return: MarshalAs(UnmanagedType.I4)]
        [MethodImpl(MethodImplOptions.PreserveSig)]
        int getHandle();
        
        [DispId(161)]
        [return: MarshalAs(UnmanagedType.I4)]
        [MethodImpl(MethodImplOptions.PreserveSig)]
        int getHeight();
        
        /// <summary>
        /// The single VARIANT is optional, so Type.Missing is enough, and the result is a VARIANT.
        /// createWindowGraphics at DispId 116 takes nothing and returns an IDispatch, so the two
        /// calls return differently typed results.
        /// </summary>
        [DispId(162)]
        [return: MarshalAs(UnmanagedType.Struct)]
        [MethodImpl(MethodImplOptions.PreserveSig)]
        object createGraphics([In] [Out] [MarshalAs(UnmanagedType.Struct)] [Optional] ref object Parameter0);
        
        /// <summary>
        /// IDispatch in, VARIANT_BOOL out. The argument has to be an object the component can read
        /// through IDispatch.
        /// </summary>
        [DispId(163)]
        [return: MarshalAs(UnmanagedType.VariantBool)]
        [MethodImpl(MethodImplOptions.PreserveSig)]
        bool preProcessMessage([In] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        
        [DispId(164)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        [MethodImpl(MethodImplOptions.PreserveSig)]
        object getTopLevelControl();
        
        /// <summary>
        /// The BSTR result becomes a managed string, and the marshaler frees the BSTR. A null BSTR
        /// becomes null. It is the component's own text and has no link to the wrapper's ToString.
        /// </summary>
        [DispId(165)]
        [return: MarshalAs(UnmanagedType.BStr)]
        [MethodImpl(MethodImplOptions.PreserveSig)]
        string toString();
        
        /// <summary>
        /// Takes a signed 32-bit int. getControlIndex at DispId 270 returns one, and neither states
        /// a range.
        /// </summary>
        [DispId(166)]
        [MethodImpl(MethodImplOptions.PreserveSig)]
        void setControlIndex([In] int Parameter0);
        
        /// <summary>
        /// Same shape as invoke at DispId 191: two In-Out VARIANTs, only the second optional, and a
        /// VARIANT result. The managed call still blocks until the component returns from it.
        /// </summary>
        [DispId(167)]
        [return: MarshalAs(UnmanagedType.Struct)]
        [MethodImpl(MethodImplOptions.PreserveSig)]
        object invokeAsync([In] [Out] [MarshalAs(UnmanagedType.Struct)] ref object Parameter0, [In] [Out] [MarshalAs(UnmanagedType.Struct)] [Optional] ref object Parameter1);
        
        /// <summary>
        /// Asks the component to compare itself with an IDispatch argument. It is unrelated to the
        /// wrapper's managed Equals, which compares references by default, so the two can disagree
        /// for the same pair.
        /// </summary>
        [DispId(168)]
        [return: MarshalAs(UnmanagedType.VariantBool)]
        [MethodImpl(MethodImplOptions.PreserveSig)]
        bool equals([In] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        
        [DispId(169)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        [MethodImpl(MethodImplOptions.PreserveSig)]
        object getMergedMenu();
        
        [DispId(170)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        [MethodImpl(MethodImplOptions.PreserveSig)]
        object getActiveControl();
        
        [DispId(171)]
        [return: MarshalAs(UnmanagedType.VariantBool)]
        [MethodImpl(MethodImplOptions.PreserveSig)]
        bool getAcceptsChildren();
        
        /// <summary>
        /// Takes an IDispatch and returns a VARIANT_BOOL. contains at DispId 224 has the same
        /// shape, and both leave the test to the component.
        /// </summary>
        [DispId(172)]
        [return: MarshalAs(UnmanagedType.VariantBool)]
        [MethodImpl(MethodImplOptions.PreserveSig)]
        bool getChildOf([In] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        
        /// <summary>
        /// Returns a signed 32-bit int, and setBorderStyle at DispId 192 takes one. Neither
        /// declaration names the valid values.
        /// </summary>
        [DispId(173)]
        [return: MarshalAs(UnmanagedType.I4)]
        [MethodImpl(MethodImplOptions.PreserveSig)]
        [TypeLibFunc(((short)(64)))]
        int getBorderStyle();
        
        [DispId(174)]
        [return: MarshalAs(UnmanagedType.I4)]
        [MethodImpl(MethodImplOptions.PreserveSig)]
        int getTop();
        
        /// <summary>
        /// Takes an IDispatch and returns one. A null pointer from the component comes back as null
        /// rather than throwing, so the caller checks before using it.
        /// </summary>
        [DispId(175)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        [MethodImpl(MethodImplOptions.PreserveSig)]
        object getService([In] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        
        [DispId(176)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        [MethodImpl(MethodImplOptions.PreserveSig)]
        object getForm();
        
        /// <summary>
        /// Returns an IDispatch, and setIcon at DispId 245 takes one. Both carry the TypeLibFunc
        /// flag.
        /// </summary>
        [DispId(177)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        [MethodImpl(MethodImplOptions.PreserveSig)]
        [TypeLibFunc(((short)(64)))]
        object getIcon();
        
        /// <summary>
        /// Signed 32-bit result. setLeft at DispId 246 sets it alone, and setLocation at 236 sets
        /// it together with the top.
        /// </summary>
        [DispId(178)]
        [return: MarshalAs(UnmanagedType.I4)]
        [MethodImpl(MethodImplOptions.PreserveSig)]
        int getLeft();
        
        /// <summary>
        /// Returns an IDispatch, and setMenu at DispId 247 takes one. getMergedMenu at 169 is a
        /// separate getter with no setter.
        /// </summary>
        [DispId(179)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        [MethodImpl(MethodImplOptions.PreserveSig)]
        [TypeLibFunc(((short)(64)))]
        object getMenu();
        
        /// <summary>
        /// The BSTR result becomes a string, or null for a null BSTR. setName at DispId 248
        /// converts its string to a BSTR for the call.
        /// </summary>
        [DispId(180)]
        [return: MarshalAs(UnmanagedType.BStr)]
        [MethodImpl(MethodImplOptions.PreserveSig)]
        string getName();
        
        /// <summary>
        /// Forms a pair with setCancelButton at DispId 271, just as getAcceptButton at 183 does
        /// with setAcceptButton at 273. All four pass IDispatch and carry the TypeLibFunc flag.
        /// </summary>
        [DispId(181)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        [MethodImpl(MethodImplOptions.PreserveSig)]
        [TypeLibFunc(((short)(64)))]
        object getCancelButton();
        
        /// <summary>
        /// The bool travels as VARIANT_BOOL, and getShowInTaskbar at DispId 207 returns the same
        /// type.
        /// </summary>
        [DispId(182)]
        [MethodImpl(MethodImplOptions.PreserveSig)]
        [TypeLibFunc(((short)(64)))]
        void setShowInTaskbar([In] [MarshalAs(UnmanagedType.VariantBool)] bool Parameter0);
        
        [DispId(183)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        [MethodImpl(MethodImplOptions.PreserveSig)]
        [TypeLibFunc(((short)(64)))]
        object getAcceptButton();
        
        /// <summary>
        /// Returns an IDispatch, while setDesktopBounds at DispId 158 takes four VARIANTs, so a
        /// value read here doesn't feed that setter directly.
        /// </summary>
        [DispId(184)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        [MethodImpl(MethodImplOptions.PreserveSig)]
        object getDesktopBounds();
        
        /// <summary>
        /// Returns a signed 32-bit int, and setWindowState at DispId 200 takes one with no stated
        /// range.
        /// </summary>
        [DispId(186)]
        [return: MarshalAs(UnmanagedType.I4)]
        [MethodImpl(MethodImplOptions.PreserveSig)]
        [TypeLibFunc(((short)(64)))]
        int getWindowState();
        
        /// <summary>
        /// The VARIANT result can hold an array or an object, so the caller checks its type before
        /// indexing into it.
        /// </summary>
        [DispId(187)]
        [return: MarshalAs(UnmanagedType.Struct)]
        [MethodImpl(MethodImplOptions.PreserveSig)]
        object getTabList();
        
        /// <summary>
        /// The single VARIANT is optional and travels In and Out. Type.Missing sends a parameter
        /// not supplied, and the result is a VARIANT.
        /// </summary>
        [DispId(189)]
        [return: MarshalAs(UnmanagedType.Struct)]
        [MethodImpl(MethodImplOptions.PreserveSig)]
        object invalidate([In] [Out] [MarshalAs(UnmanagedType.Struct)] [Optional] ref object Parameter0);
        
        /// <summary>
        /// The string is converted to a BSTR for the call and released afterwards, and a null
        /// string reaches the component as a null BSTR. The IDispatch result may be null.
        /// </summary>
        [DispId(190)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        [MethodImpl(MethodImplOptions.PreserveSig)]
        object getResource([In] [MarshalAs(UnmanagedType.BStr)] string Parameter0);
        
        [DispId(191)]
        [return: MarshalAs(UnmanagedType.Struct)]
        [MethodImpl(MethodImplOptions.PreserveSig)]
        object invoke([In] [Out] [MarshalAs(UnmanagedType.Struct)] ref object Parameter0, [In] [Out] [MarshalAs(UnmanagedType.Struct)] [Optional] ref object Parameter1);
        
        [DispId(192)]
        [MethodImpl(MethodImplOptions.PreserveSig)]
        [TypeLibFunc(((short)(64)))]
        void setBorderStyle([In] int Parameter0);
        
        /// <summary>
        /// An IDispatch and one bool sent as VARIANT_BOOL go in, and an IDispatch comes back.
        /// selectNextControl at DispId 142 also starts with an IDispatch argument.
        /// </summary>
        [DispId(193)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        [MethodImpl(MethodImplOptions.PreserveSig)]
        object getNextControl([In] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In] [MarshalAs(UnmanagedType.VariantBool)] bool Parameter1);
        
        [DispId(194)]
        [return: MarshalAs(UnmanagedType.VariantBool)]
        [MethodImpl(MethodImplOptions.PreserveSig)]
        bool checkCloseDialog();
        
        [DispId(195)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        [MethodImpl(MethodImplOptions.PreserveSig)]
        object getActiveMDIChild();
        
        [DispId(196)]
        [return: MarshalAs(UnmanagedType.VariantBool)]
        [MethodImpl(MethodImplOptions.PreserveSig)]
        [TypeLibFunc(((short)(64)))]
        bool getIsMDIContainer();
        
        /// <summary>
        /// Counterpart of addOwnedForm at DispId 214 and takes the same IDispatch type. Its effect
        /// can be checked through getOwnedForms at 226.
        /// </summary>
        [DispId(197)]
        [MethodImpl(MethodImplOptions.PreserveSig)]
        void removeOwnedForm([In] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        
        /// <summary>
        /// Takes and returns nothing, as does bringToFront at DispId 291.
        /// </summary>
        [DispId(198)]
        [MethodImpl(MethodImplOptions.PreserveSig)]
        void sendToBack();
        
        [DispId(199)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        [MethodImpl(MethodImplOptions.PreserveSig)]
        object getParent();
        
        /// <summary>
        /// Takes a signed 32-bit int. getWindowState at DispId 186 returns one, and both carry the
        /// TypeLibFunc flag.
        /// </summary>
        [DispId(200)]
        [MethodImpl(MethodImplOptions.PreserveSig)]
        [TypeLibFunc(((short)(64)))]
        void setWindowState([In] int Parameter0);
        
        /// <summary>
        /// The bool travels as VARIANT_BOOL, and getKeyPreview at DispId 225 returns the same type.
        /// </summary>
        [DispId(201)]
        [MethodImpl(MethodImplOptions.PreserveSig)]
        [TypeLibFunc(((short)(64)))]
        void setKeyPreview([In] [MarshalAs(UnmanagedType.VariantBool)] bool Parameter0);
        
        /// <summary>
        /// Two In-Out VARIANTs, the first required. getDesktopLocation at DispId 272 returns an
        /// IDispatch, and setLocation at 236 takes two plain ints by value instead.
        /// </summary>
        [DispId(202)]
        [return: MarshalAs(UnmanagedType.Struct)]
        [MethodImpl(MethodImplOptions.PreserveSig)]
        object setDesktopLocation([In] [Out] [MarshalAs(UnmanagedType.Struct)] ref object Parameter0, [In] [Out] [MarshalAs(UnmanagedType.Struct)] [Optional] ref object Parameter1);
        
        /// <summary>
        /// Returns a VARIANT_BOOL. resetBackColor at DispId 281 shares the BackColor stem and the
        /// TypeLibFunc flag.
        /// </summary>
        [DispId(203)]
        [return: MarshalAs(UnmanagedType.VariantBool)]
        [MethodImpl(MethodImplOptions.PreserveSig)]
        [TypeLibFunc(((short)(64)))]
        bool shouldPersistBackColor();
        
        [DispId(204)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        [MethodImpl(MethodImplOptions.PreserveSig)]
        object getDisplayRect();
        
        [DispId(205)]
        [return: MarshalAs(UnmanagedType.VariantBool)]
        [MethodImpl(MethodImplOptions.PreserveSig)]
        [TypeLibFunc(((short)(64)))]
        bool shouldPersistForeColor();
        
        /// <summary>
        /// An IDispatch and a 32-bit int go in. The return has no MarshalAs, so default marshaling
        /// gives a signed 32-bit value.
        /// </summary>
        [DispId(206)]
        [MethodImpl(MethodImplOptions.PreserveSig)]
        int doDragDrop([In] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In] int Parameter1);
        
        [DispId(207)]
        [return: MarshalAs(UnmanagedType.VariantBool)]
        [MethodImpl(MethodImplOptions.PreserveSig)]
        [TypeLibFunc(((short)(64)))]
        bool getShowInTaskbar();
        
        [DispId(208)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        [MethodImpl(MethodImplOptions.PreserveSig)]
        object getMDIParent();
        
        [DispId(209)]
        [MethodImpl(MethodImplOptions.PreserveSig)]
        void addOnDestroyHandle([In] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        
        [DispId(210)]
        [MethodImpl(MethodImplOptions.PreserveSig)]
        void suspendLayout();
        
        /// <summary>
        /// Takes a signed 32-bit index with no range in the declaration. getControlCount at DispId
        /// 268 returns the count as the same type, and the component decides which indices it
        /// accepts.
        /// </summary>
        [DispId(211)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        [MethodImpl(MethodImplOptions.PreserveSig)]
        object getControl([In] int Parameter0);
        
        [DispId(212)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        [MethodImpl(MethodImplOptions.PreserveSig)]
        object getRegion();
        
        [DispId(213)]
        [return: MarshalAs(UnmanagedType.Struct)]
        [MethodImpl(MethodImplOptions.PreserveSig)]
        object setBounds([In] [Out] [MarshalAs(UnmanagedType.Struct)] ref object Parameter0, [In] [Out] [MarshalAs(UnmanagedType.Struct)] [Optional] ref object Parameter1, [In] [Out] [MarshalAs(UnmanagedType.Struct)] [Optional] ref object Parameter2, [In] [Out] [MarshalAs(UnmanagedType.Struct)] [Optional] ref object Parameter3);
        
        /// <summary>
        /// Takes an IDispatch. getOwnedForms at DispId 226 returns a VARIANT, so the collection
        /// read there has to be type-checked.
        /// </summary>
        [DispId(214)]
        [MethodImpl(MethodImplOptions.PreserveSig)]
        void addOwnedForm([In] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        
        [DispId(215)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        [MethodImpl(MethodImplOptions.PreserveSig)]
        [TypeLibFunc(((short)(64)))]
        object getAutoScaleBaseSize();
        
        [DispId(216)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        [MethodImpl(MethodImplOptions.PreserveSig)]
        [TypeLibFunc(((short)(64)))]
        object getAutoScrollMargin();
        
        [DispId(217)]
        [return: MarshalAs(UnmanagedType.VariantBool)]
        [MethodImpl(MethodImplOptions.PreserveSig)]
        bool getIsMenuBarContainer();
        
        /// <summary>
        /// Takes and returns nothing, as does notifyAll at DispId 252.
        /// </summary>
        [DispId(218)]
        [MethodImpl(MethodImplOptions.PreserveSig)]
        void notify();
        
        [DispId(219)]
        [MethodImpl(MethodImplOptions.PreserveSig)]
        void setDialogResult([In] int Parameter0);
        
        /// <summary>
        /// Takes an IDispatch and returns one, and a null result reaches the caller as null.
        /// </summary>
        [DispId(220)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        [MethodImpl(MethodImplOptions.PreserveSig)]
        object getChildAtPoint([In] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        
        /// <summary>
        /// Returns a VARIANT, as getControls does, so it can hold an array, an object or nothing.
        /// </summary>
        [DispId(221)]
        [return: MarshalAs(UnmanagedType.Struct)]
        [MethodImpl(MethodImplOptions.PreserveSig)]
        object getMDIChildren();
        
        [DispId(222)]
        [return: MarshalAs(UnmanagedType.VariantBool)]
        [MethodImpl(MethodImplOptions.PreserveSig)]
        bool getDesignMode();
        
        [DispId(224)]
        [return: MarshalAs(UnmanagedType.VariantBool)]
        [MethodImpl(MethodImplOptions.PreserveSig)]
        bool contains([In] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        
        [DispId(225)]
        [return: MarshalAs(UnmanagedType.VariantBool)]
        [MethodImpl(MethodImplOptions.PreserveSig)]
        [TypeLibFunc(((short)(64)))]
        bool getKeyPreview();
        
        [DispId(226)]
        [return: MarshalAs(UnmanagedType.Struct)]
        [MethodImpl(MethodImplOptions.PreserveSig)]
        object getOwnedForms();
        
        [DispId(227)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        [MethodImpl(MethodImplOptions.PreserveSig)]
        object pointToScreen([In] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        
        /// <summary>
        /// The single VARIANT is optional and travels In and Out, and the result is a VARIANT.
        /// </summary>
        [DispId(228)]
        [return: MarshalAs(UnmanagedType.Struct)]
        [MethodImpl(MethodImplOptions.PreserveSig)]
        object performLayout([In] [Out] [MarshalAs(UnmanagedType.Struct)] [Optional] ref object Parameter0);
        
        [DispId(229)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        [MethodImpl(MethodImplOptions.PreserveSig)]
        object rectToScreen([In] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        
        [DispId(230)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        [MethodImpl(MethodImplOptions.PreserveSig)]
        object getPalette();
        
        [DispId(231)]
        [return: MarshalAs(UnmanagedType.VariantBool)]
        [MethodImpl(MethodImplOptions.PreserveSig)]
        bool getCreated();
        
        [DispId(232)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        [MethodImpl(MethodImplOptions.PreserveSig)]
        object getContainer();
        
        /// <summary>
        /// Takes an IDispatch, and getComponentSite at DispId 269 returns one.
        /// </summary>
        [DispId(233)]
        [MethodImpl(MethodImplOptions.PreserveSig)]
        void setComponentSite([In] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        
        [DispId(234)]
        [return: MarshalAs(UnmanagedType.VariantBool)]
        [MethodImpl(MethodImplOptions.PreserveSig)]
        [TypeLibFunc(((short)(64)))]
        bool getAutoScale();
        
        [DispId(235)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        [MethodImpl(MethodImplOptions.PreserveSig)]
        object getBrush();
        
        /// <summary>
        /// Two ints go by value, with no VARIANT boxing. setLocation(10, 20) sends 10 then 20 in
        /// that order, while setLeft at DispId 246 and setTop at 256 set one value each.
        /// </summary>
        [DispId(236)]
        [MethodImpl(MethodImplOptions.PreserveSig)]
        void setLocation([In] int Parameter0, [In] int Parameter1);
        
        /// <summary>
        /// Returns an IDispatch produced by the component. It is unrelated to the managed GetType
        /// of the wrapper.
        /// </summary>
        [DispId(237)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        [MethodImpl(MethodImplOptions.PreserveSig)]
        object getClass();
        
        [DispId(238)]
        [return: MarshalAs(UnmanagedType.VariantBool)]
        [MethodImpl(MethodImplOptions.PreserveSig)]
        bool getModal();
        
        /// <summary>
        /// Returns a VARIANT_BOOL, and setTopLevel at DispId 258 takes one.
        /// </summary>
        [DispId(239)]
        [return: MarshalAs(UnmanagedType.VariantBool)]
        [MethodImpl(MethodImplOptions.PreserveSig)]
        bool getTopLevel();
        
        [DispId(240)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        [MethodImpl(MethodImplOptions.PreserveSig)]
        object getOwner();
        
        [DispId(241)]
        [return: MarshalAs(UnmanagedType.I4)]
        [MethodImpl(MethodImplOptions.PreserveSig)]
        int getRight();
        
        /// <summary>
        /// Returns a VARIANT_BOOL. resetFont at DispId 274 shares the Font stem and the TypeLibFunc
        /// flag.
        /// </summary>
        [DispId(242)]
        [return: MarshalAs(UnmanagedType.VariantBool)]
        [MethodImpl(MethodImplOptions.PreserveSig)]
        [TypeLibFunc(((short)(64)))]
        bool shouldPersistFont();
        
        [DispId(243)]
        [return: MarshalAs(UnmanagedType.I4)]
        [MethodImpl(MethodImplOptions.PreserveSig)]
        int getWidth();
        
        /// <summary>
        /// The bool travels as VARIANT_BOOL, and getTopMost at DispId 277 returns the same type.
        /// </summary>
        [DispId(244)]
        [MethodImpl(MethodImplOptions.PreserveSig)]
        [TypeLibFunc(((short)(64)))]
        void setTopMost([In] [MarshalAs(UnmanagedType.VariantBool)] bool Parameter0);
        
        [DispId(245)]
        [MethodImpl(MethodImplOptions.PreserveSig)]
        [TypeLibFunc(((short)(64)))]
        void setIcon([In] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        
        [DispId(246)]
        [MethodImpl(MethodImplOptions.PreserveSig)]
        void setLeft([In] int Parameter0);
        
        [DispId(247)]
        [MethodImpl(MethodImplOptions.PreserveSig)]
        [TypeLibFunc(((short)(64)))]
        void setMenu([In] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        
        [DispId(248)]
        [MethodImpl(MethodImplOptions.PreserveSig)]
        void setName([In] [MarshalAs(UnmanagedType.BStr)] string Parameter0);
        
        /// <summary>
        /// Two ints by value. setWidth at DispId 145 and setHeight at 259 each set one of them in a
        /// separate call.
        /// </summary>
        [DispId(249)]
        [MethodImpl(MethodImplOptions.PreserveSig)]
        void setSize([In] int Parameter0, [In] int Parameter1);
        
        /// <summary>
        /// Counterpart of add at DispId 100. contains at 224 can test, before or after, whether the
        /// component still reports the object.
        /// </summary>
        [DispId(250)]
        [MethodImpl(MethodImplOptions.PreserveSig)]
        void remove([In] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        
        /// <summary>
        /// Forms a pair with setMinimizeBox at DispId 264, just as getMaximizeBox at 262 does with
        /// setMaximizeBox at 275. All four carry the TypeLibFunc flag.
        /// </summary>
        [DispId(251)]
        [return: MarshalAs(UnmanagedType.VariantBool)]
        [MethodImpl(MethodImplOptions.PreserveSig)]
        [TypeLibFunc(((short)(64)))]
        bool getMinimizeBox();
        
        [DispId(252)]
        [MethodImpl(MethodImplOptions.PreserveSig)]
        void notifyAll();
        
        [DispId(253)]
        [MethodImpl(MethodImplOptions.PreserveSig)]
        void componentChanged();
        
        /// <summary>
        /// The VARIANT is In only and passed by value, as with setControls, so the caller's
        /// variable is never changed.
        /// </summary>
        [DispId(254)]
        [MethodImpl(MethodImplOptions.PreserveSig)]
        void setNewControls([In] [MarshalAs(UnmanagedType.Struct)] object Parameter0);
        
        [DispId(255)]
        [MethodImpl(MethodImplOptions.PreserveSig)]
        void select();
        
        [DispId(256)]
        [MethodImpl(MethodImplOptions.PreserveSig)]
        void setTop([In] int Parameter0);
        
        [DispId(257)]
        [return: MarshalAs(UnmanagedType.VariantBool)]
        [MethodImpl(MethodImplOptions.PreserveSig)]
        bool getInvokeRequired();
        
        [DispId(258)]
        [MethodImpl(MethodImplOptions.PreserveSig)]
        void setTopLevel([In] [MarshalAs(UnmanagedType.VariantBool)] bool Parameter0);
        
        [DispId(259)]
        [MethodImpl(MethodImplOptions.PreserveSig)]
        void setHeight([In] int Parameter0);
        
        /// <summary>
        /// The single VARIANT is optional. The managed call blocks until the component returns, and
        /// the VARIANT result has to be cast.
        /// </summary>
        [DispId(260)]
        [return: MarshalAs(UnmanagedType.Struct)]
        [MethodImpl(MethodImplOptions.PreserveSig)]
        object showDialog([In] [Out] [MarshalAs(UnmanagedType.Struct)] [Optional] ref object Parameter0);
        
        /// <summary>
        /// Takes a signed 32-bit int with no range in the declaration.
        /// </summary>
        [DispId(261)]
        [MethodImpl(MethodImplOptions.PreserveSig)]
        void layoutMDI([In] int Parameter0);
        
        [DispId(262)]
        [return: MarshalAs(UnmanagedType.VariantBool)]
        [MethodImpl(MethodImplOptions.PreserveSig)]
        [TypeLibFunc(((short)(64)))]
        bool getMaximizeBox();
        
        [DispId(263)]
        [MethodImpl(MethodImplOptions.PreserveSig)]
        void removeOnCreateHandle([In] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        
        [DispId(264)]
        [MethodImpl(MethodImplOptions.PreserveSig)]
        [TypeLibFunc(((short)(64)))]
        void setMinimizeBox([In] [MarshalAs(UnmanagedType.VariantBool)] bool Parameter0);
        
        [DispId(265)]
        [MethodImpl(MethodImplOptions.PreserveSig)]
        void update();
        
        /// <summary>
        /// The bool travels as VARIANT_BOOL, and getAutoScroll at DispId 287 returns the same type.
        /// </summary>
        [DispId(266)]
        [MethodImpl(MethodImplOptions.PreserveSig)]
        [TypeLibFunc(((short)(64)))]
        void setAutoScroll([In] [MarshalAs(UnmanagedType.VariantBool)] bool Parameter0);
        
        /// <summary>
        /// Counterpart of addOnDispose at DispId 285 and takes the same IDispatch type.
        /// </summary>
        [DispId(267)]
        [MethodImpl(MethodImplOptions.PreserveSig)]
        void removeOnDispose([In] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        
        [DispId(268)]
        [return: MarshalAs(UnmanagedType.I4)]
        [MethodImpl(MethodImplOptions.PreserveSig)]
        int getControlCount();
        
        [DispId(269)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        [MethodImpl(MethodImplOptions.PreserveSig)]
        object getComponentSite();
        
        [DispId(270)]
        [return: MarshalAs(UnmanagedType.I4)]
        [MethodImpl(MethodImplOptions.PreserveSig)]
        int getControlIndex();
        
        [DispId(271)]
        [MethodImpl(MethodImplOptions.PreserveSig)]
        [TypeLibFunc(((short)(64)))]
        void setCancelButton([In] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        
        [DispId(272)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        [MethodImpl(MethodImplOptions.PreserveSig)]
        object getDesktopLocation();
        
        [DispId(273)]
        [MethodImpl(MethodImplOptions.PreserveSig)]
        [TypeLibFunc(((short)(64)))]
        void setAcceptButton([In] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        
        [DispId(274)]
        [MethodImpl(MethodImplOptions.PreserveSig)]
        [TypeLibFunc(((short)(64)))]
        void resetFont();
        
        [DispId(275)]
        [MethodImpl(MethodImplOptions.PreserveSig)]
        [TypeLibFunc(((short)(64)))]
        void setMaximizeBox([In] [MarshalAs(UnmanagedType.VariantBool)] bool Parameter0);
        
        [DispId(276)]
        [MethodImpl(MethodImplOptions.PreserveSig)]
        [TypeLibFunc(((short)(64)))]
        void setStartPosition([In] int Parameter0);
        
        [DispId(277)]
        [return: MarshalAs(UnmanagedType.VariantBool)]
        [MethodImpl(MethodImplOptions.PreserveSig)]
        [TypeLibFunc(((short)(64)))]
        bool getTopMost();
        
        [DispId(278)]
        [MethodImpl(MethodImplOptions.PreserveSig)]
        [TypeLibFunc(((short)(64)))]
        void setHelpButton([In] [MarshalAs(UnmanagedType.VariantBool)] bool Parameter0);
        
        [DispId(279)]
        [return: MarshalAs(UnmanagedType.VariantBool)]
        [MethodImpl(MethodImplOptions.PreserveSig)]
        bool canFocus();
        
        [DispId(280)]
        [MethodImpl(MethodImplOptions.PreserveSig)]
        [TypeLibFunc(((short)(64)))]
        void setAutoScrollPosition([In] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        
        [DispId(281)]
        [MethodImpl(MethodImplOptions.PreserveSig)]
        [TypeLibFunc(((short)(64)))]
        void resetBackColor();
        
        [DispId(282)]
        [return: MarshalAs(UnmanagedType.I4)]
        [MethodImpl(MethodImplOptions.PreserveSig)]
        [TypeLibFunc(((short)(64)))]
        int getPaletteMode();
        
        [DispId(283)]
        [return: MarshalAs(UnmanagedType.VariantBool)]
        [MethodImpl(MethodImplOptions.PreserveSig)]
        bool getDisposing();
        
        /// <summary>
        /// Runs the component's own member at this id. It doesn't release the runtime callable
        /// wrapper, which keeps its COM reference until Marshal.ReleaseComObject or collection.
        /// getDisposing at DispId 283 reads a flag from the component.
        /// </summary>
        [DispId(284)]
        [MethodImpl(MethodImplOptions.PreserveSig)]
        void dispose();
        
        [DispId(285)]
        [MethodImpl(MethodImplOptions.PreserveSig)]
        void addOnDispose([In] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        
        [DispId(286)]
        [MethodImpl(MethodImplOptions.PreserveSig)]
        void createControl();
        
        [DispId(287)]
        [return: MarshalAs(UnmanagedType.VariantBool)]
        [MethodImpl(MethodImplOptions.PreserveSig)]
        [TypeLibFunc(((short)(64)))]
        bool getAutoScroll();
        
        /// <summary>
        /// The bool travels as VARIANT_BOOL, and getCapture at DispId 131 returns the same type.
        /// </summary>
        [DispId(288)]
        [MethodImpl(MethodImplOptions.PreserveSig)]
        void setCapture([In] [MarshalAs(UnmanagedType.VariantBool)] bool Parameter0);
        
        [DispId(289)]
        [MethodImpl(MethodImplOptions.PreserveSig)]
        void removeOnDestroyHandle([In] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        
        /// <summary>
        /// Two optional In-Out VARIANTs and a VARIANT result. With object a = 1000, b =
        /// Type.Missing, startTimer(ref a, ref b) sends an I4 VARIANT holding 1000 and a slot
        /// marked not supplied. The declaration says nothing about the unit or meaning of either
        /// value.
        /// </summary>
        [DispId(290)]
        [return: MarshalAs(UnmanagedType.Struct)]
        [MethodImpl(MethodImplOptions.PreserveSig)]
        object startTimer([In] [Out] [MarshalAs(UnmanagedType.Struct)] [Optional] ref object Parameter0, [In] [Out] [MarshalAs(UnmanagedType.Struct)] [Optional] ref object Parameter1);
        
        /// <summary>
        /// Takes and returns nothing, as does sendToBack at DispId 198.
        /// </summary>
        [DispId(291)]
        [MethodImpl(MethodImplOptions.PreserveSig)]
        void bringToFront();
    }
#endif
    
    /// <summary>
    /// ComImport makes this a wrapper around a COM class: new LANDAFENTimerClass() asks COM to
    /// create the object registered under this Guid and throws a COMException when no such class is
    /// registered. The Guid identifies the class, while the interface Guids identify interfaces.
    /// Because the class implements both _LANDAFENTimer and LANDAFENTimer, an instance can be cast to
    /// either, and calls through both reach the same extern methods.
    /// </summary>
    [ClassInterface(((short)(0)))]
    [Guid("89A59EA4-B12A-454B-BD6F-A0560EE156AD")]
    [TypeLibType(((short)(34)))]
    [ComSourceInterfaces("EvviZa._LANDAFENTimerEvents\0\0")]
    [ComImport()]
    public class LANDAFENTimerClass : _LANDAFENTimer, LANDAFENTimer, _LANDAFENTimerEvents_Event {
        
        /// <summary>
        /// The methods below are extern with InternalCall, so none has a managed body. The runtime
        /// sends each call to the COM object behind the wrapper under the same DispId as the
        /// matching interface member. Editing a signature here without the interface, or the other
        /// way round, leaves the two describing different calls.
        /// </summary>
        [DispId(100)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void add([In] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        
        [DispId(102)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void hide();
        
        /// <summary>
        /// Forwards id 103 with no arguments. The managed call returns once the component does, so
        /// anything it does synchronously is finished by then.
        /// </summary>
        [DispId(103)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void show();
        
        /// <summary>
        /// Whether called through the class or through _LANDAFENTimer, id 105 reaches the same
        /// member. Because both parameters are ref, the caller passes variables, never literals.
        /// One variable holding Type.Missing can fill both slots, but the component may then write
        /// into it twice.
        /// </summary>
        [DispId(105)]
        [return: MarshalAs(UnmanagedType.Struct)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern object wait([In] [Out] [MarshalAs(UnmanagedType.Struct)] [Optional] ref object Parameter0, [In] [Out] [MarshalAs(UnmanagedType.Struct)] [Optional] ref object Parameter1);
        
        /// <summary>
        /// Runs on the caller's thread when the component lives in a compatible apartment. From
        /// another apartment COM marshals the call across, which adds a round trip and blocks until
        /// the component answers.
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
        /// The TypeLibFunc flag is repeated on the class member so metadata on both sides agrees.
        /// It has no part in how the call is routed.
        /// </summary>
        [DispId(109)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [TypeLibFunc(((short)(64)))]
        public virtual extern bool getHelpButton();
        
        [DispId(110)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [TypeLibFunc(((short)(64)))]
        public virtual extern void setPaletteMode([In] int Parameter0);
        
        /// <summary>
        /// When the argument is itself a runtime callable wrapper the component receives the
        /// underlying COM object. Otherwise the runtime builds a COM callable wrapper for the
        /// managed object.
        /// </summary>
        [DispId(112)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void setParent([In] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        
        [DispId(113)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [TypeLibFunc(((short)(64)))]
        public virtual extern void resetForeColor();
        
        /// <summary>
        /// Forwards id 114 with no arguments. The managed reference stays valid afterwards, and
        /// whether later calls succeed is decided by the component.
        /// </summary>
        [DispId(114)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void close();
        
        [DispId(115)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern bool focus();
        
        /// <summary>
        /// If the component returns the same COM object on two calls, the runtime hands back the
        /// same wrapper both times.
        /// </summary>
        [DispId(116)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern object createWindowGraphics();
        
        [DispId(117)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [TypeLibFunc(((short)(64)))]
        public virtual extern int getStartPosition();
        
        /// <summary>
        /// The first parameter is a ref VARIANT without Optional, so a caller declares a variable
        /// for it even when it has no meaningful value.
        /// </summary>
        [DispId(118)]
        [return: MarshalAs(UnmanagedType.Struct)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern object scale([In] [Out] [MarshalAs(UnmanagedType.Struct)] ref object Parameter0, [In] [Out] [MarshalAs(UnmanagedType.Struct)] [Optional] ref object Parameter1);
        
        [DispId(119)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void setMDIParent([In] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        
        /// <summary>
        /// The edge getters at ids 120, 174, 178 and 241 each forward separately. Values read one
        /// after another can therefore come from different states if the component changes between
        /// calls.
        /// </summary>
        [DispId(120)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern int getBottom();
        
        [DispId(121)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern object getBounds();
        
        [DispId(122)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [TypeLibFunc(((short)(64)))]
        public virtual extern void setPaletteSource([In] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        
        /// <summary>
        /// Forwards id 123. The class adds no state that pairs it with suspendLayout at id 210.
        /// </summary>
        [DispId(123)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void resumeLayout();
        
        /// <summary>
        /// Forwards id 124 and doesn't override GetHashCode, so hash-based collections holding the
        /// wrapper still use the managed hash.
        /// </summary>
        [DispId(124)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern int hashCode();
        
        /// <summary>
        /// The wrapper keeps no managed list of registered objects, so undoing a registration goes
        /// only through removeOnCreateHandle at id 263.
        /// </summary>
        [DispId(125)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void addOnCreateHandle([In] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        
        [DispId(126)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void setRegion([In] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        
        [DispId(127)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void notifyPaletteChange();
        
        [DispId(128)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [TypeLibFunc(((short)(64)))]
        public virtual extern void setControlBox([In] bool Parameter0);
        
        [DispId(130)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern bool canSelect();
        
        [DispId(131)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern bool getCapture();
        
        /// <summary>
        /// The result arrives as a boxed value, an array, a wrapper or null, depending on what the
        /// component places in the VARIANT.
        /// </summary>
        [DispId(132)]
        [return: MarshalAs(UnmanagedType.Struct)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern object getControls();
        
        [DispId(133)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern object pointToClient([In] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        
        /// <summary>
        /// The first VARIANT is required and the second optional. Both are written back after the
        /// call, so the caller reads them again if it needs the component's values.
        /// </summary>
        [DispId(134)]
        [return: MarshalAs(UnmanagedType.Struct)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern object setClientSize([In] [Out] [MarshalAs(UnmanagedType.Struct)] ref object Parameter0, [In] [Out] [MarshalAs(UnmanagedType.Struct)] [Optional] ref object Parameter1);
        
        [DispId(135)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern int getDialogResult();
        
        [DispId(136)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern object rectToClient([In] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        
        [DispId(137)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern object getMDIClient();
        
        [DispId(138)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern bool getFocused();
        
        [DispId(139)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void setBrush([In] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        
        [DispId(140)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void setActiveControl([In] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        
        [DispId(141)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [TypeLibFunc(((short)(64)))]
        public virtual extern void setIsMDIContainer([In] bool Parameter0);
        
        /// <summary>
        /// The five arguments are forwarded in declaration order. This member must keep the same
        /// order and count as id 142 in the interface.
        /// </summary>
        [DispId(142)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern bool selectNextControl([In] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In] bool Parameter1, [In] bool Parameter2, [In] bool Parameter3, [In] bool Parameter4);
        
        /// <summary>
        /// Forwards the IDispatch under id 143. getOwner at id 240 reads back whatever the
        /// component stored.
        /// </summary>
        [DispId(143)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void setOwner([In] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        
        [DispId(144)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [TypeLibFunc(((short)(64)))]
        public virtual extern bool shouldPersistAutoScrollPosition();
        
        [DispId(145)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void setWidth([In] int Parameter0);
        
        [DispId(146)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [TypeLibFunc(((short)(64)))]
        public virtual extern object getAutoScrollPosition();
        
        [DispId(148)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern object getParentForm();
        
        [DispId(149)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [TypeLibFunc(((short)(64)))]
        public virtual extern void setAutoScale([In] bool Parameter0);
        
        [DispId(150)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [TypeLibFunc(((short)(64)))]
        public virtual extern bool getControlBox();
        
        /// <summary>
        /// The VARIANT goes in by value only, so an array passed here is copied into the call, and
        /// later changes to the caller's array don't reach the component.
        /// </summary>
        [DispId(151)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void setControls([In] [MarshalAs(UnmanagedType.Struct)] object Parameter0);
        
        [DispId(152)]
        [return: MarshalAs(UnmanagedType.Struct)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern object setAutoScaleBaseSize([In] [Out] [MarshalAs(UnmanagedType.Struct)] ref object Parameter0);
        
        [DispId(153)]
        [return: MarshalAs(UnmanagedType.Struct)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern object setAutoScrollMargin([In] [Out] [MarshalAs(UnmanagedType.Struct)] ref object Parameter0, [In] [Out] [MarshalAs(UnmanagedType.Struct)] [Optional] ref object Parameter1);
        
        [DispId(154)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern bool getHandleCreated();
        
        [DispId(155)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [TypeLibFunc(((short)(64)))]
        public virtual extern object getPaletteSource();
        
        [DispId(156)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern object getClientRect();
        
        [DispId(157)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [TypeLibFunc(((short)(64)))]
        public virtual extern object getClientSize();
        
        /// <summary>
        /// All four VARIANTs may be overwritten by the call. A caller that reuses one Type.Missing
        /// variable for the optional slots resets it before the next use.
        /// </summary>
        [DispId(158)]
        [return: MarshalAs(UnmanagedType.Struct)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern object setDesktopBounds([In] [Out] [MarshalAs(UnmanagedType.Struct)] ref object Parameter0, [In] [Out] [MarshalAs(UnmanagedType.Struct)] [Optional] ref object Parameter1, [In] [Out] [MarshalAs(UnmanagedType.Struct)] [Optional] ref object Parameter2, [In] [Out] [MarshalAs(UnmanagedType.Struct)] [Optional] ref object Parameter3);
        
        /// <summary>
        /// Forwards id 159 and returns an int, which a caller widens with new IntPtr(value) where
        /// an IntPtr is expected.
        /// </summary>
        [DispId(159)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern int getHandle();
        
        [DispId(161)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern int getHeight();
        
        [DispId(162)]
        [return: MarshalAs(UnmanagedType.Struct)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern object createGraphics([In] [Out] [MarshalAs(UnmanagedType.Struct)] [Optional] ref object Parameter0);
        
        [DispId(163)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern bool preProcessMessage([In] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        
        [DispId(164)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern object getTopLevelControl();
        
        /// <summary>
        /// Forwards id 165 and doesn't override ToString, which keeps the managed implementation.
        /// </summary>
        [DispId(165)]
        [return: MarshalAs(UnmanagedType.BStr)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern string toString();
        
        [DispId(166)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void setControlIndex([In] int Parameter0);
        
        [DispId(167)]
        [return: MarshalAs(UnmanagedType.Struct)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern object invokeAsync([In] [Out] [MarshalAs(UnmanagedType.Struct)] ref object Parameter0, [In] [Out] [MarshalAs(UnmanagedType.Struct)] [Optional] ref object Parameter1);
        
        /// <summary>
        /// Not an override of Equals(object). The lowercase name and IDispatch-typed argument make
        /// it a separate member reached only by explicit calls.
        /// </summary>
        [DispId(168)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern bool equals([In] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        
        [DispId(169)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern object getMergedMenu();
        
        [DispId(170)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern object getActiveControl();
        
        [DispId(171)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern bool getAcceptsChildren();
        
        [DispId(172)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern bool getChildOf([In] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        
        [DispId(173)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [TypeLibFunc(((short)(64)))]
        public virtual extern int getBorderStyle();
        
        [DispId(174)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern int getTop();
        
        /// <summary>
        /// Forwards an IDispatch and returns one, and a null from the component surfaces as null.
        /// </summary>
        [DispId(175)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern object getService([In] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        
        [DispId(176)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern object getForm();
        
        [DispId(177)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [TypeLibFunc(((short)(64)))]
        public virtual extern object getIcon();
        
        [DispId(178)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern int getLeft();
        
        [DispId(179)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [TypeLibFunc(((short)(64)))]
        public virtual extern object getMenu();
        
        /// <summary>
        /// The marshaler converts the BSTR result into a managed string and frees it.
        /// </summary>
        [DispId(180)]
        [return: MarshalAs(UnmanagedType.BStr)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern string getName();
        
        [DispId(181)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [TypeLibFunc(((short)(64)))]
        public virtual extern object getCancelButton();
        
        [DispId(182)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [TypeLibFunc(((short)(64)))]
        public virtual extern void setShowInTaskbar([In] bool Parameter0);
        
        [DispId(183)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [TypeLibFunc(((short)(64)))]
        public virtual extern object getAcceptButton();
        
        [DispId(184)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern object getDesktopBounds();
        
        [DispId(186)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [TypeLibFunc(((short)(64)))]
        public virtual extern int getWindowState();
        
        [DispId(187)]
        [return: MarshalAs(UnmanagedType.Struct)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern object getTabList();
        
        [DispId(189)]
        [return: MarshalAs(UnmanagedType.Struct)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern object invalidate([In] [Out] [MarshalAs(UnmanagedType.Struct)] [Optional] ref object Parameter0);
        
        /// <summary>
        /// The BSTR is built from the string for the duration of the call only, so the component
        /// can't keep a pointer to it afterwards.
        /// </summary>
        [DispId(190)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern object getResource([In] [MarshalAs(UnmanagedType.BStr)] string Parameter0);
        
        /// <summary>
        /// The first VARIANT is required, and both VARIANTs are written back after the call.
        /// </summary>
        [DispId(191)]
        [return: MarshalAs(UnmanagedType.Struct)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern object invoke([In] [Out] [MarshalAs(UnmanagedType.Struct)] ref object Parameter0, [In] [Out] [MarshalAs(UnmanagedType.Struct)] [Optional] ref object Parameter1);
        
        [DispId(192)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [TypeLibFunc(((short)(64)))]
        public virtual extern void setBorderStyle([In] int Parameter0);
        
        [DispId(193)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern object getNextControl([In] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In] bool Parameter1);
        
        [DispId(194)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern bool checkCloseDialog();
        
        [DispId(195)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern object getActiveMDIChild();
        
        [DispId(196)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [TypeLibFunc(((short)(64)))]
        public virtual extern bool getIsMDIContainer();
        
        [DispId(197)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void removeOwnedForm([In] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        
        [DispId(198)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void sendToBack();
        
        [DispId(199)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern object getParent();
        
        [DispId(200)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [TypeLibFunc(((short)(64)))]
        public virtual extern void setWindowState([In] int Parameter0);
        
        [DispId(201)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [TypeLibFunc(((short)(64)))]
        public virtual extern void setKeyPreview([In] bool Parameter0);
        
        [DispId(202)]
        [return: MarshalAs(UnmanagedType.Struct)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern object setDesktopLocation([In] [Out] [MarshalAs(UnmanagedType.Struct)] ref object Parameter0, [In] [Out] [MarshalAs(UnmanagedType.Struct)] [Optional] ref object Parameter1);
        
        [DispId(203)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [TypeLibFunc(((short)(64)))]
        public virtual extern bool shouldPersistBackColor();
        
        [DispId(204)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern object getDisplayRect();
        
        [DispId(205)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [TypeLibFunc(((short)(64)))]
        public virtual extern bool shouldPersistForeColor();
        
        /// <summary>
        /// Forwards an IDispatch and an int, and the int result needs no conversion.
        /// </summary>
        [DispId(206)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern int doDragDrop([In] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In] int Parameter1);
        
        [DispId(207)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [TypeLibFunc(((short)(64)))]
        public virtual extern bool getShowInTaskbar();
        
        [DispId(208)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern object getMDIParent();
        
        [DispId(209)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void addOnDestroyHandle([In] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        
        [DispId(210)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void suspendLayout();
        
        /// <summary>
        /// Each call returns a wrapper for the object at that index. Calling twice with the same
        /// index yields the same wrapper if the component returns the same object.
        /// </summary>
        [DispId(211)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern object getControl([In] int Parameter0);
        
        [DispId(212)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern object getRegion();
        
        [DispId(213)]
        [return: MarshalAs(UnmanagedType.Struct)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern object setBounds([In] [Out] [MarshalAs(UnmanagedType.Struct)] ref object Parameter0, [In] [Out] [MarshalAs(UnmanagedType.Struct)] [Optional] ref object Parameter1, [In] [Out] [MarshalAs(UnmanagedType.Struct)] [Optional] ref object Parameter2, [In] [Out] [MarshalAs(UnmanagedType.Struct)] [Optional] ref object Parameter3);
        
        [DispId(214)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void addOwnedForm([In] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        
        [DispId(215)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [TypeLibFunc(((short)(64)))]
        public virtual extern object getAutoScaleBaseSize();
        
        [DispId(216)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [TypeLibFunc(((short)(64)))]
        public virtual extern object getAutoScrollMargin();
        
        [DispId(217)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern bool getIsMenuBarContainer();
        
        [DispId(218)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void notify();
        
        [DispId(219)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void setDialogResult([In] int Parameter0);
        
        [DispId(220)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern object getChildAtPoint([In] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        
        [DispId(221)]
        [return: MarshalAs(UnmanagedType.Struct)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern object getMDIChildren();
        
        [DispId(222)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern bool getDesignMode();
        
        [DispId(224)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern bool contains([In] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        
        [DispId(225)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [TypeLibFunc(((short)(64)))]
        public virtual extern bool getKeyPreview();
        
        [DispId(226)]
        [return: MarshalAs(UnmanagedType.Struct)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern object getOwnedForms();
        
        [DispId(227)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern object pointToScreen([In] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        
        [DispId(228)]
        [return: MarshalAs(UnmanagedType.Struct)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern object performLayout([In] [Out] [MarshalAs(UnmanagedType.Struct)] [Optional] ref object Parameter0);
        
        [DispId(229)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern object rectToScreen([In] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        
        [DispId(230)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern object getPalette();
        
        [DispId(231)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern bool getCreated();
        
        [DispId(232)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern object getContainer();
        
        [DispId(233)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void setComponentSite([In] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        
        [DispId(234)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [TypeLibFunc(((short)(64)))]
        public virtual extern bool getAutoScale();
        
        [DispId(235)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern object getBrush();
        
        /// <summary>
        /// Forwards two ints by value, avoiding the VARIANT boxing that setDesktopLocation at id
        /// 202 needs.
        /// </summary>
        [DispId(236)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void setLocation([In] int Parameter0, [In] int Parameter1);
        
        /// <summary>
        /// Forwards id 237, and GetType on the wrapper reports the managed class, not the
        /// component's result.
        /// </summary>
        [DispId(237)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern object getClass();
        
        [DispId(238)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern bool getModal();
        
        [DispId(239)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern bool getTopLevel();
        
        [DispId(240)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern object getOwner();
        
        [DispId(241)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern int getRight();
        
        [DispId(242)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [TypeLibFunc(((short)(64)))]
        public virtual extern bool shouldPersistFont();
        
        [DispId(243)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern int getWidth();
        
        [DispId(244)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [TypeLibFunc(((short)(64)))]
        public virtual extern void setTopMost([In] bool Parameter0);
        
        [DispId(245)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [TypeLibFunc(((short)(64)))]
        public virtual extern void setIcon([In] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        
        [DispId(246)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void setLeft([In] int Parameter0);
        
        [DispId(247)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [TypeLibFunc(((short)(64)))]
        public virtual extern void setMenu([In] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        
        [DispId(248)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void setName([In] [MarshalAs(UnmanagedType.BStr)] string Parameter0);
        
        /// <summary>
        /// Forwards two ints by value, width then height by position.
        /// </summary>
        [DispId(249)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void setSize([In] int Parameter0, [In] int Parameter1);
        
        /// <summary>
        /// Forwards id 250 with the same IDispatch type as add at id 100.
        /// </summary>
        [DispId(250)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void remove([In] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        
        [DispId(251)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [TypeLibFunc(((short)(64)))]
        public virtual extern bool getMinimizeBox();
        
        [DispId(252)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void notifyAll();
        
        [DispId(253)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void componentChanged();
        
        [DispId(254)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void setNewControls([In] [MarshalAs(UnmanagedType.Struct)] object Parameter0);
        
        [DispId(255)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void select();
        
        [DispId(256)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void setTop([In] int Parameter0);
        
        [DispId(257)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern bool getInvokeRequired();
        
        [DispId(258)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void setTopLevel([In] bool Parameter0);
        
        [DispId(259)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void setHeight([In] int Parameter0);
        
        /// <summary>
        /// The call blocks the managed thread until the component returns, then hands back the
        /// VARIANT result.
        /// </summary>
        [DispId(260)]
        [return: MarshalAs(UnmanagedType.Struct)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern object showDialog([In] [Out] [MarshalAs(UnmanagedType.Struct)] [Optional] ref object Parameter0);
        
        [DispId(261)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void layoutMDI([In] int Parameter0);
        
        [DispId(262)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [TypeLibFunc(((short)(64)))]
        public virtual extern bool getMaximizeBox();
        
        [DispId(263)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void removeOnCreateHandle([In] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        
        [DispId(264)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [TypeLibFunc(((short)(64)))]
        public virtual extern void setMinimizeBox([In] bool Parameter0);
        
        [DispId(265)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void update();
        
        [DispId(266)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [TypeLibFunc(((short)(64)))]
        public virtual extern void setAutoScroll([In] bool Parameter0);
        
        [DispId(267)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void removeOnDispose([In] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        
        /// <summary>
        /// Reading the count and then calling getControl at id 211 takes two separate calls, so the
        /// count can change in between if the component changes its children.
        /// </summary>
        [DispId(268)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern int getControlCount();
        
        [DispId(269)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern object getComponentSite();
        
        [DispId(270)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern int getControlIndex();
        
        [DispId(271)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [TypeLibFunc(((short)(64)))]
        public virtual extern void setCancelButton([In] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        
        [DispId(272)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern object getDesktopLocation();
        
        [DispId(273)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [TypeLibFunc(((short)(64)))]
        public virtual extern void setAcceptButton([In] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        
        [DispId(274)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [TypeLibFunc(((short)(64)))]
        public virtual extern void resetFont();
        
        [DispId(275)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [TypeLibFunc(((short)(64)))]
        public virtual extern void setMaximizeBox([In] bool Parameter0);
        
        [DispId(276)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [TypeLibFunc(((short)(64)))]
        public virtual extern void setStartPosition([In] int Parameter0);
        
        [DispId(277)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [TypeLibFunc(((short)(64)))]
        public virtual extern bool getTopMost();
        
        [DispId(278)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [TypeLibFunc(((short)(64)))]
        public virtual extern void setHelpButton([In] bool Parameter0);
        
        [DispId(279)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern bool canFocus();
        
        [DispId(280)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [TypeLibFunc(((short)(64)))]
        public virtual extern void setAutoScrollPosition([In] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        
        [DispId(281)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [TypeLibFunc(((short)(64)))]
        public virtual extern void resetBackColor();
        
        [DispId(282)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [TypeLibFunc(((short)(64)))]
        public virtual extern int getPaletteMode();
        
        [DispId(283)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern bool getDisposing();
        
        /// <summary>
        /// Forwards id 284 to the component. Releasing the wrapper's COM reference remains a
        /// separate step through Marshal.ReleaseComObject or collection.
        /// </summary>
        [DispId(284)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void dispose();
        
        [DispId(285)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void addOnDispose([In] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        
        [DispId(286)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void createControl();
        
        [DispId(287)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [TypeLibFunc(((short)(64)))]
        public virtual extern bool getAutoScroll();
        
        [DispId(288)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void setCapture([In] bool Parameter0);
        
        [DispId(289)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void removeOnDestroyHandle([In] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        
        /// <summary>
        /// Both VARIANTs are optional and written back. Passing Type.Missing in both sends two
        /// slots marked not supplied, and the result arrives as a VARIANT to be cast.
        /// </summary>
        [DispId(290)]
        [return: MarshalAs(UnmanagedType.Struct)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern object startTimer([In] [Out] [MarshalAs(UnmanagedType.Struct)] [Optional] ref object Parameter0, [In] [Out] [MarshalAs(UnmanagedType.Struct)] [Optional] ref object Parameter1);
        
        /// <summary>
        /// Forwards id 291 with no arguments, and sendToBack at id 198 has the same shape.
        /// </summary>
        [DispId(291)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void bringToFront();

        // The events of _LANDAFENTimerEvents, advised through _DBWTimerEvents_EventProvider.
        public virtual extern event _LANDAFENTimerEvents_clickEventHandler click;
        public virtual extern event _LANDAFENTimerEvents_helpEventHandler help;
        public virtual extern event _LANDAFENTimerEvents_moveEventHandler move;
        public virtual extern event _LANDAFENTimerEvents_keyUpEventHandler keyUp;
        public virtual extern event _LANDAFENTimerEvents_paintEventHandler paint;
        public virtual extern event _LANDAFENTimerEvents_keyDownEventHandler keyDown;
        public virtual extern event _LANDAFENTimerEvents_doubleClickEventHandler doubleClick;
        public virtual extern event _LANDAFENTimerEvents_layoutEventHandler layout;
        public virtual extern event _LANDAFENTimerEvents_mouseDownEventHandler mouseDown;
        public virtual extern event _LANDAFENTimerEvents_mouseMoveEventHandler mouseMove;
        public virtual extern event _LANDAFENTimerEvents_keyPressEventHandler keyPress;
        public virtual extern event _LANDAFENTimerEvents_resizeEventHandler resize;
        public virtual extern event _LANDAFENTimerEvents_mouseEnterEventHandler mouseEnter;
        public virtual extern event _LANDAFENTimerEvents_mouseLeaveEventHandler mouseLeave;
        public virtual extern event _LANDAFENTimerEvents_mouseWheelEventHandler mouseWheel;
        public virtual extern event _LANDAFENTimerEvents_mouseUpEventHandler mouseUp;
        public virtual extern event _LANDAFENTimerEvents_TimerOffEventHandler TimerOff;
    }
}
