/*
 * Declares a COM class whose members are all extern stubs. The runtime forwards each call to a
 * native object, so no managed logic or managed state exists here. Constructing the class makes
 * COM create the native component from the class GUID. Each later call is matched to a native
 * member by its DispId. Arguments cross the boundary as IDispatch pointers, VARIANTs, BSTRs, ints
 * and bools, as each MarshalAs attribute or the interop defaults decide. Callers register callback
 * objects through the add and remove members, and native events arrive through the source
 * interface named in ComSourceInterfaces.
 */
namespace EvviZa {
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    /// <summary>
    /// ComImport together with the Guid means that `new IoSigPreviousChoicesClass()` does not
    /// allocate an ordinary managed object. Instead, COM creates the native object with that GUID
    /// as its class ID, and the runtime hands back a runtime callable wrapper around it.
    /// ClassInterfaceType.None stops a class interface from being generated, so members are reached
    /// through the three interfaces listed in the declaration. The TypeLibType flags are bits
    /// joined with |, marking the entry as both creatable and a control. The ComSourceInterfaces
    /// string uses the attribute's null-separated list format, so its trailing null characters must
    /// stay.
    /// </summary>
    [ComImport]
    [TypeLibType(TypeLibTypeFlags.FCanCreate | TypeLibTypeFlags.FControl)]
    [Guid("2c4a9f05-3f35-47ee-a306-0813a4fa6364")]
    [ClassInterface(ClassInterfaceType.None)]
    [ComSourceInterfaces("EvviZa._IoSigPreviousChoicesEvents\0\0")]
    public class IoSigPreviousChoicesClass : _IoSigPreviousChoices, IoSigPreviousChoices, _IoSigPreviousChoicesEvents_Event {
        /// <summary>
        /// Every member follows one pattern: virtual extern plus InternalCall, so the runtime
        /// supplies the body and passes the call to the native object. The DispId must match the
        /// identifier the component publishes for that member, because renumbering would send
        /// late-bound calls to a different member. Here add receives its single argument as an
        /// IDispatch pointer that the runtime builds from the managed object. What the component
        /// then does with that pointer is decided natively.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(100)]
        public virtual extern void add([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        /// <summary>
        /// hide at DispId 102 and show at 103 take nothing and return nothing. A caller can only
        /// observe their effect through later calls, such as the bool getters further down.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(102)]
        public virtual extern void hide();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(103)]
        public virtual extern void show();
        /// <summary>
        /// Both parameters are VARIANTs passed by reference and marked Optional. A C# caller may
        /// leave out either one, and the compiler then fills in Type.Missing, which is marshalled
        /// as a missing-argument VARIANT. Because they are ref, the native side may write new
        /// values back into the caller's variables. For example, `wait()` sends two missing
        /// arguments, and `wait(ref t)` sends t plus one missing argument. The result is a VARIANT
        /// unpacked into whatever managed type its contents map to, so callers must test or cast
        /// it.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(105)]
        [return: MarshalAs(UnmanagedType.Struct)]
        public virtual extern object wait(
            [In][Out][MarshalAs(UnmanagedType.Struct)][Optional]ref object Parameter0, 
            [In][Out][MarshalAs(UnmanagedType.Struct)][Optional]ref object Parameter1);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(106)]
        public virtual extern void getRecordsets();
        /// <summary>
        /// All three arguments and the result are 32-bit ints passed by value. Nothing wider than
        /// Int32 can go through this member, and managed code applies no range check before the
        /// call.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(107)]
        public virtual extern int sendMessage([In]int Parameter0, [In]int Parameter1, [In]int Parameter2);
        /// <summary>
        /// Bool results and arguments have no MarshalAs attribute, so COM interop uses its default
        /// VARIANT_BOOL form. In that form true is -1 and false is 0, and the value is converted to
        /// and from a .NET bool at the boundary.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(108)]
        public virtual extern bool getRecreatingHandle();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(109)]
        public virtual extern bool getIsMDIChild();
        /// <summary>
        /// removeOnCancel is the counterpart of addOnCancel at DispId 178. Managed code keeps no
        /// list of attached objects, so any matching of the object passed here against earlier
        /// registrations happens natively.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(110)]
        public virtual extern void removeOnCancel([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        /// <summary>
        /// FHidden only hides the member from type-library browsers and completion lists. C# code
        /// can still call it like any other member at DispId 111.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        [DispId(111)]
        public virtual extern bool getHelpButton();
        /// <summary>
        /// The mode is a raw int with no enum mapping. Whatever value the caller supplies reaches
        /// the component unchanged.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        [DispId(112)]
        public virtual extern void setPaletteMode([In]int Parameter0);
        /// <summary>
        /// A null argument reaches the component as a null IDispatch pointer. How the component
        /// treats that is decided natively, since no managed guard exists.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(114)]
        public virtual extern void setParent([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        [DispId(115)]
        public virtual extern void resetForeColor();
        /// <summary>
        /// close takes no arguments and returns nothing. Success or failure can therefore only show
        /// through later calls, such as getCreated or getDisposing.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(116)]
        public virtual extern void close();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(117)]
        public virtual extern bool focus();
        /// <summary>
        /// The IDispatch result arrives as an object wrapped by a runtime callable wrapper, usable
        /// late-bound through dynamic or reflection. Its native reference lives as long as that
        /// wrapper does, unless it is released explicitly with Marshal.ReleaseComObject.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(118)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object createWindowGraphics();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        [DispId(119)]
        public virtual extern int getStartPosition();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(120)]
        public virtual extern void loadPage();
        /// <summary>
        /// Unlike wait, the first VARIANT here carries no Optional attribute, so it must always be
        /// supplied; only the second may be left out. C# lets COM calls drop the ref keyword. So
        /// `scale(2)` compiles: the compiler places 2 in a temporary, passes it by reference, and
        /// sends Type.Missing as the second argument.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(121)]
        [return: MarshalAs(UnmanagedType.Struct)]
        public virtual extern object scale(
            [In][Out][MarshalAs(UnmanagedType.Struct)]ref object Parameter0, 
            [In][Out][MarshalAs(UnmanagedType.Struct)][Optional]ref object Parameter1);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(122)]
        public virtual extern void setMDIParent([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        /// <summary>
        /// getBottom returns a plain 32-bit int. It sits alongside getTop, getLeft, getRight,
        /// getWidth and getHeight, which are separate native calls, so reading several of them is
        /// not one atomic snapshot.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(123)]
        public virtual extern int getBottom();
        /// <summary>
        /// getBounds returns an IDispatch wrapper rather than a managed struct. Reading its fields
        /// therefore takes further late-bound calls on that object.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(124)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object getBounds();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        [DispId(125)]
        public virtual extern void setPaletteSource([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        /// <summary>
        /// resumeLayout (126) and suspendLayout (219) are independent native calls. No managed
        /// counter or check ties them together, so keeping them balanced is left to the caller.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(126)]
        public virtual extern void resumeLayout();
        /// <summary>
        /// hashCode, toString and equals are lowercase COM members. Because C# names are
        /// case-sensitive, they neither override nor replace Object.GetHashCode, ToString or
        /// Equals. Calling hashCode goes to the native object, while GetHashCode still runs the
        /// managed wrapper's own version.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(127)]
        public virtual extern int hashCode();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(128)]
        public virtual extern void addOnCreateHandle([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(129)]
        public virtual extern void setRegion([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(130)]
        public virtual extern void notifyPaletteChange();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        [DispId(131)]
        public virtual extern void setControlBox([In]bool Parameter0);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(133)]
        public virtual extern bool canSelect();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(134)]
        public virtual extern bool getCapture();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(135)]
        [return: MarshalAs(UnmanagedType.Struct)]
        public virtual extern object getControls();
        /// <summary>
        /// The point travels as an IDispatch object in both directions. Converting a .NET Point
        /// would first require an object the component accepts through IDispatch.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(136)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object pointToClient([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        /// <summary>
        /// setClientSize follows the same shape as scale: one required by-reference VARIANT and one
        /// optional. Because of the ref, the native side may change either caller variable, and the
        /// result comes back as a separate VARIANT.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(137)]
        [return: MarshalAs(UnmanagedType.Struct)]
        public virtual extern object setClientSize(
            [In][Out][MarshalAs(UnmanagedType.Struct)]ref object Parameter0, 
            [In][Out][MarshalAs(UnmanagedType.Struct)][Optional]ref object Parameter1);
        /// <summary>
        /// The dialog result is a raw int read at DispId 138, paired with setDialogResult at 228.
        /// No managed enum limits which values can be stored or returned.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(138)]
        public virtual extern int getDialogResult();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(139)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object rectToClient([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(140)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object getMDIClient();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(141)]
        public virtual extern bool getFocused();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(142)]
        public virtual extern void setBrush([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(143)]
        public virtual extern void setActiveControl([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        /// <summary>
        /// addOnOk registers an IDispatch object with the native component, paired with removeOnOk
        /// at DispId 180. Keeping a reference to the object in managed code lets the same instance
        /// be passed back later when detaching.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(144)]
        public virtual extern void addOnOk([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        /// <summary>
        /// The choices are handed over as one IDispatch object. The component decides natively what
        /// shape that object must have.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(145)]
        public virtual extern void setChoices([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        [DispId(146)]
        public virtual extern void setIsMDIContainer([In]bool Parameter0);
        /// <summary>
        /// The four bool arguments are unnamed and differ only by position. Swapping two at a call
        /// site still compiles but changes which flag the component receives. Each bool uses the
        /// default VARIANT_BOOL marshalling, and the first argument is an IDispatch object.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(147)]
        public virtual extern bool selectNextControl(
            [In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0, 
            [In]bool Parameter1, 
            [In]bool Parameter2, 
            [In]bool Parameter3, 
            [In]bool Parameter4);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(148)]
        public virtual extern void setOwner([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        [DispId(149)]
        public virtual extern bool shouldPersistAutoScrollPosition();
        /// <summary>
        /// The width is a plain int passed by value, with no lower or upper bound checked before it
        /// reaches the component.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(150)]
        public virtual extern void setWidth([In]int Parameter0);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        [DispId(151)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object getAutoScrollPosition();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(153)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object getParentForm();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        [DispId(154)]
        public virtual extern void setAutoScale([In]bool Parameter0);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        [DispId(155)]
        public virtual extern bool getControlBox();
        /// <summary>
        /// Unlike the ref VARIANT members, this one takes its VARIANT by value. Changes made
        /// natively never flow back to the caller. A managed array passed here is marshalled as a
        /// SAFEARRAY inside the VARIANT.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(156)]
        public virtual extern void setControls([In, MarshalAs(UnmanagedType.Struct)] object Parameter0);
        /// <summary>
        /// This member has only a single by-reference VARIANT, and it is not Optional. Every call
        /// must therefore supply a value, and that variable may be overwritten on return.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(157)]
        [return: MarshalAs(UnmanagedType.Struct)]
        public virtual extern object setAutoScaleBaseSize([In][Out][MarshalAs(UnmanagedType.Struct)]ref object Parameter0);
        /// <summary>
        /// setAutoScrollMargin has the same two-VARIANT pattern as setClientSize: the first is
        /// required and the second may be omitted. An omitted second argument is sent as
        /// Type.Missing.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(158)]
        [return: MarshalAs(UnmanagedType.Struct)]
        public virtual extern object setAutoScrollMargin(
            [In][Out][MarshalAs(UnmanagedType.Struct)]ref object Parameter0, 
            [In][Out][MarshalAs(UnmanagedType.Struct)][Optional]ref object Parameter1);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(159)]
        public virtual extern bool getHandleCreated();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        [DispId(160)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object getPaletteSource();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(161)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object getClientRect();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        [DispId(162)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object getClientSize();
        /// <summary>
        /// The first of the four by-reference VARIANTs is required and the other three are
        /// Optional. For example, `setDesktopBounds(ref x)` sends x followed by three
        /// missing-argument VARIANTs, and `setDesktopBounds(ref x, ref y)` sends two values and two
        /// missing ones.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(163)]
        [return: MarshalAs(UnmanagedType.Struct)]
        public virtual extern object setDesktopBounds(
            [In][Out][MarshalAs(UnmanagedType.Struct)]ref object Parameter0, 
            [In][Out][MarshalAs(UnmanagedType.Struct)][Optional]ref object Parameter1, 
            [In][Out][MarshalAs(UnmanagedType.Struct)][Optional]ref object Parameter2, 
            [In][Out][MarshalAs(UnmanagedType.Struct)][Optional]ref object Parameter3);
        /// <summary>
        /// The handle comes back as a 32-bit int. Code that needs an IntPtr has to build one from
        /// this value itself.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(164)]
        public virtual extern int getHandle();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(166)]
        public virtual extern int getHeight();
        /// <summary>
        /// createGraphics returns a VARIANT and takes one optional by-reference VARIANT, while
        /// createWindowGraphics at DispId 118 returns an IDispatch object directly. The two results
        /// therefore need different handling on the managed side.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(167)]
        [return: MarshalAs(UnmanagedType.Struct)]
        public virtual extern object createGraphics([In][Out][MarshalAs(UnmanagedType.Struct)][Optional]ref object Parameter0);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(168)]
        public virtual extern bool preProcessMessage([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(169)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object getTopLevelControl();
        /// <summary>
        /// The bool flag set here is read back by getSimplifiedView at DispId 230. The label text
        /// is set separately through setSimplifiedViewLabel at 251.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(170)]
        public virtual extern void setSimplifiedView([In]bool Parameter0);
        /// <summary>
        /// The BSTR result is converted to a managed string, and the marshaler frees the native
        /// copy. Callers therefore never free it themselves.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(171)]
        [return: MarshalAs(UnmanagedType.BStr)]
        public virtual extern string toString();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(172)]
        public virtual extern void setControlIndex([In]int Parameter0);
        /// <summary>
        /// invokeAsync shares the same parameter and return shape as invoke at DispId 200. The
        /// difference between them is made natively, since both are bare forwarding stubs.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(173)]
        [return: MarshalAs(UnmanagedType.Struct)]
        public virtual extern object invokeAsync(
            [In][Out][MarshalAs(UnmanagedType.Struct)]ref object Parameter0, 
            [In][Out][MarshalAs(UnmanagedType.Struct)][Optional]ref object Parameter1);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(174)]
        public virtual extern bool equals([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(175)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object getMergedMenu();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(176)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object getActiveControl();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(177)]
        public virtual extern bool getAcceptsChildren();
        /// <summary>
        /// addOnCancel registers an IDispatch object for the native side and is undone by
        /// removeOnCancel at DispId 110.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(178)]
        public virtual extern void addOnCancel([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(179)]
        public virtual extern bool getChildOf([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(180)]
        public virtual extern void removeOnOk([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        [DispId(181)]
        public virtual extern int getBorderStyle();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(182)]
        public virtual extern int getTop();
        /// <summary>
        /// getService takes its key as an IDispatch object and returns another wrapped object,
        /// possibly null. The runtime gives a null pointer back as a null reference.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(183)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object getService([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(184)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object getForm();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        [DispId(185)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object getIcon();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(186)]
        public virtual extern int getLeft();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        [DispId(187)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object getMenu();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(188)]
        [return: MarshalAs(UnmanagedType.BStr)]
        public virtual extern string getName();
        /// <summary>
        /// Both strings are marshalled as BSTRs for the duration of the call, and a null string is
        /// sent as a null BSTR. The two unnamed parameters are told apart only by position, so
        /// their order at each call site matters.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(189)]
        public virtual extern void convertBitmapIntoGif(
            [In, MarshalAs(UnmanagedType.BStr)] string Parameter0, 
            [In, MarshalAs(UnmanagedType.BStr)] string Parameter1);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        [DispId(190)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object getCancelButton();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        [DispId(191)]
        public virtual extern void setShowInTaskbar([In]bool Parameter0);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        [DispId(192)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object getAcceptButton();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(193)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object getDesktopBounds();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        [DispId(195)]
        public virtual extern int getWindowState();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(196)]
        [return: MarshalAs(UnmanagedType.Struct)]
        public virtual extern object getTabList();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(198)]
        [return: MarshalAs(UnmanagedType.Struct)]
        public virtual extern object invalidate([In][Out][MarshalAs(UnmanagedType.Struct)][Optional]ref object Parameter0);
        /// <summary>
        /// The name goes in as a BSTR and the result comes back as a wrapped IDispatch object. No
        /// managed cache sits between repeated lookups.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(199)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object getResource([In, MarshalAs(UnmanagedType.BStr)] string Parameter0);
        /// <summary>
        /// invoke uses the shared pattern of one required by-reference VARIANT, one optional one,
        /// and a VARIANT result. For example, `invoke(ref a)` sends a and Type.Missing, and either
        /// variable may hold a new value afterwards.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(200)]
        [return: MarshalAs(UnmanagedType.Struct)]
        public virtual extern object invoke(
            [In][Out][MarshalAs(UnmanagedType.Struct)]ref object Parameter0, 
            [In][Out][MarshalAs(UnmanagedType.Struct)][Optional]ref object Parameter1);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        [DispId(201)]
        public virtual extern void setBorderStyle([In]int Parameter0);
        /// <summary>
        /// getNextControl takes a starting object and a bool. It returns a wrapped object or null,
        /// depending on what the native side supplies.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(202)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object getNextControl(
            [In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0, 
            [In]bool Parameter1);
        /// <summary>
        /// checkCloseDialog returns a VARIANT_BOOL converted to a .NET bool. Any decision behind
        /// that value is made natively.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(203)]
        public virtual extern bool checkCloseDialog();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(204)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object getActiveMDIChild();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        [DispId(205)]
        public virtual extern bool getIsMDIContainer();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(206)]
        public virtual extern void removeOwnedForm([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        /// <summary>
        /// sendToBack (207) and bringToFront (304) are separate native calls with no arguments.
        /// Neither returns a value to confirm the change.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(207)]
        public virtual extern void sendToBack();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(208)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object getParent();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        [DispId(209)]
        public virtual extern void setWindowState([In]int Parameter0);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        [DispId(210)]
        public virtual extern void setKeyPreview([In]bool Parameter0);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(211)]
        [return: MarshalAs(UnmanagedType.Struct)]
        public virtual extern object setDesktopLocation(
            [In][Out][MarshalAs(UnmanagedType.Struct)]ref object Parameter0, 
            [In][Out][MarshalAs(UnmanagedType.Struct)][Optional]ref object Parameter1);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        [DispId(212)]
        public virtual extern bool shouldPersistBackColor();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(213)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object getDisplayRect();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        [DispId(214)]
        public virtual extern bool shouldPersistForeColor();
        /// <summary>
        /// doDragDrop passes one IDispatch object and one int by value, and returns an int. Both
        /// ints are raw values with no managed enum mapping.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(215)]
        public virtual extern int doDragDrop([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In]int Parameter1);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        [DispId(216)]
        public virtual extern bool getShowInTaskbar();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(217)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object getMDIParent();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(218)]
        public virtual extern void addOnDestroyHandle([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(219)]
        public virtual extern void suspendLayout();
        /// <summary>
        /// The index is a raw int with no managed bounds check. getControlCount at DispId 282
        /// supplies the count a caller can compare against; for example, with a count of 3 the
        /// indexes 0 to 2 would be the ones to try. How an out-of-range index is handled is decided
        /// natively.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(220)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object getControl([In]int Parameter0);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(221)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object getRegion();
        /// <summary>
        /// setBounds uses the same four-VARIANT pattern as setDesktopBounds: only the first
        /// argument is required. Each supplied variable is passed by reference and may be
        /// rewritten.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(222)]
        [return: MarshalAs(UnmanagedType.Struct)]
        public virtual extern object setBounds(
            [In][Out][MarshalAs(UnmanagedType.Struct)]ref object Parameter0, 
            [In][Out][MarshalAs(UnmanagedType.Struct)][Optional]ref object Parameter1, 
            [In][Out][MarshalAs(UnmanagedType.Struct)][Optional]ref object Parameter2, 
            [In][Out][MarshalAs(UnmanagedType.Struct)][Optional]ref object Parameter3);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(223)]
        public virtual extern void addOwnedForm([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        [DispId(224)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object getAutoScaleBaseSize();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        [DispId(225)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object getAutoScrollMargin();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(226)]
        public virtual extern bool getIsMenuBarContainer();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(227)]
        public virtual extern void notify();
        /// <summary>
        /// The int is sent unchanged. A value written here is what getDialogResult at DispId 138
        /// reads back from the native object.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(228)]
        public virtual extern void setDialogResult([In]int Parameter0);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(229)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object getChildAtPoint([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(230)]
        public virtual extern bool getSimplifiedView();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(231)]
        [return: MarshalAs(UnmanagedType.Struct)]
        public virtual extern object getMDIChildren();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(232)]
        public virtual extern bool getDesignMode();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(234)]
        public virtual extern bool contains([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        [DispId(235)]
        public virtual extern bool getKeyPreview();
        /// <summary>
        /// setDBWPar passes one IDispatch object, marshalled like the other object arguments in
        /// this class.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(236)]
        public virtual extern void setDBWPar([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(237)]
        [return: MarshalAs(UnmanagedType.Struct)]
        public virtual extern object getOwnedForms();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(238)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object pointToScreen([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        /// <summary>
        /// performLayout and invalidate each take a single optional by-reference VARIANT. Calling
        /// either with no argument sends Type.Missing.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(239)]
        [return: MarshalAs(UnmanagedType.Struct)]
        public virtual extern object performLayout([In][Out][MarshalAs(UnmanagedType.Struct)][Optional]ref object Parameter0);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(240)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object rectToScreen([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(241)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object getPalette();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(242)]
        public virtual extern bool getCreated();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(243)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object getContainer();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(244)]
        public virtual extern void setComponentSite([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        [DispId(245)]
        public virtual extern bool getAutoScale();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(246)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object getBrush();
        /// <summary>
        /// setLocation sends the two coordinates as separate ints in the order given. setSize at
        /// DispId 261 follows the same two-int shape.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(247)]
        public virtual extern void setLocation([In]int Parameter0, [In]int Parameter1);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(248)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object getClass();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(249)]
        public virtual extern bool getModal();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(250)]
        public virtual extern bool getTopLevel();
        /// <summary>
        /// The label travels as a BSTR. A null string reaches the component as a null BSTR rather
        /// than an empty one.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(251)]
        public virtual extern void setSimplifiedViewLabel([In, MarshalAs(UnmanagedType.BStr)] string Parameter0);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(252)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object getOwner();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(253)]
        public virtual extern int getRight();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        [DispId(254)]
        public virtual extern bool shouldPersistFont();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(255)]
        public virtual extern int getWidth();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        [DispId(256)]
        public virtual extern void setTopMost([In]bool Parameter0);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        [DispId(257)]
        public virtual extern void setIcon([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(258)]
        public virtual extern void setLeft([In]int Parameter0);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        [DispId(259)]
        public virtual extern void setMenu([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(260)]
        public virtual extern void setName([In, MarshalAs(UnmanagedType.BStr)] string Parameter0);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(261)]
        public virtual extern void setSize([In]int Parameter0, [In]int Parameter1);
        /// <summary>
        /// remove is the counterpart of add at DispId 100. Both pass a single IDispatch object.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(262)]
        public virtual extern void remove([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        [DispId(263)]
        public virtual extern bool getMinimizeBox();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(264)]
        public virtual extern void notifyAll();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(265)]
        public virtual extern void componentChanged();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(266)]
        public virtual extern void setNewControls([In, MarshalAs(UnmanagedType.Struct)] object Parameter0);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(267)]
        public virtual extern void select();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(268)]
        public virtual extern void setTop([In]int Parameter0);
        /// <summary>
        /// setDBWCustDSN passes its text as a BSTR. Managed code applies no validation before the
        /// call.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(269)]
        public virtual extern void setDBWCustDSN([In, MarshalAs(UnmanagedType.BStr)] string Parameter0);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(270)]
        public virtual extern bool getInvokeRequired();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(271)]
        public virtual extern void setTopLevel([In]bool Parameter0);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(272)]
        public virtual extern void setHeader([In, MarshalAs(UnmanagedType.BStr)] string Parameter0);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(273)]
        public virtual extern void setHeight([In]int Parameter0);
        /// <summary>
        /// showDialog returns its outcome as a VARIANT, so the caller must inspect its runtime
        /// type. Its one parameter is optional and by reference, so `showDialog()` sends
        /// Type.Missing.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(274)]
        [return: MarshalAs(UnmanagedType.Struct)]
        public virtual extern object showDialog([In][Out][MarshalAs(UnmanagedType.Struct)][Optional]ref object Parameter0);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(275)]
        public virtual extern void layoutMDI([In]int Parameter0);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        [DispId(276)]
        public virtual extern bool getMaximizeBox();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(277)]
        public virtual extern void removeOnCreateHandle([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        [DispId(278)]
        public virtual extern void setMinimizeBox([In]bool Parameter0);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(279)]
        public virtual extern void update();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        [DispId(280)]
        public virtual extern void setAutoScroll([In]bool Parameter0);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(281)]
        public virtual extern void removeOnDispose([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        /// <summary>
        /// getControlCount gives the upper bound for getControl. Each call reaches the native
        /// object again, so a count read earlier can differ from the current one.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(282)]
        public virtual extern int getControlCount();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(283)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object getComponentSite();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(284)]
        public virtual extern int getControlIndex();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        [DispId(285)]
        public virtual extern void setCancelButton([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(286)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object getDesktopLocation();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        [DispId(287)]
        public virtual extern void setAcceptButton([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        [DispId(288)]
        public virtual extern void resetFont();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        [DispId(289)]
        public virtual extern void setMaximizeBox([In]bool Parameter0);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        [DispId(290)]
        public virtual extern void setStartPosition([In]int Parameter0);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        [DispId(291)]
        public virtual extern bool getTopMost();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        [DispId(292)]
        public virtual extern void setHelpButton([In]bool Parameter0);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(293)]
        public virtual extern bool canFocus();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        [DispId(294)]
        public virtual extern void setAutoScrollPosition([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        [DispId(295)]
        public virtual extern void resetBackColor();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        [DispId(296)]
        public virtual extern int getPaletteMode();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(297)]
        public virtual extern bool getDisposing();
        /// <summary>
        /// This lowercase dispose is a COM member forwarded to the native object. It is separate
        /// from releasing the managed wrapper, which Marshal.ReleaseComObject does.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(298)]
        public virtual extern void dispose();
        /// <summary>
        /// addOnDispose is paired with removeOnDispose at DispId 281. Both take one IDispatch
        /// object.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(299)]
        public virtual extern void addOnDispose([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(300)]
        public virtual extern void createControl();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        [DispId(301)]
        public virtual extern bool getAutoScroll();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(302)]
        public virtual extern void setCapture([In]bool Parameter0);
        /// <summary>
        /// removeOnDestroyHandle is the counterpart of addOnDestroyHandle at DispId 218, just as
        /// removeOnCreateHandle at 277 matches addOnCreateHandle at 128.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(303)]
        public virtual extern void removeOnDestroyHandle([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        /// <summary>
        /// bringToFront is the last stub. Like every member above, its DispId of 304 must match the
        /// native component's identifier.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(304)]
        public virtual extern void bringToFront();

        // The events of _IoSigPreviousChoicesEvents, advised through _IoSigPreviousChoicesEvents_EventProvider.
        public virtual extern event _IoSigPreviousChoicesEvents_clickEventHandler click;
        public virtual extern event _IoSigPreviousChoicesEvents_helpEventHandler help;
        public virtual extern event _IoSigPreviousChoicesEvents_moveEventHandler move;
        public virtual extern event _IoSigPreviousChoicesEvents_keyUpEventHandler keyUp;
        public virtual extern event _IoSigPreviousChoicesEvents_PageLoadedEventHandler PageLoaded;
        public virtual extern event _IoSigPreviousChoicesEvents_paintEventHandler paint;
        public virtual extern event _IoSigPreviousChoicesEvents_CategoryClickEventHandler CategoryClick;
        public virtual extern event _IoSigPreviousChoicesEvents_keyDownEventHandler keyDown;
        public virtual extern event _IoSigPreviousChoicesEvents_doubleClickEventHandler doubleClick;
        public virtual extern event _IoSigPreviousChoicesEvents_RequestResizeEventHandler RequestResize;
        public virtual extern event _IoSigPreviousChoicesEvents_layoutEventHandler layout;
        public virtual extern event _IoSigPreviousChoicesEvents_mouseDownEventHandler mouseDown;
        public virtual extern event _IoSigPreviousChoicesEvents_mouseMoveEventHandler mouseMove;
        public virtual extern event _IoSigPreviousChoicesEvents_keyPressEventHandler keyPress;
        public virtual extern event _IoSigPreviousChoicesEvents_resizeEventHandler resize;
        public virtual extern event _IoSigPreviousChoicesEvents_mouseEnterEventHandler mouseEnter;
        public virtual extern event _IoSigPreviousChoicesEvents_mouseLeaveEventHandler mouseLeave;
        public virtual extern event _IoSigPreviousChoicesEvents_mouseWheelEventHandler mouseWheel;
        public virtual extern event _IoSigPreviousChoicesEvents_mouseUpEventHandler mouseUp;
    }
}
