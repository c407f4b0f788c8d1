/*
 * Declares a wrapper class for a COM component, in which every member is an extern stub whose body
 * the runtime supplies. Each call therefore crosses COM interop to the component and is bound by
 * the dispatch id on that member. Arguments and results are converted on the way. Objects marked
 * IDispatch travel as dispatch interface pointers, objects marked Struct as VARIANTs, and strings
 * as BSTRs. Ref VARIANT parameters are copied in and then copied back into the caller's variable
 * after the call. The class keeps no managed state, so get and set pairs, add and remove pairs and
 * layout suspension all read and change the one component instance behind the wrapper.
 */
namespace EvviZa
{
    using System;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;
    
    
    /// <summary>
    /// Calling new on this class makes the runtime create the COM object from the class id in the
    /// Guid attribute instead of running a managed constructor; if that class is not registered on
    /// the machine, construction fails with a COMException. ClassInterface None means no class
    /// interface is generated, so clients reach members only through the listed interfaces.
    /// ComSourceInterfaces names the outgoing event interface; subscribing with += through
    /// _AnywhereBoxEvents_Event connects a managed sink to the component, and -= disconnects it.
    /// </summary>
    [ComImport()]
    [Guid("FD516900-287C-4780-8A36-BC013B494779")]
    [TypeLibType(TypeLibTypeFlags.FCanCreate | TypeLibTypeFlags.FControl)]
    [ComSourceInterfaces(typeof(_AnywhereBoxEvents))]
    [ClassInterface(ClassInterfaceType.None)]
    public class AnywhereBoxClass : _AnywhereBox, AnywhereBox, _AnywhereBoxEvents_Event
    {
        
