/*
 * Declares _IoSigIconManager, a dispatch-only COM interface: every call on it is turned by the
 * runtime into an IDispatch::Invoke on the COM object behind it, keyed by the member's DispId
 * rather than by its name or its place in the declaration. Casting a COM object to this interface
 * makes the runtime call QueryInterface with the GUID in the attribute, so the cast fails with an
 * InvalidCastException unless the object answers for that GUID. The interface holds no state and
 * runs no code of its own, so any required call order or shared state belongs to the COM object.
 * Values cross the boundary as VARIANTs, IDispatch pointers, BSTRs, 32-bit ints or VARIANT_BOOLs,
 * as each MarshalAs attribute or parameter type states. A ref parameter marked optional can be
 * skipped by passing Type.Missing, which reaches the object as a not-supplied argument.
 */
namespace EvviZa
{
    using System.Runtime.InteropServices;
    
    
    /// <summary>
    /// _IoSigIconManager
    /// </summary>
    [System.Runtime.InteropServices.GuidAttribute("BFBDB6B0-9D48-4774-B204-5B20A9A06E32")]
    [System.Runtime.InteropServices.TypeLibTypeAttribute(System.Runtime.InteropServices.TypeLibTypeFlags.FDispatchable)]
    [System.Runtime.InteropServices.ComImport()]
    [System.Runtime.InteropServices.InterfaceTypeAttribute(System.Runtime.InteropServices.ComInterfaceType.InterfaceIsIDispatch)]
    public interface _IoSigIconManager
    {
        
        /// <summary>
        /// The DispId of 100, not this member's position, decides what the COM object runs, so
        /// changing a DispId sends calls to another member or to none. An id the object does not
        /// know fails with a COMException. The parameter is marshaled as a raw IDispatch pointer: a
        /// managed object passed here is exposed through a COM callable wrapper, and null arrives
        /// as a null pointer.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(100)]
        void add([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object Parameter0);
        
        /// <summary>
        /// Takes and returns nothing, so the only thing that comes back from the call is failure: a
        /// failing HRESULT from Invoke is raised as a managed exception, typically a COMException.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(102)]
        void hide();
        
        /// <summary>
        /// DispIds on this interface are not contiguous (103 follows 102, and 105 follows 103);
        /// each id is looked up on its own, so gaps between ids have no effect on binding.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(103)]
        void show();
        
        /// <summary>
        /// The @ prefix only lets the identifier be written verbatim and is not part of the name,
        /// so the member is still called wait. Both parameters are optional ref VARIANTs: a C#
        /// caller must still pass variables, and Type.Missing in either one marks that argument as
        /// not supplied. Because they are In/Out, values the COM object writes back replace the
        /// caller's variables on return. The result arrives as whatever boxed type the VARIANT
        /// held, e.g. an int for VT_I4, or null for VT_EMPTY.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(105)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)]
        object @wait(
                    [System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.OutAttribute()] [System.Runtime.InteropServices.OptionalAttribute()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)] ref object Parameter0, 
                    [System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.OutAttribute()] [System.Runtime.InteropServices.OptionalAttribute()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)] ref object Parameter1);
        
        /// <summary>
        /// Returns void, so nothing produced by this call comes back across the boundary; the
        /// caller sees only an exception on failure.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(106)]
        void getRecordsets();
        
        /// <summary>
        /// All three arguments and the result are 32-bit signed ints passed by value. Each value
        /// must lie between -2147483648 and 2147483647, and nothing the COM object does to the
        /// arguments is copied back.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(107)]
        int sendMessage([System.Runtime.InteropServices.InAttribute()] int Parameter0, [System.Runtime.InteropServices.InAttribute()] int Parameter1, [System.Runtime.InteropServices.InAttribute()] int Parameter2);
        
        /// <summary>
        /// The bool result travels as a VARIANT_BOOL: VARIANT_TRUE (-1) becomes true and
        /// VARIANT_FALSE (0) becomes false. The same rule applies to every bool-returning member
        /// below.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(108)]
        bool getRecreatingHandle();
        
        /// <summary>
        /// Returns a VARIANT_BOOL converted to a bool; no argument is passed, so the answer depends
        /// only on state inside the COM object.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(109)]
        bool getIsMDIChild();
        
