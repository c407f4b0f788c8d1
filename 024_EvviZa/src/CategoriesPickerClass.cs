/*
 * Declares the managed class through which .NET code creates and calls the COM picker object
 * identified by the Guid. Every method is extern with InternalCall, so none has a managed body:
 * the runtime forwards each call to the COM object and marshals arguments and results both ways.
 * Objects cross as IDispatch pointers or as VARIANTs, strings as BSTRs, and the rest as plain ints
 * and bools. Results therefore arrive as runtime-wrapped objects or boxed values, which callers
 * cast or reach late-bound. The class has no fields, so any state, such as the connection string
 * or query, lives in the COM object, and calls reach it in the order the caller makes them.
 */
namespace EvviZa
{
    using System;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    /// <summary>
    /// ClassInterface None keeps the runtime from generating a class interface, so COM sees only
    /// the interfaces listed after the colon. ComSourceInterfaces names _CategoriesPickerEvents as
    /// the outgoing event interface. In that attribute's string form each name ends with a null
    /// character and the list ends with one more, which is why the single name here is followed by
    /// two. FControl flags the class as a control in the type library.
    /// </summary>
    [ComImport, Guid("4F821C4D-C8A2-4173-A3CB-6C7E75F5B421"), TypeLibType(TypeLibTypeFlags.FCanCreate | TypeLibTypeFlags.FControl), ClassInterface(ClassInterfaceType.None), ComSourceInterfaces("EvviZa._CategoriesPickerEvents\0\0")]
    public class CategoriesPickerClass : _CategoriesPicker, CategoriesPicker, _CategoriesPickerEvents_Event
    {
        /// <summary>
        /// Each DispId is the number sent with IDispatch::Invoke when this member is called
        /// late-bound. The argument goes as an IDispatch pointer, so it must be a COM object or a
        /// COM-visible managed object; null crosses as a null pointer.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(100)]
        public virtual extern void add([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        /// <summary>
        /// Takes and returns nothing; as with every member here, the call has no managed body and
        /// goes straight to the COM object.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(102)]
        public virtual extern void hide();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(103)]
        public virtual extern void show();
        /// <summary>
        /// Both VARIANT arguments are optional and passed by reference in both directions. A caller
        /// may leave them out, and C# then sends Type.Missing, or it may pass values that the
        /// object can overwrite before the call returns. The result is a third VARIANT, handed back
        /// boxed as object.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(105)]
        [return: MarshalAs(UnmanagedType.Struct)]
        public virtual extern object wait([Optional, In, Out, MarshalAs(UnmanagedType.Struct)] ref object Parameter0, [Optional, In, Out, MarshalAs(UnmanagedType.Struct)] ref object Parameter1);
        /// <summary>
        /// Three 32-bit ints go by value and one int comes back; the class does no checking, so
        /// every value reaches the object exactly as given.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(106)]
        public virtual extern int sendMessage([In] int Parameter0, [In] int Parameter1, [In] int Parameter2);
        /// <summary>
        /// Each call asks the object again, because the class has no field in which an earlier
        /// answer could be kept.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(107)]
        public virtual extern bool getRecreatingHandle();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(108)]
        public virtual extern bool getIsMDIChild();
        /// <summary>
        /// FHidden hides this member in the type library, which keeps it out of object browsers but
        /// does not stop code from calling it.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(109), TypeLibFunc(TypeLibFuncFlags.FHidden)]
        public virtual extern bool getHelpButton();
        /// <summary>
        /// The mode is a bare int with no range check here; getPaletteMode returns the same form,
        /// so a value read there can be written back unchanged.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(110), TypeLibFunc(TypeLibFuncFlags.FHidden)]
        public virtual extern void setPaletteMode([In] int Parameter0);
        /// <summary>
        /// The parent crosses as an IDispatch pointer, the same form setMDIParent and setOwner use
        /// for their arguments.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(112)]
        public virtual extern void setParent([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(113), TypeLibFunc(TypeLibFuncFlags.FHidden)]
        public virtual extern void resetForeColor();
        /// <summary>
        /// Returns nothing, so any outcome has to be read afterwards through other members, such as
        /// the int from getDialogResult.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(114)]
        public virtual extern void close();
        /// <summary>
        /// The bool is the object's own answer to the request; no managed logic shapes it.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(115)]
        public virtual extern bool focus();
        /// <summary>
        /// The result is an IDispatch pointer that the runtime wraps. No managed type is declared
        /// for it, so its members are reached late-bound, through dynamic or reflection.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(116)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object createWindowGraphics();
        /// <summary>
        /// Returns the setting as a bare int, in the same form that setStartPosition takes.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(117), TypeLibFunc(TypeLibFuncFlags.FHidden)]
        public virtual extern int getStartPosition();
        /// <summary>
        /// The first VARIANT is required and the second optional. Both go in and out by reference,
        /// so the object may write into either, and a third VARIANT carries the result.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(118)]
        [return: MarshalAs(UnmanagedType.Struct)]
        public virtual extern object scale([In, Out, MarshalAs(UnmanagedType.Struct)] ref object Parameter0, [Optional, In, Out, MarshalAs(UnmanagedType.Struct)] ref object Parameter1);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(119)]
        public virtual extern void setMDIParent([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        /// <summary>
        /// The edge comes from the object as a 32-bit int; nothing here derives it from getTop and
        /// getHeight, so the two routes are not cross-checked.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(120)]
        public virtual extern int getBottom();
        /// <summary>
        /// The bounds arrive as a wrapped IDispatch object rather than a managed rectangle, so
        /// their fields are read late-bound.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(121)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object getBounds();
        /// <summary>
        /// Hidden like the other palette members; the source object goes as an IDispatch pointer,
        /// and getPaletteSource returns one in the same form.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(122), TypeLibFunc(TypeLibFuncFlags.FHidden)]
        public virtual extern void setPaletteSource([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        /// <summary>
        /// Its name pairs it with suspendLayout, but the class keeps no suspend count, so the
        /// object alone decides how nested pairs behave.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(123)]
        public virtual extern void resumeLayout();
        /// <summary>
        /// Asks the object for an int through its own COM method. C# names are case-sensitive, so
        /// this is not the managed GetHashCode, which the class does not override.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(124)]
        public virtual extern int hashCode();
        /// <summary>
        /// The handler goes as IDispatch, and removeOnCreateHandle takes the same kind of argument,
        /// so keep the reference that was added in order to remove it later.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(125)]
        public virtual extern void addOnCreateHandle([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(126)]
        public virtual extern void setRegion([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(127)]
        public virtual extern void notifyPaletteChange();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(128), TypeLibFunc(TypeLibFuncFlags.FHidden)]
        public virtual extern void setControlBox([In] bool Parameter0);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(130)]
        public virtual extern bool canSelect();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(131)]
        public virtual extern bool getCapture();
        /// <summary>
        /// Returns a VARIANT rather than an IDispatch pointer, so the caller receives a boxed value
        /// of whatever type the object chose and should check it before casting.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(132)]
        [return: MarshalAs(UnmanagedType.Struct)]
        public virtual extern object getControls();
        /// <summary>
        /// The point goes in and comes back as IDispatch objects; the conversion happens inside the
        /// COM object, not here.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(133)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object pointToClient([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        /// <summary>
        /// Unlike setSize, which takes two ints, this takes in-out VARIANTs by reference, with the
        /// second optional. Values are boxed on the way in and may be replaced by the object.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(134)]
        [return: MarshalAs(UnmanagedType.Struct)]
        public virtual extern object setClientSize([In, Out, MarshalAs(UnmanagedType.Struct)] ref object Parameter0, [Optional, In, Out, MarshalAs(UnmanagedType.Struct)] ref object Parameter1);
        /// <summary>
        /// Sent as a BSTR: the runtime allocates a COM string for the call, and the managed string
        /// is left as it was. This member and setSqlString both hand data-source text to the
        /// object. Neither has a getter declared here, so the values cannot be read back through
        /// this class.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(135)]
        public virtual extern void setConnectionString([In, MarshalAs(UnmanagedType.BStr)] string Parameter0);
        /// <summary>
        /// Returns the int the object holds; setDialogResult writes the same form, so a value read
        /// here can be passed there unchanged.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(136)]
        public virtual extern int getDialogResult();
        /// <summary>
        /// Both rectangle values are IDispatch objects; as in pointToClient, the mapping is done by
        /// the object.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(137)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object rectToClient([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(138)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object getMDIClient();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(139)]
        public virtual extern bool getFocused();
        /// <summary>
        /// The brush goes by IDispatch pointer, and getBrush returns one in that same form.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(140)]
        public virtual extern void setBrush([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        /// <summary>
        /// Takes the control in the same IDispatch form that getActiveControl returns, so a value
        /// read there can be passed back.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(141)]
        public virtual extern void setActiveControl([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(142), TypeLibFunc(TypeLibFuncFlags.FHidden)]
        public virtual extern void setIsMDIContainer([In] bool Parameter0);
        /// <summary>
        /// The start control goes as IDispatch, followed by four bools passed purely by position.
        /// Swapping two of them still compiles, so their order must match what the object expects.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(143)]
        public virtual extern bool selectNextControl([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In] bool Parameter1, [In] bool Parameter2, [In] bool Parameter3, [In] bool Parameter4);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(144)]
        public virtual extern void setOwner([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(145), TypeLibFunc(TypeLibFuncFlags.FHidden)]
        public virtual extern bool shouldPersistAutoScrollPosition();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(146)]
        public virtual extern void setWidth([In] int Parameter0);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(147), TypeLibFunc(TypeLibFuncFlags.FHidden)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object getAutoScrollPosition();
        /// <summary>
        /// Returns the form as a wrapped IDispatch object, or null if the object hands back a null
        /// pointer.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(149)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object getParentForm();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(150), TypeLibFunc(TypeLibFuncFlags.FHidden)]
        public virtual extern void setAutoScale([In] bool Parameter0);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(151), TypeLibFunc(TypeLibFuncFlags.FHidden)]
        public virtual extern bool getControlBox();
        /// <summary>
        /// Takes a VARIANT by value, unlike the ref VARIANTs elsewhere in the class, so the object
        /// cannot write back into the caller's variable.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(152)]
        public virtual extern void setControls([In, MarshalAs(UnmanagedType.Struct)] object Parameter0);
        /// <summary>
        /// The query text goes as a BSTR, the same as setConnectionString, and this class passes it
        /// on without any processing.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(153)]
        public virtual extern void setSqlString([In, MarshalAs(UnmanagedType.BStr)] string Parameter0);
        /// <summary>
        /// Its single in-out VARIANT is required, so it cannot be omitted the way the optional ones
        /// elsewhere can, and the object may replace its value.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(154)]
        [return: MarshalAs(UnmanagedType.Struct)]
        public virtual extern object setAutoScaleBaseSize([In, Out, MarshalAs(UnmanagedType.Struct)] ref object Parameter0);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(155)]
        [return: MarshalAs(UnmanagedType.Struct)]
        public virtual extern object setAutoScrollMargin([In, Out, MarshalAs(UnmanagedType.Struct)] ref object Parameter0, [Optional, In, Out, MarshalAs(UnmanagedType.Struct)] ref object Parameter1);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(156)]
        public virtual extern bool getHandleCreated();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(157), TypeLibFunc(TypeLibFuncFlags.FHidden)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object getPaletteSource();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(158)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object getClientRect();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(159), TypeLibFunc(TypeLibFuncFlags.FHidden)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object getClientSize();
        /// <summary>
        /// Four in-out VARIANTs, of which only the first is required, so a caller can pass from one
        /// to four values; each one left out reaches the object as Type.Missing.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(160)]
        [return: MarshalAs(UnmanagedType.Struct)]
        public virtual extern object setDesktopBounds([In, Out, MarshalAs(UnmanagedType.Struct)] ref object Parameter0, [Optional, In, Out, MarshalAs(UnmanagedType.Struct)] ref object Parameter1, [Optional, In, Out, MarshalAs(UnmanagedType.Struct)] ref object Parameter2, [Optional, In, Out, MarshalAs(UnmanagedType.Struct)] ref object Parameter3);
        /// <summary>
        /// The handle comes back as a 32-bit int, in exactly the form the object supplies.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(161)]
        public virtual extern int getHandle();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(163)]
        public virtual extern int getHeight();
        /// <summary>
        /// Its one argument is optional and in-out, so it can be called with none. The result is a
        /// VARIANT, whereas createWindowGraphics returns an IDispatch pointer.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(164)]
        [return: MarshalAs(UnmanagedType.Struct)]
        public virtual extern object createGraphics([Optional, In, Out, MarshalAs(UnmanagedType.Struct)] ref object Parameter0);
        /// <summary>
        /// The message goes as IDispatch, and the bool result is whatever the object reports for
        /// it.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(165)]
        public virtual extern bool preProcessMessage([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(166)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object getTopLevelControl();
        /// <summary>
        /// This is the COM object's own toString, its BSTR converted to a managed string on return.
        /// It is unrelated to Object.ToString, which the class does not override.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(167)]
        [return: MarshalAs(UnmanagedType.BStr)]
        public virtual extern string toString();
        /// <summary>
        /// The index is a plain int that this class does not range-check; getControlIndex reads it
        /// back.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(168)]
        public virtual extern void setControlIndex([In] int Parameter0);
        /// <summary>
        /// Takes one required and one optional VARIANT, both passed by reference in and out, and
        /// returns a boxed VARIANT result that the caller casts or inspects.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(169)]
        [return: MarshalAs(UnmanagedType.Struct)]
        public virtual extern object invokeAsync([In, Out, MarshalAs(UnmanagedType.Struct)] ref object Parameter0, [Optional, In, Out, MarshalAs(UnmanagedType.Struct)] ref object Parameter1);
        /// <summary>
        /// Compares through the object's own equals method, with the other object passed as
        /// IDispatch; it is separate from the managed Equals, which the class does not override.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(170)]
        public virtual extern bool equals([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(171)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object getMergedMenu();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(172)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object getActiveControl();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(173)]
        public virtual extern bool getAcceptsChildren();
        /// <summary>
        /// The other object goes as IDispatch, and the bool answer comes from the object.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(174)]
        public virtual extern bool getChildOf([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        /// <summary>
        /// Hidden int getter whose value setBorderStyle accepts in the same form.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(175), TypeLibFunc(TypeLibFuncFlags.FHidden)]
        public virtual extern int getBorderStyle();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(176)]
        public virtual extern int getTop();
        /// <summary>
        /// Both the request and the reply are IDispatch objects. A null pointer from the object
        /// arrives as null, so check the reply before using it late-bound.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(177)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object getService([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(178)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object getForm();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(179), TypeLibFunc(TypeLibFuncFlags.FHidden)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object getIcon();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(180)]
        public virtual extern int getLeft();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(181), TypeLibFunc(TypeLibFuncFlags.FHidden)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object getMenu();
        /// <summary>
        /// The name returns as a BSTR turned into a managed string; setName sends one back the
        /// other way.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(182)]
        [return: MarshalAs(UnmanagedType.BStr)]
        public virtual extern string getName();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(183), TypeLibFunc(TypeLibFuncFlags.FHidden)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object getCancelButton();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(184), TypeLibFunc(TypeLibFuncFlags.FHidden)]
        public virtual extern void setShowInTaskbar([In] bool Parameter0);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(185), TypeLibFunc(TypeLibFuncFlags.FHidden)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object getAcceptButton();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(186)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object getDesktopBounds();
        /// <summary>
        /// Hidden int getter; setWindowState takes the same int form, so a value read here can be
        /// restored later.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(188), TypeLibFunc(TypeLibFuncFlags.FHidden)]
        public virtual extern int getWindowState();
        /// <summary>
        /// Comes back as a VARIANT, so the list is a boxed value rather than a typed collection.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(189)]
        [return: MarshalAs(UnmanagedType.Struct)]
        public virtual extern object getTabList();
        /// <summary>
        /// The single argument is optional; when none is given, C# sends Type.Missing in its place.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(191)]
        [return: MarshalAs(UnmanagedType.Struct)]
        public virtual extern object invalidate([Optional, In, Out, MarshalAs(UnmanagedType.Struct)] ref object Parameter0);
        /// <summary>
        /// Takes the key as a BSTR and returns the result as a wrapped IDispatch object.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(192)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object getResource([In, MarshalAs(UnmanagedType.BStr)] string Parameter0);
        /// <summary>
        /// Same shape as invokeAsync: one required and one optional in-out VARIANT, plus a VARIANT
        /// result. The runtime converts each of them to and from VARIANT around the call.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(193)]
        [return: MarshalAs(UnmanagedType.Struct)]
        public virtual extern object invoke([In, Out, MarshalAs(UnmanagedType.Struct)] ref object Parameter0, [Optional, In, Out, MarshalAs(UnmanagedType.Struct)] ref object Parameter1);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(194), TypeLibFunc(TypeLibFuncFlags.FHidden)]
        public virtual extern void setBorderStyle([In] int Parameter0);
        /// <summary>
        /// Takes a control as IDispatch and one bool by position, and returns another control as
        /// IDispatch, wrapped for late-bound use.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(195)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object getNextControl([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In] bool Parameter1);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(196)]
        public virtual extern bool checkCloseDialog();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(197)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object getActiveMDIChild();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(198), TypeLibFunc(TypeLibFuncFlags.FHidden)]
        public virtual extern bool getIsMDIContainer();
        /// <summary>
        /// Counterpart of addOwnedForm; both pass the form as an IDispatch pointer.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(199)]
        public virtual extern void removeOwnedForm([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(200)]
        public virtual extern void sendToBack();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(201)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object getParent();
        /// <summary>
        /// Hidden setter that takes the same int form getWindowState returns.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(202), TypeLibFunc(TypeLibFuncFlags.FHidden)]
        public virtual extern void setWindowState([In] int Parameter0);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(203), TypeLibFunc(TypeLibFuncFlags.FHidden)]
        public virtual extern void setKeyPreview([In] bool Parameter0);
        /// <summary>
        /// The first in-out VARIANT is required and the second optional, the same pattern as
        /// setClientSize and scale.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(204)]
        [return: MarshalAs(UnmanagedType.Struct)]
        public virtual extern object setDesktopLocation([In, Out, MarshalAs(UnmanagedType.Struct)] ref object Parameter0, [Optional, In, Out, MarshalAs(UnmanagedType.Struct)] ref object Parameter1);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(205), TypeLibFunc(TypeLibFuncFlags.FHidden)]
        public virtual extern bool shouldPersistBackColor();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(206)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object getDisplayRect();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(207), TypeLibFunc(TypeLibFuncFlags.FHidden)]
        public virtual extern bool shouldPersistForeColor();
        /// <summary>
        /// Takes the data as IDispatch and an int by value, and returns the object's int.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(208)]
        public virtual extern int doDragDrop([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In] int Parameter1);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(209), TypeLibFunc(TypeLibFuncFlags.FHidden)]
        public virtual extern bool getShowInTaskbar();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(210)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object getMDIParent();
        /// <summary>
        /// The handler goes as IDispatch, and removeOnDestroyHandle takes the same reference to
        /// undo the registration.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(211)]
        public virtual extern void addOnDestroyHandle([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(212)]
        public virtual extern void suspendLayout();
        /// <summary>
        /// Looks up a child by int position and returns it wrapped as IDispatch. This class checks
        /// no bounds, so every index reaches the object; getControlCount reports how many children
        /// there are.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(213)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object getControl([In] int Parameter0);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(214)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object getRegion();
        /// <summary>
        /// Same four-VARIANT shape as setDesktopBounds: only the first is required, so a call with
        /// one argument compiles and the other three go as Type.Missing.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(215)]
        [return: MarshalAs(UnmanagedType.Struct)]
        public virtual extern object setBounds([In, Out, MarshalAs(UnmanagedType.Struct)] ref object Parameter0, [Optional, In, Out, MarshalAs(UnmanagedType.Struct)] ref object Parameter1, [Optional, In, Out, MarshalAs(UnmanagedType.Struct)] ref object Parameter2, [Optional, In, Out, MarshalAs(UnmanagedType.Struct)] ref object Parameter3);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(216)]
        public virtual extern void addOwnedForm([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(217), TypeLibFunc(TypeLibFuncFlags.FHidden)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object getAutoScaleBaseSize();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(218), TypeLibFunc(TypeLibFuncFlags.FHidden)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object getAutoScrollMargin();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(219)]
        public virtual extern bool getIsMenuBarContainer();
        /// <summary>
        /// Takes and returns nothing; notifyAll, further down, has the same shape with its own
        /// DispId.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(220)]
        public virtual extern void notify();
        /// <summary>
        /// Writes the int to the object; getDialogResult reads it back.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(221)]
        public virtual extern void setDialogResult([In] int Parameter0);
        /// <summary>
        /// The point goes as an IDispatch object, the same form that pointToClient and
        /// pointToScreen return.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(222)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object getChildAtPoint([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        /// <summary>
        /// Returns a VARIANT, so the children arrive as one boxed value to check before casting.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(223)]
        [return: MarshalAs(UnmanagedType.Struct)]
        public virtual extern object getMDIChildren();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(224)]
        public virtual extern bool getDesignMode();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(226)]
        public virtual extern bool contains([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(227), TypeLibFunc(TypeLibFuncFlags.FHidden)]
        public virtual extern bool getKeyPreview();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(228)]
        [return: MarshalAs(UnmanagedType.Struct)]
        public virtual extern object getOwnedForms();
        /// <summary>
        /// The point goes in and comes out as IDispatch objects, as in pointToClient.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(229)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object pointToScreen([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        /// <summary>
        /// Its argument is optional and in-out, and the VARIANT result comes back boxed.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(230)]
        [return: MarshalAs(UnmanagedType.Struct)]
        public virtual extern object performLayout([Optional, In, Out, MarshalAs(UnmanagedType.Struct)] ref object Parameter0);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(231)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object rectToScreen([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(232)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object getPalette();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(233)]
        public virtual extern bool getCreated();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(234)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object getContainer();
        /// <summary>
        /// The site goes as IDispatch, and getComponentSite returns it in the same form.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(235)]
        public virtual extern void setComponentSite([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(236), TypeLibFunc(TypeLibFuncFlags.FHidden)]
        public virtual extern bool getAutoScale();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(237)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object getBrush();
        /// <summary>
        /// The two coordinates are separate ints passed by position. setLocation(10, 20) sends 10
        /// as the first and 20 as the second, and swapping them still compiles.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(238)]
        public virtual extern void setLocation([In] int Parameter0, [In] int Parameter1);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(239)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object getClass();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(240)]
        public virtual extern bool getModal();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(241)]
        public virtual extern bool getTopLevel();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(242)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object getOwner();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(243)]
        public virtual extern int getRight();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(244), TypeLibFunc(TypeLibFuncFlags.FHidden)]
        public virtual extern bool shouldPersistFont();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(245)]
        public virtual extern int getWidth();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(246), TypeLibFunc(TypeLibFuncFlags.FHidden)]
        public virtual extern void setTopMost([In] bool Parameter0);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(247), TypeLibFunc(TypeLibFuncFlags.FHidden)]
        public virtual extern void setIcon([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(248)]
        public virtual extern void setLeft([In] int Parameter0);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(249), TypeLibFunc(TypeLibFuncFlags.FHidden)]
        public virtual extern void setMenu([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        /// <summary>
        /// The name is sent as a BSTR; getName reads it back as a managed string.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(250)]
        public virtual extern void setName([In, MarshalAs(UnmanagedType.BStr)] string Parameter0);
        /// <summary>
        /// Two ints by position, like setLocation. setSize(300, 200) sends 300 first and 200
        /// second, and nothing here rejects zero or negative values.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(251)]
        public virtual extern void setSize([In] int Parameter0, [In] int Parameter1);
        /// <summary>
        /// Counterpart of add; both pass the child as an IDispatch pointer.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(252)]
        public virtual extern void remove([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(253), TypeLibFunc(TypeLibFuncFlags.FHidden)]
        public virtual extern bool getMinimizeBox();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(254)]
        public virtual extern void notifyAll();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(255)]
        public virtual extern void componentChanged();
        /// <summary>
        /// Like setControls, this takes a VARIANT by value, so the caller's variable is never
        /// written back.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(256)]
        public virtual extern void setNewControls([In, MarshalAs(UnmanagedType.Struct)] object Parameter0);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(257)]
        public virtual extern void select();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(258)]
        public virtual extern void setTop([In] int Parameter0);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(259)]
        public virtual extern bool getInvokeRequired();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(260)]
        public virtual extern void setTopLevel([In] bool Parameter0);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(261)]
        public virtual extern void setHeight([In] int Parameter0);
        /// <summary>
        /// Its one argument is optional and in-out, so showDialog() with no argument compiles and
        /// sends Type.Missing; the VARIANT result is returned boxed.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(262)]
        [return: MarshalAs(UnmanagedType.Struct)]
        public virtual extern object showDialog([Optional, In, Out, MarshalAs(UnmanagedType.Struct)] ref object Parameter0);
        /// <summary>
        /// The layout choice is a bare int passed by value, with no check here.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(263)]
        public virtual extern void layoutMDI([In] int Parameter0);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(264), TypeLibFunc(TypeLibFuncFlags.FHidden)]
        public virtual extern bool getMaximizeBox();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(265)]
        public virtual extern void removeOnCreateHandle([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(266), TypeLibFunc(TypeLibFuncFlags.FHidden)]
        public virtual extern void setMinimizeBox([In] bool Parameter0);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(267)]
        public virtual extern void update();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(268), TypeLibFunc(TypeLibFuncFlags.FHidden)]
        public virtual extern void setAutoScroll([In] bool Parameter0);
        /// <summary>
        /// Counterpart of addOnDispose; pass the same IDispatch reference that was added.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(269)]
        public virtual extern void removeOnDispose([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        /// <summary>
        /// Returns the count as an int. getControl takes positions as ints, and this class does not
        /// check them against the count.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(270)]
        public virtual extern int getControlCount();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(271)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object getComponentSite();
        /// <summary>
        /// Reads back the int written by setControlIndex.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(272)]
        public virtual extern int getControlIndex();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(273), TypeLibFunc(TypeLibFuncFlags.FHidden)]
        public virtual extern void setCancelButton([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        /// <summary>
        /// Returns the location as an IDispatch object, whereas setDesktopLocation takes in-out
        /// VARIANTs.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(274)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object getDesktopLocation();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(275), TypeLibFunc(TypeLibFuncFlags.FHidden)]
        public virtual extern void setAcceptButton([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(276), TypeLibFunc(TypeLibFuncFlags.FHidden)]
        public virtual extern void resetFont();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(277), TypeLibFunc(TypeLibFuncFlags.FHidden)]
        public virtual extern void setMaximizeBox([In] bool Parameter0);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(278), TypeLibFunc(TypeLibFuncFlags.FHidden)]
        public virtual extern void setStartPosition([In] int Parameter0);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(279), TypeLibFunc(TypeLibFuncFlags.FHidden)]
        public virtual extern bool getTopMost();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(280), TypeLibFunc(TypeLibFuncFlags.FHidden)]
        public virtual extern void setHelpButton([In] bool Parameter0);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(281)]
        public virtual extern bool canFocus();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(282), TypeLibFunc(TypeLibFuncFlags.FHidden)]
        public virtual extern void setAutoScrollPosition([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(283), TypeLibFunc(TypeLibFuncFlags.FHidden)]
        public virtual extern void resetBackColor();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(284), TypeLibFunc(TypeLibFuncFlags.FHidden)]
        public virtual extern int getPaletteMode();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(285)]
        public virtual extern bool getDisposing();
        /// <summary>
        /// Calls the object's own dispose method; releasing the runtime wrapper itself is a
        /// separate step, such as Marshal.ReleaseComObject.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(286)]
        public virtual extern void dispose();
        /// <summary>
        /// Registers a handler as IDispatch; removeOnDispose takes the same reference to undo it.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(287)]
        public virtual extern void addOnDispose([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(288)]
        public virtual extern void createControl();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(289), TypeLibFunc(TypeLibFuncFlags.FHidden)]
        public virtual extern bool getAutoScroll();
        /// <summary>
        /// Sets the flag as a bool passed by value; getCapture reads the object's current value.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(290)]
        public virtual extern void setCapture([In] bool Parameter0);
        /// <summary>
        /// Counterpart of addOnDestroyHandle; pass the same IDispatch reference that was added.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(291)]
        public virtual extern void removeOnDestroyHandle([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        /// <summary>
        /// Takes and returns nothing, the counterpart of sendToBack.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(292)]
        public virtual extern void bringToFront();

        // The events of _CategoriesPickerEvents, advised through _CategoriesPickerEvents_EventProvider.
        public virtual extern event _CategoriesPickerEvents_clickEventHandler click;
        public virtual extern event _CategoriesPickerEvents_helpEventHandler help;
        public virtual extern event _CategoriesPickerEvents_moveEventHandler move;
        public virtual extern event _CategoriesPickerEvents_keyUpEventHandler keyUp;
        public virtual extern event _CategoriesPickerEvents_paintEventHandler paint;
        public virtual extern event _CategoriesPickerEvents_keyDownEventHandler keyDown;
        public virtual extern event _CategoriesPickerEvents_doubleClickEventHandler doubleClick;
        public virtual extern event _CategoriesPickerEvents_layoutEventHandler layout;
        public virtual extern event _CategoriesPickerEvents_mouseDownEventHandler mouseDown;
        public virtual extern event _CategoriesPickerEvents_mouseMoveEventHandler mouseMove;
        public virtual extern event _CategoriesPickerEvents_keyPressEventHandler keyPress;
        public virtual extern event _CategoriesPickerEvents_resizeEventHandler resize;
        public virtual extern event _CategoriesPickerEvents_mouseEnterEventHandler mouseEnter;
        public virtual extern event _CategoriesPickerEvents_mouseLeaveEventHandler mouseLeave;
        public virtual extern event _CategoriesPickerEvents_mouseWheelEventHandler mouseWheel;
        public virtual extern event _CategoriesPickerEvents_mouseUpEventHandler mouseUp;
    }
}