        /// <summary>
        /// The argument crosses as an IDispatch pointer, and a managed object is handed over
        /// through a COM-callable wrapper. remove, under dispatch id 254, takes an argument of the
        /// same form, so callers pairing them should pass the same object to both.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(100)]
        public virtual extern void add(
                    [In()] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        
        /// <summary>
        /// Takes nothing and returns nothing; the visibility change is held inside the component,
        /// and show on the same instance is the call that reverses it by name.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(102)]
        public virtual extern void hide();
        
        /// <summary>
        /// Counterpart of hide; neither call reports success, so callers that need to know the
        /// outcome must query the component through its other members.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(103)]
        public virtual extern void show();
        
        /// <summary>
        /// Both VARIANTs are passed by reference and marked Optional. The component may overwrite
        /// either one, and the new values are copied back into the caller's variables when the call
        /// returns. A caller with nothing to pass can supply Type.Missing, which marshals as a
        /// missing-parameter VARIANT. The result is also a VARIANT, so an empty one arrives as null
        /// and a numeric one as a boxed value that must be unboxed to its exact type.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(105)]
        [return: MarshalAs(UnmanagedType.Struct)]
        public virtual extern object wait(
                    [In()] [Out()] [Optional()] [MarshalAs(UnmanagedType.Struct)] ref object Parameter0, 
                    [In()] [Out()] [Optional()] [MarshalAs(UnmanagedType.Struct)] ref object Parameter1);
        
        /// <summary>
        /// Three 32-bit integers go over by value and the component's 32-bit result comes back
        /// unchanged. Anything wider than int has to be narrowed by the caller before the call,
        /// because no other conversion happens here.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(106)]
        public virtual extern int sendMessage(
                    [In()] int Parameter0, 
                    [In()] int Parameter1, 
                    [In()] int Parameter2);
        
        /// <summary>
        /// The component's Boolean result is converted to bool, where any nonzero value reads as
        /// true; the call is a plain query with no arguments.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(107)]
        public virtual extern bool getRecreatingHandle();
        
        /// <summary>
        /// Reads a flag held by the component; setMDIParent and getMDIParent are the members here
        /// that by name write and read the related parent link.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(108)]
        public virtual extern bool getIsMDIChild();
        
        /// <summary>
        /// Read side of the value written by setHelpButton; the value lives in the component, so
        /// two wrappers over the same COM object see the same answer.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [TypeLibFunc(((short)(64)))]
        [DispId(109)]
        public virtual extern bool getHelpButton();
        
        /// <summary>
        /// The mode travels as a plain int whose meaning is defined by the component;
        /// getPaletteMode returns the same int form, so values round-trip without conversion.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(110)]
        [TypeLibFunc(((short)(64)))]
        public virtual extern void setPaletteMode(
                    [In()] int Parameter0);
        
        /// <summary>
        /// The parent crosses as an IDispatch pointer; passing null sends a null interface pointer,
        /// and getParent returns the stored object as a new runtime-callable wrapper, so the
        /// reference a caller gets back may not be equal to the one it passed.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(112)]
        public virtual extern void setParent(
                    [In()] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        
        /// <summary>
        /// Takes no argument; by name shouldPersistForeColor reports on the same color state, so a
        /// call here can change what that query later returns.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(113)]
        [TypeLibFunc(((short)(64)))]
        public virtual extern void resetForeColor();
        
        /// <summary>
        /// Returns nothing, so the outcome of closing is read through other members such as
        /// getDialogResult or checkCloseDialog rather than from this call.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(114)]
        public virtual extern void close();
        
        /// <summary>
        /// Unlike select, which returns nothing, this call hands back the component's Boolean
        /// result; canFocus can be asked first when the caller needs to tell the cases apart.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(115)]
        public virtual extern bool focus();
        
        /// <summary>
        /// The returned IDispatch pointer is wrapped in a runtime-callable wrapper. The COM
        /// reference it holds is released only when that wrapper is finalized or passed to
        /// Marshal.ReleaseComObject, so callers that create many of these should release each one
        /// explicitly.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(116)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object createWindowGraphics();
        
        /// <summary>
        /// Returns the start position as an int defined by the component; setStartPosition writes
        /// the same int form and is the call to change it.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [TypeLibFunc(((short)(64)))]
        [DispId(117)]
        public virtual extern int getStartPosition();
        
        /// <summary>
        /// The first VARIANT is required and the second optional, and both are in and out, so after
        /// the call the caller's variables hold whatever the component left there. The VARIANT
        /// result is unboxed by the caller to whatever type the component placed in it.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(118)]
        [return: MarshalAs(UnmanagedType.Struct)]
        public virtual extern object scale(
                    [In()] [Out()] [MarshalAs(UnmanagedType.Struct)] ref object Parameter0, 
                    [In()] [Out()] [Optional()] [MarshalAs(UnmanagedType.Struct)] ref object Parameter1);
        
        /// <summary>
        /// Takes the parent as an IDispatch pointer; getMDIParent reads it back, and getIsMDIChild
        /// reports the resulting flag from the same component state.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(119)]
        public virtual extern void setMDIParent(
                    [In()] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        
        /// <summary>
        /// Returns a 32-bit integer coordinate; getTop, getLeft, getRight, getWidth and getHeight
        /// read the same bounds from the component, and each call is a separate cross-interop round
        /// trip.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(120)]
        public virtual extern int getBottom();
        
        /// <summary>
        /// The bounds come back as a dispatch object rather than a managed struct, so fields are
        /// reached through that object's own members or late binding.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(121)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object getBounds();
        
        /// <summary>
        /// The source crosses as an IDispatch pointer; getPaletteSource returns it again as a
        /// freshly wrapped dispatch object.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(122)]
        [TypeLibFunc(((short)(64)))]
        public virtual extern void setPaletteSource(
                    [In()] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        
        /// <summary>
        /// By name this closes a suspendLayout call. Both take nothing and return nothing, so
        /// keeping them balanced is the caller's task, for example by calling this one in a finally
        /// block.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(123)]
        public virtual extern void resumeLayout();
        
        /// <summary>
        /// Returns the component's own 32-bit hash value; it is a separate member from the managed
        /// GetHashCode inherited from object and is not used by it.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(124)]
        public virtual extern int hashCode();
        
        /// <summary>
        /// Registers a dispatch object with the component; removeOnCreateHandle takes the same form
        /// and undoes the registration, so the caller should keep the reference it passed.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(125)]
        public virtual extern void addOnCreateHandle(
                    [In()] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        
        /// <summary>
        /// The region crosses as an IDispatch pointer and getRegion reads it back as a wrapped
        /// dispatch object.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(126)]
        public virtual extern void setRegion(
                    [In()] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        
        /// <summary>
        /// Takes nothing; it only signals the component and returns no status.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(127)]
        public virtual extern void notifyPaletteChange();
        
        /// <summary>
        /// The flag crosses as a Boolean; getControlBox reads the same component-held value.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(128)]
        [TypeLibFunc(((short)(64)))]
        public virtual extern void setControlBox(
                    [In()] bool Parameter0);
        
        /// <summary>
        /// Asks the component whether selection is possible; select performs it, and checking first
        /// avoids calling select when this returns false.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(130)]
        public virtual extern bool canSelect();
        
        /// <summary>
        /// Reads the capture flag that setCapture writes; both act on the same component state.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(131)]
        public virtual extern bool getCapture();
        
        /// <summary>
        /// The controls come back as a VARIANT. A SAFEARRAY of VARIANTs arrives as object[], and
        /// each dispatch element in it is wrapped separately. An empty VARIANT arrives as null, so
        /// callers should check for null before indexing.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(132)]
        [return: MarshalAs(UnmanagedType.Struct)]
        public virtual extern object getControls();
        
        /// <summary>
        /// Takes a point as a dispatch object and returns the converted point as a new dispatch
        /// object; pointToScreen converts in the opposite direction by name.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(133)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object pointToClient(
                    [In()] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        
        /// <summary>
        /// Width and height are passed as in-out VARIANTs, the second marked Optional. Boxed ints
        /// passed here may be replaced by the component, and the replacement is what the caller's
        /// variable holds afterwards.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(134)]
        [return: MarshalAs(UnmanagedType.Struct)]
        public virtual extern object setClientSize(
                    [In()] [Out()] [MarshalAs(UnmanagedType.Struct)] ref object Parameter0, 
                    [In()] [Out()] [Optional()] [MarshalAs(UnmanagedType.Struct)] ref object Parameter1);
        
        /// <summary>
        /// Returns the dialog result as an int; setDialogResult writes the same form, and
        /// showDialog's VARIANT result is a separate value from this one.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(135)]
        public virtual extern int getDialogResult();
        
        /// <summary>
        /// The rectangle crosses as a dispatch object and a new dispatch object comes back;
        /// rectToScreen is the opposite conversion by name.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(136)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object rectToClient(
                    [In()] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        
        /// <summary>
        /// Returns the component's object as a wrapped dispatch pointer, or null if the component
        /// returns a null pointer.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(137)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object getMDIClient();
        
        /// <summary>
        /// The name crosses as a BSTR; a null string arrives at the component as a null BSTR.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(138)]
        public virtual extern void excludeField(
                    [In()] [MarshalAs(UnmanagedType.BStr)] string Parameter0);
        
        /// <summary>
        /// Reads the focus flag as a bool; focus and select are the members that change it.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(139)]
        public virtual extern bool getFocused();
        
        /// <summary>
        /// The brush crosses as an IDispatch pointer, and getBrush returns it wrapped again.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(140)]
        public virtual extern void setBrush(
                    [In()] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        
        /// <summary>
        /// Sets the active control from a dispatch object; getActiveControl reads it back, and
        /// passing null sends a null interface pointer.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(141)]
        public virtual extern void setActiveControl(
                    [In()] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        
        /// <summary>
        /// The BSTR result is copied into a managed string and freed by the marshaler, so the
        /// caller owns only the managed copy; a null BSTR arrives as null.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(142)]
        [return: MarshalAs(UnmanagedType.BStr)]
        public virtual extern string getCondition();
        
        /// <summary>
        /// Writes a Boolean that getIsMDIContainer reads back; getMDIClient, getMDIChildren and
        /// layoutMDI work against the same component.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(143)]
        [TypeLibFunc(((short)(64)))]
        public virtual extern void setIsMDIContainer(
                    [In()] bool Parameter0);
        
        /// <summary>
        /// Passes a starting control as a dispatch object plus four Boolean flags in fixed
        /// positional order. Swapping two flag arguments compiles without error but changes the
        /// request. The Boolean result reports whether the component made a selection.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(144)]
        public virtual extern bool selectNextControl(
                    [In()] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0, 
                    [In()] bool Parameter1, 
                    [In()] bool Parameter2, 
                    [In()] bool Parameter3, 
                    [In()] bool Parameter4);
        
        /// <summary>
        /// Sets the owner from a dispatch object; getOwner reads it back, while addOwnedForm and
        /// removeOwnedForm change the owned list.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(145)]
        public virtual extern void setOwner(
                    [In()] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        
        /// <summary>
        /// Returns a Boolean query result and takes nothing.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(146)]
        [TypeLibFunc(((short)(64)))]
        public virtual extern bool shouldPersistAutoScrollPosition();
        
        /// <summary>
        /// The width travels as a 32-bit int; setSize sets width and height together in one call,
        /// which saves a second round trip.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(147)]
        public virtual extern void setWidth(
                    [In()] int Parameter0);
        
        /// <summary>
        /// Returns the scroll position as a wrapped dispatch object; setAutoScrollPosition takes
        /// the same form.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [TypeLibFunc(((short)(64)))]
        [DispId(148)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object getAutoScrollPosition();
        
        /// <summary>
        /// Returns a wrapped dispatch object, or null when the component returns a null pointer.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(150)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object getParentForm();
        
        /// <summary>
        /// Writes a Boolean that getAutoScale reads back from the same component state.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(151)]
        [TypeLibFunc(((short)(64)))]
        public virtual extern void setAutoScale(
                    [In()] bool Parameter0);
        
        /// <summary>
        /// Read side of setControlBox.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(152)]
        [TypeLibFunc(((short)(64)))]
        public virtual extern bool getControlBox();
        
        /// <summary>
        /// The controls go over as a single VARIANT; an object[] becomes a SAFEARRAY of VARIANTs
        /// whose dispatch elements are passed as interface pointers.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(153)]
        public virtual extern void setControls(
                    [In()] [MarshalAs(UnmanagedType.Struct)] object Parameter0);
        
        /// <summary>
        /// The only argument is a required in-out VARIANT, so the caller must pass a variable, and
        /// the component may replace its value before returning.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(154)]
        [return: MarshalAs(UnmanagedType.Struct)]
        public virtual extern object setAutoScaleBaseSize(
                    [In()] [Out()] [MarshalAs(UnmanagedType.Struct)] ref object Parameter0);
        
        /// <summary>
        /// The margins are in-out VARIANTs, the second marked Optional; the caller's variables
        /// receive any values the component writes back.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(155)]
        [return: MarshalAs(UnmanagedType.Struct)]
        public virtual extern object setAutoScrollMargin(
                    [In()] [Out()] [MarshalAs(UnmanagedType.Struct)] ref object Parameter0, 
                    [In()] [Out()] [Optional()] [MarshalAs(UnmanagedType.Struct)] ref object Parameter1);
        
        /// <summary>
        /// Reports as a bool whether the component's handle exists; getHandle reads the handle
        /// value itself.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(156)]
        public virtual extern bool getHandleCreated();
        
        /// <summary>
        /// Returns the palette source as a wrapped dispatch object; setPaletteSource writes it.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(157)]
        [TypeLibFunc(((short)(64)))]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object getPaletteSource();
        
        /// <summary>
        /// Returns the client rectangle as a wrapped dispatch object; getClientSize returns only
        /// the size part by name.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(158)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object getClientRect();
        
        /// <summary>
        /// Read side related to setClientSize, returned as a dispatch object rather than the
        /// VARIANT pair that setClientSize takes.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(159)]
        [TypeLibFunc(((short)(64)))]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object getClientSize();
        
        /// <summary>
        /// Four in-out VARIANTs, where only the first is required and the other three are Optional;
        /// each one may be rewritten by the component and copied back to the caller.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(160)]
        [return: MarshalAs(UnmanagedType.Struct)]
        public virtual extern object setDesktopBounds(
                    [In()] [Out()] [MarshalAs(UnmanagedType.Struct)] ref object Parameter0, 
                    [In()] [Out()] [Optional()] [MarshalAs(UnmanagedType.Struct)] ref object Parameter1, 
                    [In()] [Out()] [Optional()] [MarshalAs(UnmanagedType.Struct)] ref object Parameter2, 
                    [In()] [Out()] [Optional()] [MarshalAs(UnmanagedType.Struct)] ref object Parameter3);
        
        /// <summary>
        /// The handle comes back as a 32-bit int. Callers that need an IntPtr must widen it, for
        /// example with new IntPtr(value).
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(161)]
        public virtual extern int getHandle();
        
        /// <summary>
        /// Returns the height as a 32-bit int; setHeight writes it, and setSize writes it together
        /// with the width.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(163)]
        public virtual extern int getHeight();
        
        /// <summary>
        /// The single in-out VARIANT is Optional, so the call can be made with Type.Missing. The
        /// VARIANT result usually carries a dispatch object, which arrives wrapped.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(164)]
        [return: MarshalAs(UnmanagedType.Struct)]
        public virtual extern object createGraphics(
                    [In()] [Out()] [Optional()] [MarshalAs(UnmanagedType.Struct)] ref object Parameter0);
        
        /// <summary>
        /// The message crosses as a dispatch object and the Boolean result reports the component's
        /// answer; it is distinct from sendMessage, which takes three ints.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(165)]
        public virtual extern bool preProcessMessage(
                    [In()] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        
        /// <summary>
        /// Returns a wrapped dispatch object, or null for a null pointer.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(166)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object getTopLevelControl();
        
        /// <summary>
        /// Returns the component's BSTR text as a managed string; it is a separate member from the
        /// managed ToString inherited from object, which the casing keeps apart.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(167)]
        [return: MarshalAs(UnmanagedType.BStr)]
        public virtual extern string toString();
        
        /// <summary>
        /// The index travels as a 32-bit int, and getControlIndex reads it back.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(168)]
        public virtual extern void setControlIndex(
                    [In()] int Parameter0);
        
        /// <summary>
        /// The first VARIANT is required and the second Optional; both are in and out, and the
        /// VARIANT result is returned as it is, before any asynchronous work the component starts
        /// has finished.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(169)]
        [return: MarshalAs(UnmanagedType.Struct)]
        public virtual extern object invokeAsync(
                    [In()] [Out()] [MarshalAs(UnmanagedType.Struct)] ref object Parameter0, 
                    [In()] [Out()] [Optional()] [MarshalAs(UnmanagedType.Struct)] ref object Parameter1);
        
        /// <summary>
        /// The comparison object crosses as an IDispatch pointer, and the component decides
        /// equality. It is a different member from object.Equals, so calling Equals on this wrapper
        /// does not reach this member.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(170)]
        public virtual extern bool equals(
                    [In()] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        
        /// <summary>
        /// Returns a wrapped dispatch object; the result is a new wrapper on each call.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(171)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object getMergedMenu();
        
        /// <summary>
        /// Read side of setActiveControl.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(172)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object getActiveControl();
        
        /// <summary>
        /// Reports as a bool whether the component accepts children; add is the member that inserts
        /// one.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(173)]
        public virtual extern bool getAcceptsChildren();
        
        /// <summary>
        /// The candidate crosses as an IDispatch pointer, and the Boolean result is the component's
        /// answer about that relation.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(174)]
        public virtual extern bool getChildOf(
                    [In()] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        
        /// <summary>
        /// Takes nothing and returns nothing, so it can be called without arguments right after
        /// construction.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(175)]
        public virtual extern void initialize();
        
        /// <summary>
        /// Returns the border style as an int; setBorderStyle writes the same int form.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [TypeLibFunc(((short)(64)))]
        [DispId(176)]
        public virtual extern int getBorderStyle();
        
        /// <summary>
        /// Returns the top coordinate as an int; setTop writes it, and setLocation writes it
        /// together with the left coordinate.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(177)]
        public virtual extern int getTop();
        
        /// <summary>
        /// Takes the request as a dispatch object and returns the component's answer as a wrapped
        /// dispatch object, or null when it has none.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(178)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object getService(
                    [In()] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        
        /// <summary>
        /// Returns a wrapped dispatch object.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(179)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object getForm();
        
        /// <summary>
        /// Read side of setIcon, returned as a wrapped dispatch object.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(180)]
        [TypeLibFunc(((short)(64)))]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object getIcon();
        
        /// <summary>
        /// Read side of setLeft; setLocation writes left and top in one call.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(181)]
        public virtual extern int getLeft();
        
        /// <summary>
        /// Read side of setMenu; getMergedMenu returns a different object from the same component.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(182)]
        [TypeLibFunc(((short)(64)))]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object getMenu();
        
        /// <summary>
        /// Returns the name as a managed string copied from the BSTR; setName writes it.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(183)]
        [return: MarshalAs(UnmanagedType.BStr)]
        public virtual extern string getName();
        
        /// <summary>
        /// Read side of setCancelButton, returned as a wrapped dispatch object.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [TypeLibFunc(((short)(64)))]
        [DispId(184)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object getCancelButton();
        
        /// <summary>
        /// Takes nothing and returns nothing, and dispose is a separate call.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(185)]
        public virtual extern void freeResources();
        
        /// <summary>
        /// Writes a Boolean that getShowInTaskbar reads back.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(186)]
        [TypeLibFunc(((short)(64)))]
        public virtual extern void setShowInTaskbar(
                    [In()] bool Parameter0);
        
        /// <summary>
        /// Read side of setAcceptButton.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [TypeLibFunc(((short)(64)))]
        [DispId(187)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object getAcceptButton();
        
        /// <summary>
        /// Returns the desktop bounds as a dispatch object, whereas setDesktopBounds takes four
        /// VARIANTs, so the two forms are not interchangeable.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(188)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object getDesktopBounds();
        
        /// <summary>
        /// Returns the window state as an int; setWindowState writes the same form.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(190)]
        [TypeLibFunc(((short)(64)))]
        public virtual extern int getWindowState();
        
        /// <summary>
        /// Returns the tab list as a VARIANT; an array arrives as object[], and an empty VARIANT
        /// arrives as null.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(191)]
        [return: MarshalAs(UnmanagedType.Struct)]
        public virtual extern object getTabList();
        
        /// <summary>
        /// The area is an Optional in-out VARIANT, so the call can be made with Type.Missing to
        /// pass no area; the VARIANT result is returned boxed.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(193)]
        [return: MarshalAs(UnmanagedType.Struct)]
        public virtual extern object invalidate(
                    [In()] [Out()] [Optional()] [MarshalAs(UnmanagedType.Struct)] ref object Parameter0);
        
        /// <summary>
        /// The key crosses as a BSTR and the resource comes back as a wrapped dispatch object, or
        /// null when the component returns a null pointer.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(194)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object getResource(
                    [In()] [MarshalAs(UnmanagedType.BStr)] string Parameter0);
        
        /// <summary>
        /// Same argument shape as invokeAsync, a required and an Optional in-out VARIANT, but the
        /// result is returned when the call completes.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(195)]
        [return: MarshalAs(UnmanagedType.Struct)]
        public virtual extern object invoke(
                    [In()] [Out()] [MarshalAs(UnmanagedType.Struct)] ref object Parameter0, 
                    [In()] [Out()] [Optional()] [MarshalAs(UnmanagedType.Struct)] ref object Parameter1);
        
        /// <summary>
        /// Writes the border style as an int that getBorderStyle returns unchanged.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(196)]
        [TypeLibFunc(((short)(64)))]
        public virtual extern void setBorderStyle(
                    [In()] int Parameter0);
        
        /// <summary>
        /// The start control crosses as a dispatch object and the Boolean picks the direction that
        /// the component applies. The next control comes back wrapped, or null when the component
        /// returns a null pointer.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(197)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object getNextControl(
                    [In()] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0, 
                    [In()] bool Parameter1);
        
        /// <summary>
        /// Returns the component's Boolean result and takes nothing.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(198)]
        public virtual extern bool checkCloseDialog();
        
        /// <summary>
        /// Returns a wrapped dispatch object, or null when the component has none to return.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(199)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object getActiveMDIChild();
        
        /// <summary>
        /// Read side of setIsMDIContainer.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [TypeLibFunc(((short)(64)))]
        [DispId(200)]
        public virtual extern bool getIsMDIContainer();
        
        /// <summary>
        /// Counterpart of addOwnedForm; the argument crosses as an IDispatch pointer.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(201)]
        public virtual extern void removeOwnedForm(
                    [In()] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        
        /// <summary>
        /// Takes nothing; bringToFront is the reverse call by name.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(202)]
        public virtual extern void sendToBack();
        
        /// <summary>
        /// Read side of setParent, returned as a new wrapper.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(203)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object getParent();
        
        /// <summary>
        /// Writes the window state as an int; getWindowState reads the same form.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [TypeLibFunc(((short)(64)))]
        [DispId(204)]
        public virtual extern void setWindowState(
                    [In()] int Parameter0);
        
        /// <summary>
        /// Writes a Boolean that getKeyPreview reads back.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(205)]
        [TypeLibFunc(((short)(64)))]
        public virtual extern void setKeyPreview(
                    [In()] bool Parameter0);
        
        /// <summary>
        /// A required and an Optional in-out VARIANT carry the location; getDesktopLocation returns
        /// it as a dispatch object instead.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(206)]
        [return: MarshalAs(UnmanagedType.Struct)]
        public virtual extern object setDesktopLocation(
                    [In()] [Out()] [MarshalAs(UnmanagedType.Struct)] ref object Parameter0, 
                    [In()] [Out()] [Optional()] [MarshalAs(UnmanagedType.Struct)] ref object Parameter1);
        
        /// <summary>
        /// Returns a Boolean query result; resetBackColor acts on the same color state by name.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(207)]
        [TypeLibFunc(((short)(64)))]
        public virtual extern bool shouldPersistBackColor();
        
        /// <summary>
        /// Returns the display rectangle as a wrapped dispatch object.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(208)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object getDisplayRect();
        
        /// <summary>
        /// Returns a Boolean query result; resetForeColor acts on the same color state by name.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(209)]
        [TypeLibFunc(((short)(64)))]
        public virtual extern bool shouldPersistForeColor();
        
        /// <summary>
        /// The data crosses as a dispatch object with an int of allowed effects, and the int result
        /// is the component's reported effect; the call does not return until the component
        /// returns.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(210)]
        public virtual extern int doDragDrop(
                    [In()] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0, 
                    [In()] int Parameter1);
        
        /// <summary>
        /// Read side of setShowInTaskbar.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [TypeLibFunc(((short)(64)))]
        [DispId(211)]
        public virtual extern bool getShowInTaskbar();
        
        /// <summary>
        /// Read side of setMDIParent.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(212)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object getMDIParent();
        
        /// <summary>
        /// Registers a dispatch object, and removeOnDestroyHandle undoes the registration with the
        /// same argument form.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(213)]
        public virtual extern void addOnDestroyHandle(
                    [In()] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        
        /// <summary>
        /// Opens a layout suspension that resumeLayout closes by name; calls in between change the
        /// component's state while layout waits.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(214)]
        public virtual extern void suspendLayout();
        
        /// <summary>
        /// The index travels as an int; getControlCount gives the count, and the control comes back
        /// as a wrapped dispatch object, or null for a null pointer.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(215)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object getControl(
                    [In()] int Parameter0);
        
        /// <summary>
        /// Read side of setRegion.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(216)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object getRegion();
        
        /// <summary>
        /// Four in-out VARIANTs, where only the first is required; any value the component rewrites
        /// is copied back to the caller's variable after the call.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(217)]
        [return: MarshalAs(UnmanagedType.Struct)]
        public virtual extern object setBounds(
                    [In()] [Out()] [MarshalAs(UnmanagedType.Struct)] ref object Parameter0, 
                    [In()] [Out()] [Optional()] [MarshalAs(UnmanagedType.Struct)] ref object Parameter1, 
                    [In()] [Out()] [Optional()] [MarshalAs(UnmanagedType.Struct)] ref object Parameter2, 
                    [In()] [Out()] [Optional()] [MarshalAs(UnmanagedType.Struct)] ref object Parameter3);
        
        /// <summary>
        /// Counterpart of removeOwnedForm; getOwnedForms returns the current list as a VARIANT.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(218)]
        public virtual extern void addOwnedForm(
                    [In()] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        
        /// <summary>
        /// Read side of setAutoScaleBaseSize, but returned as a dispatch object rather than a
        /// VARIANT.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [TypeLibFunc(((short)(64)))]
        [DispId(219)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object getAutoScaleBaseSize();
        
        /// <summary>
        /// Read side of setAutoScrollMargin, returned as a dispatch object.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [TypeLibFunc(((short)(64)))]
        [DispId(220)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object getAutoScrollMargin();
        
        /// <summary>
        /// Returns a Boolean query result and takes nothing.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(221)]
        public virtual extern bool getIsMenuBarContainer();
        
        /// <summary>
        /// Takes nothing and returns nothing; notifyAll is the other member with this shape.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(222)]
        public virtual extern void notify();
        
        /// <summary>
        /// Writes the result as an int that getDialogResult reads back.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(223)]
        public virtual extern void setDialogResult(
                    [In()] int Parameter0);
        
        /// <summary>
        /// The point crosses as a dispatch object and the child comes back wrapped, or null when
        /// the component returns a null pointer.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(224)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object getChildAtPoint(
                    [In()] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        
        /// <summary>
        /// Returns the children as a VARIANT; an array arrives as object[] with each element
        /// wrapped, and an empty VARIANT arrives as null.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(225)]
        [return: MarshalAs(UnmanagedType.Struct)]
        public virtual extern object getMDIChildren();
        
        /// <summary>
        /// Returns a Boolean query result and takes nothing.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(226)]
        public virtual extern bool getDesignMode();
        
        /// <summary>
        /// The candidate crosses as an IDispatch pointer, and the Boolean result is the component's
        /// answer.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(228)]
        public virtual extern bool contains(
                    [In()] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        
        /// <summary>
        /// Read side of setKeyPreview.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [TypeLibFunc(((short)(64)))]
        [DispId(229)]
        public virtual extern bool getKeyPreview();
        
        /// <summary>
        /// Returns the owned list as a VARIANT, so an array arrives as object[] and an empty
        /// VARIANT as null.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(230)]
        [return: MarshalAs(UnmanagedType.Struct)]
        public virtual extern object getOwnedForms();
        
        /// <summary>
        /// Converts a point passed as a dispatch object into a new dispatch object; pointToClient
        /// is the reverse by name.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(231)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object pointToScreen(
                    [In()] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        
        /// <summary>
        /// The Optional in-out VARIANT lets the call be made with Type.Missing; the result is
        /// returned boxed as a VARIANT.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(232)]
        [return: MarshalAs(UnmanagedType.Struct)]
        public virtual extern object performLayout(
                    [In()] [Out()] [Optional()] [MarshalAs(UnmanagedType.Struct)] ref object Parameter0);
        
        /// <summary>
        /// Converts a rectangle passed as a dispatch object into a new one; rectToClient is the
        /// reverse by name.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(233)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object rectToScreen(
                    [In()] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        
        /// <summary>
        /// Returns a wrapped dispatch object, or null for a null pointer.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(234)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object getPalette();
        
        /// <summary>
        /// Returns a Boolean query result; createControl is the member that performs creation by
        /// name.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(235)]
        public virtual extern bool getCreated();
        
        /// <summary>
        /// Returns a wrapped dispatch object, or null for a null pointer.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(236)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object getContainer();
        
        /// <summary>
        /// The site crosses as an IDispatch pointer, and getComponentSite reads it back as a new
        /// wrapper.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(237)]
        public virtual extern void setComponentSite(
                    [In()] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        
        /// <summary>
        /// Read side of setAutoScale.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(238)]
        [TypeLibFunc(((short)(64)))]
        public virtual extern bool getAutoScale();
        
        /// <summary>
        /// Read side of setBrush.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(239)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object getBrush();
        
        /// <summary>
        /// Left and top go over as two ints in that order; getLeft and getTop read them back one at
        /// a time.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(240)]
        public virtual extern void setLocation(
                    [In()] int Parameter0, 
                    [In()] int Parameter1);
        
        /// <summary>
        /// Returns a wrapped dispatch object; it is a different member from the managed GetType.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(241)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object getClass();
        
        /// <summary>
        /// Returns a Boolean query result; showDialog is the member that starts a modal display by
        /// name.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(242)]
        public virtual extern bool getModal();
        
        /// <summary>
        /// Read side of setTopLevel.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(243)]
        public virtual extern bool getTopLevel();
        
        /// <summary>
        /// Read side of setOwner.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(244)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object getOwner();
        
        /// <summary>
        /// Returns the right coordinate as an int, read from the same bounds as getLeft and
        /// getWidth.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(245)]
        public virtual extern int getRight();
        
        /// <summary>
        /// Returns a Boolean query result; resetFont acts on the same font state by name.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(246)]
        [TypeLibFunc(((short)(64)))]
        public virtual extern bool shouldPersistFont();
        
        /// <summary>
        /// Read side of setWidth and setSize.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(247)]
        public virtual extern int getWidth();
        
        /// <summary>
        /// Writes a Boolean that getTopMost reads back.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(248)]
        [TypeLibFunc(((short)(64)))]
        public virtual extern void setTopMost(
                    [In()] bool Parameter0);
        
        /// <summary>
        /// The icon crosses as an IDispatch pointer, and getIcon returns it wrapped again.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(249)]
        [TypeLibFunc(((short)(64)))]
        public virtual extern void setIcon(
                    [In()] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        
        /// <summary>
        /// Writes the left coordinate as an int; setLocation sets it together with top.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(250)]
        public virtual extern void setLeft(
                    [In()] int Parameter0);
        
        /// <summary>
        /// The menu crosses as an IDispatch pointer, and getMenu reads it back.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(251)]
        [TypeLibFunc(((short)(64)))]
        public virtual extern void setMenu(
                    [In()] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        
        /// <summary>
        /// The name crosses as a BSTR, and getName reads it back as a managed string.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(252)]
        public virtual extern void setName(
                    [In()] [MarshalAs(UnmanagedType.BStr)] string Parameter0);
        
        /// <summary>
        /// Width and height go over as two ints in that order, so swapping the arguments compiles
        /// but sets the wrong dimensions.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(253)]
        public virtual extern void setSize(
                    [In()] int Parameter0, 
                    [In()] int Parameter1);
        
        /// <summary>
        /// Counterpart of add, taking the same IDispatch argument form; passing an object the
        /// component never received is handled by the component, not by this wrapper.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(254)]
        public virtual extern void remove(
                    [In()] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        
        /// <summary>
        /// Read side of setMinimizeBox.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(255)]
        [TypeLibFunc(((short)(64)))]
        public virtual extern bool getMinimizeBox();
        
        /// <summary>
        /// Takes nothing and returns nothing, like notify.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(256)]
        public virtual extern void notifyAll();
        
        /// <summary>
        /// Takes nothing and returns nothing; it only signals the component.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(257)]
        public virtual extern void componentChanged();
        
        /// <summary>
        /// Takes the controls as a single VARIANT by value; an object[] becomes a SAFEARRAY of
        /// VARIANTs, and nothing is copied back to the caller.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(258)]
        public virtual extern void setNewControls(
                    [In()] [MarshalAs(UnmanagedType.Struct)] object Parameter0);
        
        /// <summary>
        /// Returns nothing; use focus or canSelect when the caller needs a Boolean answer.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(259)]
        public virtual extern void select();
        
        /// <summary>
        /// Writes the top coordinate as an int; setLocation sets it together with left.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(260)]
        public virtual extern void setTop(
                    [In()] int Parameter0);
        
        /// <summary>
        /// Returns a Boolean query result; invoke and invokeAsync are the members that pass work to
        /// the component by name.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(261)]
        public virtual extern bool getInvokeRequired();
        
        /// <summary>
        /// Writes a Boolean that getTopLevel reads back.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(262)]
        public virtual extern void setTopLevel(
                    [In()] bool Parameter0);
        
        /// <summary>
        /// Writes the height as an int; setSize sets it together with width.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(263)]
        public virtual extern void setHeight(
                    [In()] int Parameter0);
        
        /// <summary>
        /// The Optional in-out VARIANT can be passed as Type.Missing. The VARIANT result is boxed,
        /// so callers unbox it to whatever type the component returns.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(264)]
        [return: MarshalAs(UnmanagedType.Struct)]
        public virtual extern object showDialog(
                    [In()] [Out()] [Optional()] [MarshalAs(UnmanagedType.Struct)] ref object Parameter0);
        
        /// <summary>
        /// The layout kind travels as an int whose meaning is defined by the component.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(265)]
        public virtual extern void layoutMDI(
                    [In()] int Parameter0);
        
        /// <summary>
        /// Read side of setMaximizeBox.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [TypeLibFunc(((short)(64)))]
        [DispId(266)]
        public virtual extern bool getMaximizeBox();
        
        /// <summary>
        /// Counterpart of addOnCreateHandle, taking the same dispatch argument form.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(267)]
        public virtual extern void removeOnCreateHandle(
                    [In()] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        
        /// <summary>
        /// Writes a Boolean that getMinimizeBox reads back.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(268)]
        [TypeLibFunc(((short)(64)))]
        public virtual extern void setMinimizeBox(
                    [In()] bool Parameter0);
        
        /// <summary>
        /// Takes nothing and returns nothing; invalidate is the member that takes an area.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(269)]
        public virtual extern void update();
        
        /// <summary>
        /// Writes a Boolean that getAutoScroll reads back.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [TypeLibFunc(((short)(64)))]
        [DispId(270)]
        public virtual extern void setAutoScroll(
                    [In()] bool Parameter0);
        
        /// <summary>
        /// Counterpart of addOnDispose, taking the same dispatch argument form.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(271)]
        public virtual extern void removeOnDispose(
                    [In()] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        
        /// <summary>
        /// Returns the count as an int; valid indexes for getControl would be expected from 0 up to
        /// one less than this count, so a count of 3 gives indexes 0, 1 and 2.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(272)]
        public virtual extern int getControlCount();
        
        /// <summary>
        /// Read side of setComponentSite.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(273)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object getComponentSite();
        
        /// <summary>
        /// Read side of setControlIndex.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(274)]
        public virtual extern int getControlIndex();
        
        /// <summary>
        /// The button crosses as an IDispatch pointer, and getCancelButton reads it back.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [TypeLibFunc(((short)(64)))]
        [DispId(275)]
        public virtual extern void setCancelButton(
                    [In()] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        
        /// <summary>
        /// Returns the location as a dispatch object, whereas setDesktopLocation takes VARIANTs.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(276)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object getDesktopLocation();
        
        /// <summary>
        /// The button crosses as an IDispatch pointer, and getAcceptButton reads it back.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(277)]
        [TypeLibFunc(((short)(64)))]
        public virtual extern void setAcceptButton(
                    [In()] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        
        /// <summary>
        /// Takes nothing; shouldPersistFont reports on the same font state by name.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [TypeLibFunc(((short)(64)))]
        [DispId(278)]
        public virtual extern void resetFont();
        
        /// <summary>
        /// Writes a Boolean that getMaximizeBox reads back.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(279)]
        [TypeLibFunc(((short)(64)))]
        public virtual extern void setMaximizeBox(
                    [In()] bool Parameter0);
        
        /// <summary>
        /// Writes the start position as an int that getStartPosition returns unchanged.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [TypeLibFunc(((short)(64)))]
        [DispId(280)]
        public virtual extern void setStartPosition(
                    [In()] int Parameter0);
        
        /// <summary>
        /// Read side of setTopMost.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(281)]
        [TypeLibFunc(((short)(64)))]
        public virtual extern bool getTopMost();
        
        /// <summary>
        /// Writes a Boolean that getHelpButton reads back.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(282)]
        [TypeLibFunc(((short)(64)))]
        public virtual extern void setHelpButton(
                    [In()] bool Parameter0);
        
        /// <summary>
        /// Returns a Boolean that callers can check before calling focus.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(283)]
        public virtual extern bool canFocus();
        
        /// <summary>
        /// The position crosses as an IDispatch pointer, and getAutoScrollPosition returns it as a
        /// new wrapper.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [TypeLibFunc(((short)(64)))]
        [DispId(284)]
        public virtual extern void setAutoScrollPosition(
                    [In()] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        
        /// <summary>
        /// Takes nothing; shouldPersistBackColor reports on the same color state by name.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(285)]
        [TypeLibFunc(((short)(64)))]
        public virtual extern void resetBackColor();
        
        /// <summary>
        /// Read side of setPaletteMode, in the same int form.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(286)]
        [TypeLibFunc(((short)(64)))]
        public virtual extern int getPaletteMode();
        
        /// <summary>
        /// Returns a Boolean query result, which can be read while a dispose call is under way.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(287)]
        public virtual extern bool getDisposing();
        
        /// <summary>
        /// Takes nothing and returns nothing. It acts on the component, while the runtime-callable
        /// wrapper's COM reference remains until it is released with Marshal.ReleaseComObject or
        /// finalized.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(288)]
        public virtual extern void dispose();
        
        /// <summary>
        /// Registers a dispatch object, and removeOnDispose undoes it with the same argument form.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(289)]
        public virtual extern void addOnDispose(
                    [In()] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        
        /// <summary>
        /// Takes nothing and returns nothing; getCreated and getHandleCreated are the Boolean
        /// queries that relate to it by name.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(290)]
        public virtual extern void createControl();
        
        /// <summary>
        /// Read side of setAutoScroll.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(291)]
        [TypeLibFunc(((short)(64)))]
        public virtual extern bool getAutoScroll();
        
        /// <summary>
        /// Writes the capture flag that getCapture reads back.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(292)]
        public virtual extern void setCapture(
                    [In()] bool Parameter0);
        
        /// <summary>
        /// Counterpart of addOnDestroyHandle, taking the same dispatch argument form.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(293)]
        public virtual extern void removeOnDestroyHandle(
                    [In()] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        
        /// <summary>
        /// Takes nothing and returns nothing; sendToBack is the reverse call by name.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(294)]
        public virtual extern void bringToFront();

        // The events of _AnywhereBoxEvents, advised through _AnywhereBoxEvents_EventProvider.
        public virtual extern event _AnywhereBoxEvents_clickEventHandler click;
        public virtual extern event _AnywhereBoxEvents_helpEventHandler help;
        public virtual extern event _AnywhereBoxEvents_moveEventHandler move;
        public virtual extern event _AnywhereBoxEvents_keyUpEventHandler keyUp;
        public virtual extern event _AnywhereBoxEvents_paintEventHandler paint;
        public virtual extern event _AnywhereBoxEvents_RequestApplyEventHandler RequestApply;
        public virtual extern event _AnywhereBoxEvents_keyDownEventHandler keyDown;
        public virtual extern event _AnywhereBoxEvents_doubleClickEventHandler doubleClick;
        public virtual extern event _AnywhereBoxEvents_layoutEventHandler layout;
        public virtual extern event _AnywhereBoxEvents_mouseDownEventHandler mouseDown;
        public virtual extern event _AnywhereBoxEvents_mouseMoveEventHandler mouseMove;
        public virtual extern event _AnywhereBoxEvents_keyPressEventHandler keyPress;
        public virtual extern event _AnywhereBoxEvents_resizeEventHandler resize;
        public virtual extern event _AnywhereBoxEvents_mouseEnterEventHandler mouseEnter;
        public virtual extern event _AnywhereBoxEvents_mouseLeaveEventHandler mouseLeave;
        public virtual extern event _AnywhereBoxEvents_mouseWheelEventHandler mouseWheel;
        public virtual extern event _AnywhereBoxEvents_mouseUpEventHandler mouseUp;
    }
}