        /// <summary>
        /// Takes the same IDispatch-marshaled parameter as addOnCancel (DispId 176). The interface
        /// keeps no list of its own, so whether and how a previously added object is matched for
        /// removal is decided entirely by the COM object.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(110)]
        void removeOnCancel([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object Parameter0);
        
        /// <summary>
        /// FHidden only hides this member from tools that browse the type library; the member stays
        /// callable through this interface exactly like the visible ones.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(111)]
        [System.Runtime.InteropServices.TypeLibFuncAttribute(System.Runtime.InteropServices.TypeLibFuncFlags.FHidden)]
        bool getHelpButton();
        
        /// <summary>
        /// Hidden from type-library browsers; takes one 32-bit int by value, and the meaning and
        /// accepted range of that int are checked, if at all, by the COM object.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(112)]
        [System.Runtime.InteropServices.TypeLibFuncAttribute(System.Runtime.InteropServices.TypeLibFuncFlags.FHidden)]
        void setPaletteMode([System.Runtime.InteropServices.InAttribute()] int Parameter0);
        
        /// <summary>
        /// Passes an IDispatch pointer; a managed caller can hand over an object obtained from
        /// another member of this interface, such as the result of getParent, or any object that
        /// can be exposed as IDispatch.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(114)]
        void setParent([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object Parameter0);
        
        [System.Runtime.InteropServices.DispIdAttribute(115)]
        [System.Runtime.InteropServices.TypeLibFuncAttribute(System.Runtime.InteropServices.TypeLibFuncFlags.FHidden)]
        void resetForeColor();
        
        /// <summary>
        /// Takes no arguments and returns nothing; afterwards the runtime callable wrapper behind
        /// this interface still holds its COM reference until it is released or collected.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(116)]
        void close();
        
        /// <summary>
        /// Returns a bool converted from VARIANT_BOOL; a false result is an ordinary return value,
        /// not an error, whereas a failed call throws.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(117)]
        bool focus();
        
        /// <summary>
        /// The returned IDispatch comes back as an object wrapped in a runtime callable wrapper. It
        /// can be used through late binding or by casting to another COM interface that the object
        /// answers QueryInterface for. A null pointer comes back as null, and the COM reference is
        /// held until Marshal.ReleaseComObject is called or the wrapper is collected.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(118)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)]
        object createWindowGraphics();
        
        /// <summary>
        /// Hidden from type-library browsers; returns a 32-bit int whose values are defined by the
        /// COM object.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(119)]
        [System.Runtime.InteropServices.TypeLibFuncAttribute(System.Runtime.InteropServices.TypeLibFuncFlags.FHidden)]
        int getStartPosition();
        
        /// <summary>
        /// No arguments and no result; any effect is visible only through later calls on the same
        /// object.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(120)]
        void loadPage();
        
        /// <summary>
        /// Parameter0 has no OptionalAttribute, so it must carry a real value, while Parameter1 may
        /// be Type.Missing. For example, with object x holding a value and object m = Type.Missing,
        /// scale(ref x, ref m) passes one supplied argument and one marked as missing, and either
        /// variable may hold a new value afterward because both are In/Out.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(121)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)]
        object scale(
                    [System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.OutAttribute()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)] ref object Parameter0, 
                    [System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.OutAttribute()] [System.Runtime.InteropServices.OptionalAttribute()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)] ref object Parameter1);
        
        /// <summary>
        /// Takes one IDispatch pointer; passing null sends a null pointer, and whether the object
        /// accepts that is decided on its side.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(122)]
        void setMDIParent([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object Parameter0);
        
        /// <summary>
        /// Returns a 32-bit int; getTop, getLeft, getRight, getWidth and getHeight return ints in
        /// the same way, each through its own DispId.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(123)]
        int getBottom();
        
        /// <summary>
        /// Returns an IDispatch wrapped as object; each call can produce a new wrapper, so
        /// reference comparison of two results with == compares wrappers, not the values they
        /// describe.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(124)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)]
        object getBounds();
        
        /// <summary>
        /// Hidden from type-library browsers; takes an IDispatch pointer and returns nothing.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(125)]
        [System.Runtime.InteropServices.TypeLibFuncAttribute(System.Runtime.InteropServices.TypeLibFuncFlags.FHidden)]
        void setPaletteSource([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object Parameter0);
        
        /// <summary>
        /// Takes no arguments. suspendLayout (DispId 217) has the same shape, and any rule about
        /// pairing or nesting the two calls is enforced only by the COM object.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(126)]
        void resumeLayout();
        
        /// <summary>
        /// Returns a 32-bit int computed by the COM object, not by .NET's GetHashCode on the
        /// wrapper; the two can differ for the same object.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(127)]
        int hashCode();
        
        /// <summary>
        /// Registers an IDispatch-marshaled object with the COM object; removeOnCreateHandle
        /// (DispId 271) takes the same parameter type.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(128)]
        void addOnCreateHandle([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object Parameter0);
        
        /// <summary>
        /// Passes an IDispatch pointer; getRegion (DispId 219) returns one through a separate call.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(129)]
        void setRegion([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object Parameter0);
        
        /// <summary>
        /// No arguments and no result; a failing call surfaces only as an exception.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(130)]
        void notifyPaletteChange();
        
        /// <summary>
        /// Hidden from type-library browsers; the bool is sent as a VARIANT_BOOL, so true becomes
        /// -1 and false becomes 0 on the COM side.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(131)]
        [System.Runtime.InteropServices.TypeLibFuncAttribute(System.Runtime.InteropServices.TypeLibFuncFlags.FHidden)]
        void setControlBox([System.Runtime.InteropServices.InAttribute()] bool Parameter0);
        
        /// <summary>
        /// Returns a bool; canFocus (DispId 287) has the same shape under a different id.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(133)]
        bool canSelect();
        
        [System.Runtime.InteropServices.DispIdAttribute(134)]
        bool getCapture();
        
        /// <summary>
        /// The result is a VARIANT. If the object returns a SAFEARRAY it arrives as a managed
        /// array, such as object[] for an array of VARIANTs, and an empty VARIANT arrives as null,
        /// so callers should check the runtime type before casting.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(135)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)]
        object getControls();
        
        /// <summary>
        /// Both the argument and the result are IDispatch pointers; the result is a new runtime
        /// callable wrapper, or null if the object returns a null pointer.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(136)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)]
        object pointToClient([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object Parameter0);
        
        /// <summary>
        /// Same shape as scale: Parameter0 is required and Parameter1 may be Type.Missing, both
        /// In/Out, and the VARIANT result comes back as a boxed value or null.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(137)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)]
        object setClientSize(
                    [System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.OutAttribute()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)] ref object Parameter0, 
                    [System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.OutAttribute()] [System.Runtime.InteropServices.OptionalAttribute()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)] ref object Parameter1);
        
        /// <summary>
        /// Returns a 32-bit int; setDialogResult (DispId 226) sends an int back through its own id,
        /// and any mapping between those numbers and outcomes is defined by the COM object.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(138)]
        int getDialogResult();
        
        /// <summary>
        /// IDispatch in and IDispatch out; no value is copied back into the argument because it is
        /// In only.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(139)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)]
        object rectToClient([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object Parameter0);
        
        /// <summary>
        /// Returns an IDispatch as object, or null for a null pointer.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(140)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)]
        object getMDIClient();
        
        /// <summary>
        /// Returns a bool converted from VARIANT_BOOL; it reads the object's answer at the moment
        /// of the call, so a later call can give a different result.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(141)]
        bool getFocused();
        
        /// <summary>
        /// Passes one IDispatch pointer by value; getBrush (DispId 242) is the matching read
        /// through its own id.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(142)]
        void setBrush([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object Parameter0);
        
        /// <summary>
        /// Passes an IDispatch pointer; getActiveControl (DispId 174) returns one.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(143)]
        void setActiveControl([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object Parameter0);
        
        /// <summary>
        /// Registers an IDispatch-marshaled object; removeOnOk (DispId 178) takes the same
        /// parameter type. A managed object passed here is kept reachable through its COM callable
        /// wrapper for as long as the COM object holds the pointer.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(144)]
        void addOnOk([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object Parameter0);
        
        /// <summary>
        /// Hidden from type-library browsers; sends one VARIANT_BOOL.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(145)]
        [System.Runtime.InteropServices.TypeLibFuncAttribute(System.Runtime.InteropServices.TypeLibFuncFlags.FHidden)]
        void setIsMDIContainer([System.Runtime.InteropServices.InAttribute()] bool Parameter0);
        
        /// <summary>
        /// One IDispatch pointer is followed by four bools, each sent by value as a VARIANT_BOOL.
        /// Arguments are matched purely by position, so swapping two bool arguments compiles
        /// without complaint but sends different values.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(146)]
        bool selectNextControl(
                    [System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object Parameter0, 
                    [System.Runtime.InteropServices.InAttribute()] bool Parameter1, 
                    [System.Runtime.InteropServices.InAttribute()] bool Parameter2, 
                    [System.Runtime.InteropServices.InAttribute()] bool Parameter3, 
                    [System.Runtime.InteropServices.InAttribute()] bool Parameter4);
        
        /// <summary>
        /// Passes an IDispatch pointer; getOwner (DispId 247) returns one through its own id.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(147)]
        void setOwner([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object Parameter0);
        
        /// <summary>
        /// Hidden; returns a bool converted from VARIANT_BOOL.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(148)]
        [System.Runtime.InteropServices.TypeLibFuncAttribute(System.Runtime.InteropServices.TypeLibFuncFlags.FHidden)]
        bool shouldPersistAutoScrollPosition();
        
        /// <summary>
        /// Sends one 32-bit int by value; setHeight (DispId 267) and setSize (DispId 256) take ints
        /// the same way.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(149)]
        void setWidth([System.Runtime.InteropServices.InAttribute()] int Parameter0);
        
        /// <summary>
        /// Hidden; returns an IDispatch wrapped as object, or null.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(150)]
        [System.Runtime.InteropServices.TypeLibFuncAttribute(System.Runtime.InteropServices.TypeLibFuncFlags.FHidden)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)]
        object getAutoScrollPosition();
        
        /// <summary>
        /// Returns an IDispatch as object; a null pointer comes back as null, so the result must be
        /// checked before use.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(152)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)]
        object getParentForm();
        
        /// <summary>
        /// Hidden; sends one VARIANT_BOOL.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(153)]
        [System.Runtime.InteropServices.TypeLibFuncAttribute(System.Runtime.InteropServices.TypeLibFuncFlags.FHidden)]
        void setAutoScale([System.Runtime.InteropServices.InAttribute()] bool Parameter0);
        
        /// <summary>
        /// Hidden; returns a bool.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(154)]
        [System.Runtime.InteropServices.TypeLibFuncAttribute(System.Runtime.InteropServices.TypeLibFuncFlags.FHidden)]
        bool getControlBox();
        
        /// <summary>
        /// The parameter is a VARIANT passed In only, so nothing the COM object does to it is
        /// copied back. A managed object[] passed here is marshaled as a SAFEARRAY of VARIANTs
        /// inside that VARIANT.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(155)]
        void setControls([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)] object Parameter0);
        
        /// <summary>
        /// A single required In/Out VARIANT; the caller's variable can hold a different value after
        /// the call, and the VARIANT result is returned separately.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(156)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)]
        object setAutoScaleBaseSize([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.OutAttribute()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)] ref object Parameter0);
        
        /// <summary>
        /// Parameter0 is required and Parameter1 may be Type.Missing; both are In/Out VARIANTs, and
        /// the result is a VARIANT.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(157)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)]
        object setAutoScrollMargin(
                    [System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.OutAttribute()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)] ref object Parameter0, 
                    [System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.OutAttribute()] [System.Runtime.InteropServices.OptionalAttribute()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)] ref object Parameter1);
        
        /// <summary>
        /// Returns a bool; getCreated (DispId 238) returns one through a different id, and the two
        /// are separate calls to the COM object.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(158)]
        bool getHandleCreated();
        
        /// <summary>
        /// Hidden; returns an IDispatch as object, or null.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(159)]
        [System.Runtime.InteropServices.TypeLibFuncAttribute(System.Runtime.InteropServices.TypeLibFuncFlags.FHidden)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)]
        object getPaletteSource();
        
        /// <summary>
        /// Returns an IDispatch as object; the wrapper keeps a COM reference until released or
        /// collected.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(160)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)]
        object getClientRect();
        
        /// <summary>
        /// Hidden; returns an IDispatch as object, or null.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(161)]
        [System.Runtime.InteropServices.TypeLibFuncAttribute(System.Runtime.InteropServices.TypeLibFuncFlags.FHidden)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)]
        object getClientSize();
        
        /// <summary>
        /// Four In/Out VARIANTs, of which only Parameter0 is required. For example, supplying only
        /// the first value means passing Type.Missing in the other three variables. Supplying all
        /// four means every variable may be overwritten on return.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(162)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)]
        object setDesktopBounds(
                    [System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.OutAttribute()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)] ref object Parameter0, 
                    [System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.OutAttribute()] [System.Runtime.InteropServices.OptionalAttribute()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)] ref object Parameter1, 
                    [System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.OutAttribute()] [System.Runtime.InteropServices.OptionalAttribute()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)] ref object Parameter2, 
                    [System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.OutAttribute()] [System.Runtime.InteropServices.OptionalAttribute()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)] ref object Parameter3);
        
        /// <summary>
        /// Returns a 32-bit signed int, so the value the COM object reports is limited to the int
        /// range when it reaches managed code.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(163)]
        int getHandle();
        
        /// <summary>
        /// Returns a 32-bit int; setHeight (DispId 267) is the write under its own id.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(165)]
        int getHeight();
        
        /// <summary>
        /// A single optional In/Out VARIANT; pass Type.Missing to leave it unsupplied. The result
        /// is a VARIANT, so it arrives as a boxed value or null.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(166)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)]
        object createGraphics([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.OutAttribute()] [System.Runtime.InteropServices.OptionalAttribute()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)] ref object Parameter0);
        
        /// <summary>
        /// Takes an IDispatch pointer and returns a bool converted from VARIANT_BOOL.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(167)]
        bool preProcessMessage([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object Parameter0);
        
        /// <summary>
        /// Returns an IDispatch as object, or null.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(168)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)]
        object getTopLevelControl();
        
        /// <summary>
        /// The result is a BSTR converted into a managed string; a null BSTR comes back as null.
        /// The string comes from the COM object, not from the wrapper's own ToString.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(169)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)]
        string toString();
        
        /// <summary>
        /// Sends one 32-bit int by value; getControlIndex (DispId 278) reads an int back.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(170)]
        void setControlIndex([System.Runtime.InteropServices.InAttribute()] int Parameter0);
        
        /// <summary>
        /// Same parameter shape as invoke (DispId 198): Parameter0 is required, Parameter1 is
        /// optional, and both are In/Out VARIANTs. The call itself still returns only after Invoke
        /// completes, whatever the object does afterward.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(171)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)]
        object invokeAsync([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.OutAttribute()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)] ref object Parameter0, [System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.OutAttribute()] [System.Runtime.InteropServices.OptionalAttribute()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)] ref object Parameter1);
        
        /// <summary>
        /// The comparison is made by the COM object on an IDispatch argument. It is separate from
        /// .NET reference equality of wrappers and from the wrapper's own Equals.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(172)]
        bool equals([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object Parameter0);
        
        /// <summary>
        /// Returns an IDispatch as object, or null.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(173)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)]
        object getMergedMenu();
        
        /// <summary>
        /// Returns an IDispatch as object; setActiveControl (DispId 143) is the write under its own
        /// id.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(174)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)]
        object getActiveControl();
        
        /// <summary>
        /// Returns a bool converted from VARIANT_BOOL.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(175)]
        bool getAcceptsChildren();
        
        /// <summary>
        /// Registers an IDispatch-marshaled object; removeOnCancel (DispId 110) takes the same
        /// parameter type.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(176)]
        void addOnCancel([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object Parameter0);
        
        /// <summary>
        /// Takes an IDispatch pointer and returns a bool.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(177)]
        bool getChildOf([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object Parameter0);
        
        /// <summary>
        /// Same parameter shape as addOnOk (DispId 144); matching of the passed object is done by
        /// the COM object.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(178)]
        void removeOnOk([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object Parameter0);
        
        /// <summary>
        /// Hidden; returns a 32-bit int, and setBorderStyle (DispId 199) sends one.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(179)]
        [System.Runtime.InteropServices.TypeLibFuncAttribute(System.Runtime.InteropServices.TypeLibFuncFlags.FHidden)]
        int getBorderStyle();
        
        /// <summary>
        /// Returns a 32-bit int; setTop (DispId 263) writes one through its own id.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(180)]
        int getTop();
        
        /// <summary>
        /// IDispatch in and IDispatch out; a null result means the object returned a null pointer.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(181)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)]
        object getService([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object Parameter0);
        
        /// <summary>
        /// Returns an IDispatch as object, or null.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(182)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)]
        object getForm();
        
        /// <summary>
        /// Hidden; returns an IDispatch as object, and setIcon (DispId 252) sends one.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(183)]
        [System.Runtime.InteropServices.TypeLibFuncAttribute(System.Runtime.InteropServices.TypeLibFuncFlags.FHidden)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)]
        object getIcon();
        
        /// <summary>
        /// Returns a 32-bit int; setLeft (DispId 253) writes one, and setLocation (DispId 243)
        /// takes two ints at once.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(184)]
        int getLeft();
        
        /// <summary>
        /// Hidden; returns an IDispatch as object, and setMenu (DispId 254) sends one.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(185)]
        [System.Runtime.InteropServices.TypeLibFuncAttribute(System.Runtime.InteropServices.TypeLibFuncFlags.FHidden)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)]
        object getMenu();
        
        /// <summary>
        /// Returns a BSTR as a managed string, or null for a null BSTR; setName (DispId 255) sends
        /// one.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(186)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)]
        string getName();
        
        /// <summary>
        /// Both strings are passed by value as BSTRs, and a null string arrives as a null BSTR.
        /// Both parameters have the same type, so passing them in the wrong order compiles without
        /// complaint. The method returns void, so success shows only as the absence of an
        /// exception.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(187)]
        void convertBitmapIntoGif(
                    [System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string Parameter0, 
                    [System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string Parameter1);
        
        /// <summary>
        /// Hidden; returns an IDispatch as object, and setCancelButton (DispId 279) sends one.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(188)]
        [System.Runtime.InteropServices.TypeLibFuncAttribute(System.Runtime.InteropServices.TypeLibFuncFlags.FHidden)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)]
        object getCancelButton();
        
        /// <summary>
        /// Hidden; sends one VARIANT_BOOL, and getShowInTaskbar (DispId 214) reads it back.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(189)]
        [System.Runtime.InteropServices.TypeLibFuncAttribute(System.Runtime.InteropServices.TypeLibFuncFlags.FHidden)]
        void setShowInTaskbar([System.Runtime.InteropServices.InAttribute()] bool Parameter0);
        
        /// <summary>
        /// Hidden; returns an IDispatch as object, and setAcceptButton (DispId 281) sends one.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(190)]
        [System.Runtime.InteropServices.TypeLibFuncAttribute(System.Runtime.InteropServices.TypeLibFuncFlags.FHidden)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)]
        object getAcceptButton();
        
        /// <summary>
        /// Returns an IDispatch as object; setDesktopBounds (DispId 162) writes through four
        /// VARIANTs instead.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(191)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)]
        object getDesktopBounds();
        
        /// <summary>
        /// Hidden; returns a 32-bit int, and setWindowState (DispId 207) sends one.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(193)]
        [System.Runtime.InteropServices.TypeLibFuncAttribute(System.Runtime.InteropServices.TypeLibFuncFlags.FHidden)]
        int getWindowState();
        
        /// <summary>
        /// The VARIANT result may hold a SAFEARRAY, which arrives as a managed array, or may be
        /// empty and arrive as null.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(194)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)]
        object getTabList();
        
        /// <summary>
        /// A single optional In/Out VARIANT; passing Type.Missing leaves the argument unsupplied.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(196)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)]
        object invalidate([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.OutAttribute()] [System.Runtime.InteropServices.OptionalAttribute()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)] ref object Parameter0);
        
        /// <summary>
        /// Sends a BSTR and returns an IDispatch as object; a null result must be checked before
        /// use.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(197)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)]
        object getResource([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string Parameter0);
        
        /// <summary>
        /// Despite its name, this is an ordinary member of the COM object reached at DispId 198. It
        /// is not IDispatch::Invoke, which carries every call on this interface, this one included.
        /// Parameter0 is required and Parameter1 is optional, and both are In/Out.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(198)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)]
        object invoke(
                    [System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.OutAttribute()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)] ref object Parameter0, 
                    [System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.OutAttribute()] [System.Runtime.InteropServices.OptionalAttribute()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)] ref object Parameter1);
        
        /// <summary>
        /// Hidden; sends one 32-bit int by value.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(199)]
        [System.Runtime.InteropServices.TypeLibFuncAttribute(System.Runtime.InteropServices.TypeLibFuncFlags.FHidden)]
        void setBorderStyle([System.Runtime.InteropServices.InAttribute()] int Parameter0);
        
        /// <summary>
        /// Takes an IDispatch pointer and a VARIANT_BOOL, and returns an IDispatch as object, or
        /// null.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(200)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)]
        object getNextControl([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object Parameter0, [System.Runtime.InteropServices.InAttribute()] bool Parameter1);
        
        /// <summary>
        /// Returns a bool converted from VARIANT_BOOL.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(201)]
        bool checkCloseDialog();
        
        /// <summary>
        /// Returns an IDispatch as object, or null.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(202)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)]
        object getActiveMDIChild();
        
        /// <summary>
        /// Hidden; returns a bool, and setIsMDIContainer (DispId 145) sends one.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(203)]
        [System.Runtime.InteropServices.TypeLibFuncAttribute(System.Runtime.InteropServices.TypeLibFuncFlags.FHidden)]
        bool getIsMDIContainer();
        
        /// <summary>
        /// Passes an IDispatch pointer; addOwnedForm (DispId 221) takes the same parameter type.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(204)]
        void removeOwnedForm([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object Parameter0);
        
        /// <summary>
        /// No arguments; bringToFront (DispId 298) has the same shape under another id.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(205)]
        void sendToBack();
        
        /// <summary>
        /// Returns an IDispatch as object; setParent (DispId 114) sends one.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(206)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)]
        object getParent();
        
        /// <summary>
        /// Hidden; sends one 32-bit int.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(207)]
        [System.Runtime.InteropServices.TypeLibFuncAttribute(System.Runtime.InteropServices.TypeLibFuncFlags.FHidden)]
        void setWindowState([System.Runtime.InteropServices.InAttribute()] int Parameter0);
        
        /// <summary>
        /// Hidden; sends one VARIANT_BOOL, and getKeyPreview (DispId 232) reads one.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(208)]
        [System.Runtime.InteropServices.TypeLibFuncAttribute(System.Runtime.InteropServices.TypeLibFuncFlags.FHidden)]
        void setKeyPreview([System.Runtime.InteropServices.InAttribute()] bool Parameter0);
        
        /// <summary>
        /// Parameter0 is required and Parameter1 may be Type.Missing; both are In/Out VARIANTs, so
        /// either caller variable may change on return.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(209)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)]
        object setDesktopLocation(
                    [System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.OutAttribute()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)] ref object Parameter0, 
                    [System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.OutAttribute()] [System.Runtime.InteropServices.OptionalAttribute()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)] ref object Parameter1);
        
        /// <summary>
        /// Hidden; returns a bool.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(210)]
        [System.Runtime.InteropServices.TypeLibFuncAttribute(System.Runtime.InteropServices.TypeLibFuncFlags.FHidden)]
        bool shouldPersistBackColor();
        
        /// <summary>
        /// Returns an IDispatch as object, or null.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(211)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)]
        object getDisplayRect();
        
        /// <summary>
        /// Hidden; returns a bool.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(212)]
        [System.Runtime.InteropServices.TypeLibFuncAttribute(System.Runtime.InteropServices.TypeLibFuncFlags.FHidden)]
        bool shouldPersistForeColor();
        
        /// <summary>
        /// Takes an IDispatch pointer and a 32-bit int, and returns a 32-bit int; none of the
        /// arguments is copied back.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(213)]
        int doDragDrop([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object Parameter0, [System.Runtime.InteropServices.InAttribute()] int Parameter1);
        
        /// <summary>
        /// Hidden; returns a bool converted from VARIANT_BOOL.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(214)]
        [System.Runtime.InteropServices.TypeLibFuncAttribute(System.Runtime.InteropServices.TypeLibFuncFlags.FHidden)]
        bool getShowInTaskbar();
        
        /// <summary>
        /// Returns an IDispatch as object; setMDIParent (DispId 122) sends one.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(215)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)]
        object getMDIParent();
        
        /// <summary>
        /// Registers an IDispatch-marshaled object; removeOnDestroyHandle (DispId 297) takes the
        /// same parameter type.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(216)]
        void addOnDestroyHandle([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object Parameter0);
        
        /// <summary>
        /// No arguments; resumeLayout (DispId 126) has the same shape.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(217)]
        void suspendLayout();
        
        /// <summary>
        /// Takes a 32-bit index by value. Any range check is made by the COM object, and a rejected
        /// index comes back as an exception raised from the failing HRESULT.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(218)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)]
        object getControl([System.Runtime.InteropServices.InAttribute()] int Parameter0);
        
        /// <summary>
        /// Returns an IDispatch as object, or null.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(219)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)]
        object getRegion();
        
        /// <summary>
        /// Four In/Out VARIANTs with only Parameter0 required, the same shape as setDesktopBounds.
        /// Missing arguments are passed as Type.Missing, and the VARIANT result is returned
        /// separately from any values written back.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(220)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)]
        object setBounds(
                    [System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.OutAttribute()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)] ref object Parameter0, 
                    [System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.OutAttribute()] [System.Runtime.InteropServices.OptionalAttribute()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)] ref object Parameter1, 
                    [System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.OutAttribute()] [System.Runtime.InteropServices.OptionalAttribute()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)] ref object Parameter2, 
                    [System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.OutAttribute()] [System.Runtime.InteropServices.OptionalAttribute()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)] ref object Parameter3);
        
        /// <summary>
        /// Passes an IDispatch pointer; removeOwnedForm (DispId 204) takes the same parameter type.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(221)]
        void addOwnedForm([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object Parameter0);
        
        /// <summary>
        /// Hidden; returns an IDispatch as object, or null.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(222)]
        [System.Runtime.InteropServices.TypeLibFuncAttribute(System.Runtime.InteropServices.TypeLibFuncFlags.FHidden)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)]
        object getAutoScaleBaseSize();
        
        /// <summary>
        /// Hidden; returns an IDispatch as object, or null.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(223)]
        [System.Runtime.InteropServices.TypeLibFuncAttribute(System.Runtime.InteropServices.TypeLibFuncFlags.FHidden)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)]
        object getAutoScrollMargin();
        
        /// <summary>
        /// Returns a bool.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(224)]
        bool getIsMenuBarContainer();
        
        /// <summary>
        /// No arguments and no result; notifyAll (DispId 259) has the same shape.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(225)]
        void notify();
        
        /// <summary>
        /// Sends one 32-bit int; getDialogResult (DispId 138) returns an int.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(226)]
        void setDialogResult([System.Runtime.InteropServices.InAttribute()] int Parameter0);
        
        /// <summary>
        /// Takes an IDispatch pointer and returns one as object, or null.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(227)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)]
        object getChildAtPoint([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object Parameter0);
        
        /// <summary>
        /// The VARIANT result may carry a SAFEARRAY, which arrives as a managed array, or may be
        /// empty and arrive as null.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(228)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)]
        object getMDIChildren();
        
        /// <summary>
        /// Returns a bool.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(229)]
        bool getDesignMode();
        
        /// <summary>
        /// Takes an IDispatch pointer and returns a bool; the test is made by the COM object.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(231)]
        bool contains([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object Parameter0);
        
        /// <summary>
        /// Hidden; returns a bool.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(232)]
        [System.Runtime.InteropServices.TypeLibFuncAttribute(System.Runtime.InteropServices.TypeLibFuncFlags.FHidden)]
        bool getKeyPreview();
        
        /// <summary>
        /// The VARIANT result may carry a SAFEARRAY, which arrives as a managed array, or may be
        /// empty and arrive as null.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(233)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)]
        object getOwnedForms();
        
        /// <summary>
        /// IDispatch in and IDispatch out; the argument is In only and is not changed on the
        /// caller's side.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(234)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)]
        object pointToScreen([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object Parameter0);
        
        /// <summary>
        /// A single optional In/Out VARIANT; Type.Missing leaves it unsupplied.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(235)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)]
        object performLayout([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.OutAttribute()] [System.Runtime.InteropServices.OptionalAttribute()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)] ref object Parameter0);
        
        /// <summary>
        /// IDispatch in and IDispatch out, the same shape as rectToClient (DispId 139).
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(236)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)]
        object rectToScreen([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object Parameter0);
        
        /// <summary>
        /// Returns an IDispatch as object, or null.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(237)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)]
        object getPalette();
        
        /// <summary>
        /// Returns a bool.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(238)]
        bool getCreated();
        
        /// <summary>
        /// Returns an IDispatch as object, or null.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(239)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)]
        object getContainer();
        
        /// <summary>
        /// Passes an IDispatch pointer; getComponentSite (DispId 277) returns one.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(240)]
        void setComponentSite([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object Parameter0);
        
        /// <summary>
        /// Hidden; returns a bool.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(241)]
        [System.Runtime.InteropServices.TypeLibFuncAttribute(System.Runtime.InteropServices.TypeLibFuncFlags.FHidden)]
        bool getAutoScale();
        
        /// <summary>
        /// Returns an IDispatch as object; setBrush (DispId 142) sends one.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(242)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)]
        object getBrush();
        
        /// <summary>
        /// Two 32-bit ints by value, matched by position. For example, setLocation(10, 20) sends 10
        /// as Parameter0 and 20 as Parameter1, and swapping them compiles without complaint.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(243)]
        void setLocation([System.Runtime.InteropServices.InAttribute()] int Parameter0, [System.Runtime.InteropServices.InAttribute()] int Parameter1);
        
        /// <summary>
        /// Returns an IDispatch as object; the result comes from the COM object and is unrelated to
        /// the wrapper's own GetType.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(244)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)]
        object getClass();
        
        /// <summary>
        /// Returns a bool.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(245)]
        bool getModal();
        
        /// <summary>
        /// Returns a bool; setTopLevel (DispId 266) sends one.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(246)]
        bool getTopLevel();
        
        /// <summary>
        /// Returns an IDispatch as object, or null.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(247)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)]
        object getOwner();
        
        /// <summary>
        /// Returns a 32-bit int.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(248)]
        int getRight();
        
        /// <summary>
        /// Hidden; returns a bool.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(249)]
        [System.Runtime.InteropServices.TypeLibFuncAttribute(System.Runtime.InteropServices.TypeLibFuncFlags.FHidden)]
        bool shouldPersistFont();
        
        /// <summary>
        /// Returns a 32-bit int; setWidth (DispId 149) sends one.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(250)]
        int getWidth();
        
        /// <summary>
        /// Hidden; sends one VARIANT_BOOL, and getTopMost (DispId 285) reads one.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(251)]
        [System.Runtime.InteropServices.TypeLibFuncAttribute(System.Runtime.InteropServices.TypeLibFuncFlags.FHidden)]
        void setTopMost([System.Runtime.InteropServices.InAttribute()] bool Parameter0);
        
        /// <summary>
        /// Hidden; passes an IDispatch pointer.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(252)]
        [System.Runtime.InteropServices.TypeLibFuncAttribute(System.Runtime.InteropServices.TypeLibFuncFlags.FHidden)]
        void setIcon([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object Parameter0);
        
        /// <summary>
        /// Sends one 32-bit int by value.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(253)]
        void setLeft([System.Runtime.InteropServices.InAttribute()] int Parameter0);
        
        /// <summary>
        /// Hidden; passes an IDispatch pointer.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(254)]
        [System.Runtime.InteropServices.TypeLibFuncAttribute(System.Runtime.InteropServices.TypeLibFuncFlags.FHidden)]
        void setMenu([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object Parameter0);
        
        /// <summary>
        /// Sends one BSTR by value; a null string arrives as a null BSTR.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(255)]
        void setName([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string Parameter0);
        
        /// <summary>
        /// Two 32-bit ints by value, matched by position, the same shape as setLocation.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(256)]
        void setSize([System.Runtime.InteropServices.InAttribute()] int Parameter0, [System.Runtime.InteropServices.InAttribute()] int Parameter1);
        
        /// <summary>
        /// Passes an IDispatch pointer; add (DispId 100) takes the same parameter type.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(257)]
        void remove([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object Parameter0);
        
        /// <summary>
        /// Hidden; returns a bool, and setMinimizeBox (DispId 272) sends one.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(258)]
        [System.Runtime.InteropServices.TypeLibFuncAttribute(System.Runtime.InteropServices.TypeLibFuncFlags.FHidden)]
        bool getMinimizeBox();
        
        /// <summary>
        /// No arguments and no result.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(259)]
        void notifyAll();
        
        /// <summary>
        /// No arguments and no result.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(260)]
        void componentChanged();
        
        /// <summary>
        /// Takes a VARIANT In only, the same shape as setControls (DispId 155); a managed array is
        /// sent as a SAFEARRAY.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(261)]
        void setNewControls([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)] object Parameter0);
        
        /// <summary>
        /// No arguments and no result.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(262)]
        void select();
        
        /// <summary>
        /// Sends one 32-bit int; getTop (DispId 180) reads one.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(263)]
        void setTop([System.Runtime.InteropServices.InAttribute()] int Parameter0);
        
        /// <summary>
        /// Sends one BSTR by value and returns nothing, so the caller gets no sign that the value
        /// was accepted other than the absence of an exception.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(264)]
        void setLANDAFENCustDSN([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string Parameter0);
        
        /// <summary>
        /// Returns a bool converted from VARIANT_BOOL.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(265)]
        bool getInvokeRequired();
        
        /// <summary>
        /// Sends one VARIANT_BOOL.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(266)]
        void setTopLevel([System.Runtime.InteropServices.InAttribute()] bool Parameter0);
        
        /// <summary>
        /// Sends one 32-bit int; getHeight (DispId 165) reads one.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(267)]
        void setHeight([System.Runtime.InteropServices.InAttribute()] int Parameter0);
        
        /// <summary>
        /// A single optional In/Out VARIANT and a VARIANT result. The call returns only when Invoke
        /// returns, and the result arrives as a boxed value or null.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(268)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)]
        object showDialog([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.OutAttribute()] [System.Runtime.InteropServices.OptionalAttribute()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)] ref object Parameter0);
        
        /// <summary>
        /// Sends one 32-bit int by value.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(269)]
        void layoutMDI([System.Runtime.InteropServices.InAttribute()] int Parameter0);
        
        /// <summary>
        /// Hidden; returns a bool, and setMaximizeBox (DispId 283) sends one.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(270)]
        [System.Runtime.InteropServices.TypeLibFuncAttribute(System.Runtime.InteropServices.TypeLibFuncFlags.FHidden)]
        bool getMaximizeBox();
        
        /// <summary>
        /// Same parameter shape as addOnCreateHandle (DispId 128).
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(271)]
        void removeOnCreateHandle([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object Parameter0);
        
        /// <summary>
        /// Hidden; sends one VARIANT_BOOL.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(272)]
        [System.Runtime.InteropServices.TypeLibFuncAttribute(System.Runtime.InteropServices.TypeLibFuncFlags.FHidden)]
        void setMinimizeBox([System.Runtime.InteropServices.InAttribute()] bool Parameter0);
        
        /// <summary>
        /// No arguments and no result.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(273)]
        void update();
        
        /// <summary>
        /// Hidden; sends one VARIANT_BOOL, and getAutoScroll (DispId 295) reads one.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(274)]
        [System.Runtime.InteropServices.TypeLibFuncAttribute(System.Runtime.InteropServices.TypeLibFuncFlags.FHidden)]
        void setAutoScroll([System.Runtime.InteropServices.InAttribute()] bool Parameter0);
        
        /// <summary>
        /// Same parameter shape as addOnDispose (DispId 293).
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(275)]
        void removeOnDispose([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object Parameter0);
        
        /// <summary>
        /// Returns a 32-bit int; getControl (DispId 218) takes an int index.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(276)]
        int getControlCount();
        
        /// <summary>
        /// Returns an IDispatch as object, or null.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(277)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)]
        object getComponentSite();
        
        /// <summary>
        /// Returns a 32-bit int.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(278)]
        int getControlIndex();
        
        /// <summary>
        /// Hidden; passes an IDispatch pointer.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(279)]
        [System.Runtime.InteropServices.TypeLibFuncAttribute(System.Runtime.InteropServices.TypeLibFuncFlags.FHidden)]
        void setCancelButton([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object Parameter0);
        
        /// <summary>
        /// Returns an IDispatch as object; setDesktopLocation (DispId 209) writes through VARIANTs
        /// instead.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(280)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)]
        object getDesktopLocation();
        
        /// <summary>
        /// Hidden; passes an IDispatch pointer.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(281)]
        [System.Runtime.InteropServices.TypeLibFuncAttribute(System.Runtime.InteropServices.TypeLibFuncFlags.FHidden)]
        void setAcceptButton([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object Parameter0);
        
        /// <summary>
        /// Hidden; no arguments.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(282)]
        [System.Runtime.InteropServices.TypeLibFuncAttribute(System.Runtime.InteropServices.TypeLibFuncFlags.FHidden)]
        void resetFont();
        
        /// <summary>
        /// Hidden; sends one VARIANT_BOOL.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(283)]
        [System.Runtime.InteropServices.TypeLibFuncAttribute(System.Runtime.InteropServices.TypeLibFuncFlags.FHidden)]
        void setMaximizeBox([System.Runtime.InteropServices.InAttribute()] bool Parameter0);
        
        /// <summary>
        /// Hidden; sends one 32-bit int, and getStartPosition (DispId 119) reads one.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(284)]
        [System.Runtime.InteropServices.TypeLibFuncAttribute(System.Runtime.InteropServices.TypeLibFuncFlags.FHidden)]
        void setStartPosition([System.Runtime.InteropServices.InAttribute()] int Parameter0);
        
        /// <summary>
        /// Hidden; returns a bool.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(285)]
        [System.Runtime.InteropServices.TypeLibFuncAttribute(System.Runtime.InteropServices.TypeLibFuncFlags.FHidden)]
        bool getTopMost();
        
        /// <summary>
        /// Hidden; sends one VARIANT_BOOL, and getHelpButton (DispId 111) reads one.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(286)]
        [System.Runtime.InteropServices.TypeLibFuncAttribute(System.Runtime.InteropServices.TypeLibFuncFlags.FHidden)]
        void setHelpButton([System.Runtime.InteropServices.InAttribute()] bool Parameter0);
        
        /// <summary>
        /// Returns a bool.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(287)]
        bool canFocus();
        
        /// <summary>
        /// Hidden; passes an IDispatch pointer.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(288)]
        [System.Runtime.InteropServices.TypeLibFuncAttribute(System.Runtime.InteropServices.TypeLibFuncFlags.FHidden)]
        void setAutoScrollPosition([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object Parameter0);
        
        /// <summary>
        /// Hidden; no arguments.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(289)]
        [System.Runtime.InteropServices.TypeLibFuncAttribute(System.Runtime.InteropServices.TypeLibFuncFlags.FHidden)]
        void resetBackColor();
        
        /// <summary>
        /// Hidden; returns a 32-bit int, and setPaletteMode (DispId 112) sends one.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(290)]
        [System.Runtime.InteropServices.TypeLibFuncAttribute(System.Runtime.InteropServices.TypeLibFuncFlags.FHidden)]
        int getPaletteMode();
        
        /// <summary>
        /// Returns a bool.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(291)]
        bool getDisposing();
        
        /// <summary>
        /// Calling this member does not release the runtime callable wrapper that holds the COM
        /// reference. That is a separate step, done with Marshal.ReleaseComObject or left to the
        /// garbage collector, and any call made through the wrapper afterward still goes to the COM
        /// object.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(292)]
        void dispose();
        
        /// <summary>
        /// Registers an IDispatch-marshaled object; removeOnDispose (DispId 275) takes the same
        /// parameter type.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(293)]
        void addOnDispose([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object Parameter0);
        
        /// <summary>
        /// No arguments and no result.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(294)]
        void createControl();
        
        /// <summary>
        /// Hidden; returns a bool.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(295)]
        [System.Runtime.InteropServices.TypeLibFuncAttribute(System.Runtime.InteropServices.TypeLibFuncFlags.FHidden)]
        bool getAutoScroll();
        
        /// <summary>
        /// Sends one VARIANT_BOOL; getCapture (DispId 134) reads one.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(296)]
        void setCapture([System.Runtime.InteropServices.InAttribute()] bool Parameter0);
        
        /// <summary>
        /// Same parameter shape as addOnDestroyHandle (DispId 216).
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(297)]
        void removeOnDestroyHandle([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object Parameter0);
        
        /// <summary>
        /// No arguments; this is the highest DispId on the interface, and sendToBack (DispId 205)
        /// has the same shape.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(298)]
        void bringToFront();
    }
}
