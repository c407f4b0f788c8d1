/*
 * Gives .NET code a late-bound handle on a COM server object that both holds a group of filter
 * conditions and acts as a window. Every call goes through IDispatch::Invoke using the DispId on
 * each member, not the member's position or name. The DispIds must therefore match the server's
 * type library exactly, and they need not be contiguous. Parameters marked IDispatch travel as
 * interface pointers, parameters marked Struct travel as VARIANTs, and strings travel as BSTRs.
 * The managed side keeps no state: the runtime-callable wrapper forwards each call, and the server
 * owns all window and condition data.
 */
namespace EvviZa
{
    /// <summary>
    /// ComImport marks the interface as defined in COM, so the runtime supplies no implementation;
    /// an instance comes only from casting a COM object wrapper that answers to the Guid below.
    /// InterfaceIsIDispatch makes every member a dispatch call, and FDispatchable records that the
    /// type derives from IDispatch. The DispId, not the C# name, identifies each member to the
    /// server, so changing a DispId or the Guid breaks the binding.
    /// </summary>
    [System.Runtime.InteropServices.ComImport()]
    [System.Runtime.InteropServices.InterfaceType(System.Runtime.InteropServices.ComInterfaceType.InterfaceIsIDispatch)]
    [System.Runtime.InteropServices.Guid("34D64CE5-BDCE-4D38-AACB-983E1E139654")]
    [System.Runtime.InteropServices.TypeLibType(System.Runtime.InteropServices.TypeLibTypeFlags.FDispatchable)]
    public interface _CustomConditionsGroup
    {
        /// <summary>
        /// The condition is marshalled in only, as an IDispatch pointer. A COM wrapper passes its
        /// underlying pointer, a managed object is exposed through a COM-callable wrapper, and null
        /// becomes a null pointer. Nothing the server does can replace the caller's variable.
        /// </summary>
        [System.Runtime.InteropServices.DispId(100)]
        void add([System.Runtime.InteropServices.In(), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object Parameter0);

        /// <summary>
        /// Takes no arguments and returns nothing, so the only sign of failure is an error HRESULT
        /// or dispatch exception from the server, which surfaces in .NET as a COMException.
        /// </summary>
        [System.Runtime.InteropServices.DispId(102)]
        void hide();

        /// <summary>
        /// Like hide, this is a single Invoke with no parameters. The wrapper caches no visibility
        /// state, so every call is a round trip to the server.
        /// </summary>
        [System.Runtime.InteropServices.DispId(103)]
        void show();

        /// <summary>
        /// Both VARIANT slots are optional and passed by reference. An omitted slot arrives as
        /// Type.Missing, which the marshaller sends as VT_ERROR with DISP_E_PARAMNOTFOUND, the
        /// dispatch signal for a missing argument. Because each slot is In and Out, a value the
        /// server writes back replaces the caller's variable after the call. The return value is a
        /// separate VARIANT converted to a managed object.
        /// </summary>
        [System.Runtime.InteropServices.DispId(105)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)]
        object wait(
                    [System.Runtime.InteropServices.In(), System.Runtime.InteropServices.Out(), System.Runtime.InteropServices.Optional(), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)] ref object Parameter0, 
                    [System.Runtime.InteropServices.In(), System.Runtime.InteropServices.Out(), System.Runtime.InteropServices.Optional(), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)] ref object Parameter1);

        /// <summary>
        /// Three 32-bit ints are bound strictly by position, and a 32-bit int comes back. The
        /// parameter names carry no meaning, so swapping two arguments still compiles but sends a
        /// different request.
        /// </summary>
        [System.Runtime.InteropServices.DispId(106)]
        int sendMessage(
                        [System.Runtime.InteropServices.In()] int Parameter0, 
                        [System.Runtime.InteropServices.In()] int Parameter1, 
                        [System.Runtime.InteropServices.In()] int Parameter2);

        /// <summary>
        /// The server's VARIANT_BOOL result is converted to bool, with any nonzero value read as
        /// true. Every getter here is a method, not a cached property, so the server evaluates it
        /// again on each call.
        /// </summary>
        [System.Runtime.InteropServices.DispId(107)]
        bool getRecreatingHandle();

        /// <summary>
        /// The flag is read live from the server each time, so two calls can return different
        /// answers if server state changes between them.
        /// </summary>
        [System.Runtime.InteropServices.DispId(108)]
        bool getIsMDIChild();

        /// <summary>
        /// FHidden removes the member from type-library browsers only. It remains callable through
        /// its DispId exactly like a visible member, and the same holds for every hidden member
        /// below.
        /// </summary>
        [System.Runtime.InteropServices.DispId(109)]
        [System.Runtime.InteropServices.TypeLibFunc(System.Runtime.InteropServices.TypeLibFuncFlags.FHidden)]
        bool getHelpButton();

        /// <summary>
        /// The int is sent as is, with no range check on this side; which values the server accepts
        /// is decided by the server.
        /// </summary>
        [System.Runtime.InteropServices.DispId(110)]
        [System.Runtime.InteropServices.TypeLibFunc(System.Runtime.InteropServices.TypeLibFuncFlags.FHidden)]
        void setPaletteMode([System.Runtime.InteropServices.In()] int Parameter0);

        /// <summary>
        /// The parent travels in only, as an IDispatch pointer. The call returns nothing, so the
        /// result of reparenting can only be observed afterwards, for example through getParent
        /// (DispId 202).
        /// </summary>
        [System.Runtime.InteropServices.DispId(112)]
        void setParent([System.Runtime.InteropServices.In(), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object Parameter0);

        [System.Runtime.InteropServices.DispId(113)]
        [System.Runtime.InteropServices.TypeLibFunc(System.Runtime.InteropServices.TypeLibFuncFlags.FHidden)]
        void resetForeColor();

        /// <summary>
        /// Returns no status. Whether the close took effect can only be learned from a COMException
        /// or from getters called afterwards.
        /// </summary>
        [System.Runtime.InteropServices.DispId(114)]
        void close();

        [System.Runtime.InteropServices.DispId(115)]
        bool focus();

        /// <summary>
        /// The result is a COM wrapper or null. It holds a COM reference until
        /// Marshal.ReleaseComObject releases it or the wrapper is finalized, so code that creates
        /// many of these should release each one explicitly.
        /// </summary>
        [System.Runtime.InteropServices.DispId(116)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)]
        object createWindowGraphics();

        /// <summary>
        /// The int's meaning is defined by the server, and no enum maps it here. Compare it only
        /// against values the server itself produced or accepted through setStartPosition (DispId
        /// 285).
        /// </summary>
        [System.Runtime.InteropServices.DispId(117)]
        [System.Runtime.InteropServices.TypeLibFunc(System.Runtime.InteropServices.TypeLibFuncFlags.FHidden)]
        int getStartPosition();

        /// <summary>
        /// The first VARIANT is required and the second optional; both are by reference, so the
        /// server may rewrite either. C# lets COM interop calls omit the ref keyword. In that case
        /// the compiler passes hidden temporaries, and any value the server writes back is
        /// discarded.
        /// </summary>
        [System.Runtime.InteropServices.DispId(118)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)]
        object scale(
                     [System.Runtime.InteropServices.In(), System.Runtime.InteropServices.Out(), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)] ref object Parameter0, 
                     [System.Runtime.InteropServices.In(), System.Runtime.InteropServices.Out(), System.Runtime.InteropServices.Optional(), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)] ref object Parameter1);

        /// <summary>
        /// Sends one IDispatch pointer in only. A null reference reaches the server as a null
        /// pointer, and how that is handled is decided on the server's side.
        /// </summary>
        [System.Runtime.InteropServices.DispId(119)]
        void setMDIParent([System.Runtime.InteropServices.In(), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object Parameter0);

        /// <summary>
        /// Returns a 32-bit int computed by the server on each call; nothing on this side derives
        /// it from getTop and getHeight.
        /// </summary>
        [System.Runtime.InteropServices.DispId(120)]
        int getBottom();

        /// <summary>
        /// The returned object is reachable only through late binding, either with dynamic or with
        /// Type.InvokeMember, because no managed interface for it is declared here.
        /// </summary>
        [System.Runtime.InteropServices.DispId(121)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)]
        object getBounds();

        [System.Runtime.InteropServices.DispId(122)]
        [System.Runtime.InteropServices.TypeLibFunc(System.Runtime.InteropServices.TypeLibFuncFlags.FHidden)]
        void setPaletteSource([System.Runtime.InteropServices.In(), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object Parameter0);

        /// <summary>
        /// Nothing in this interface counts or pairs layout calls. Balancing each suspendLayout
        /// (DispId 215) with a resumeLayout is the caller's job.
        /// </summary>
        [System.Runtime.InteropServices.DispId(123)]
        void resumeLayout();

        /// <summary>
        /// Runs on the server through DispId 124. It is unrelated to GetHashCode on the managed
        /// wrapper, and the two need not agree.
        /// </summary>
        [System.Runtime.InteropServices.DispId(124)]
        int hashCode();

        /// <summary>
        /// The listener goes to the server as IDispatch. A managed listener is exposed through a
        /// single COM-callable wrapper per instance, so keeping and reusing the same reference lets
        /// removeOnCreateHandle (DispId 272) pass the same object back.
        /// </summary>
        [System.Runtime.InteropServices.DispId(125)]
        void addOnCreateHandle([System.Runtime.InteropServices.In(), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object Parameter0);

        /// <summary>
        /// Takes the region as an IDispatch object, not a managed value type; callers must pass an
        /// object the marshaller can expose as IDispatch.
        /// </summary>
        [System.Runtime.InteropServices.DispId(126)]
        void setRegion([System.Runtime.InteropServices.In(), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object Parameter0);

        [System.Runtime.InteropServices.DispId(127)]
        void notifyPaletteChange();

        /// <summary>
        /// A true value travels as VARIANT_BOOL -1 and false as 0; the conversion is done by the
        /// marshaller, not by this declaration.
        /// </summary>
        [System.Runtime.InteropServices.DispId(128)]
        [System.Runtime.InteropServices.TypeLibFunc(System.Runtime.InteropServices.TypeLibFuncFlags.FHidden)]
        void setControlBox([System.Runtime.InteropServices.In()] bool Parameter0);

        /// <summary>
        /// Returns the server's answer at the moment of the call. Nothing guarantees it still holds
        /// by the time a follow-up call such as select (DispId 262) arrives.
        /// </summary>
        [System.Runtime.InteropServices.DispId(130)]
        bool canSelect();

        [System.Runtime.InteropServices.DispId(131)]
        bool getCapture();

        /// <summary>
        /// The VARIANT result is converted by the marshaller. A SAFEARRAY of VARIANTs becomes
        /// object[], an interface pointer becomes a COM wrapper, and an empty VARIANT becomes null,
        /// so check the runtime type before casting.
        /// </summary>
        [System.Runtime.InteropServices.DispId(132)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)]
        object getControls();

        /// <summary>
        /// The point goes in and the result comes back as IDispatch objects rather than value
        /// types, so both are read and built through late binding.
        /// </summary>
        [System.Runtime.InteropServices.DispId(133)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)]
        object pointToClient([System.Runtime.InteropServices.In(), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object Parameter0);

        /// <summary>
        /// The first by-reference VARIANT is required and the second optional. A VARIANT also comes
        /// back as the return value, separate from anything the server writes into the two slots.
        /// </summary>
        [System.Runtime.InteropServices.DispId(134)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)]
        object setClientSize(
                             [System.Runtime.InteropServices.In(), System.Runtime.InteropServices.Out(), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)] ref object Parameter0, 
                             [System.Runtime.InteropServices.In(), System.Runtime.InteropServices.Out(), System.Runtime.InteropServices.Optional(), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)] ref object Parameter1);

        /// <summary>
        /// Returns the server's dialog result as a plain int; this interface declares no enum to
        /// interpret it.
        /// </summary>
        [System.Runtime.InteropServices.DispId(135)]
        int getDialogResult();

        [System.Runtime.InteropServices.DispId(136)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)]
        object rectToClient([System.Runtime.InteropServices.In(), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object Parameter0);

        /// <summary>
        /// May return null when the server has no such object, so callers should test the result
        /// before late-bound use.
        /// </summary>
        [System.Runtime.InteropServices.DispId(137)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)]
        object getMDIClient();

        [System.Runtime.InteropServices.DispId(138)]
        bool getFocused();

        [System.Runtime.InteropServices.DispId(139)]
        void setBrush([System.Runtime.InteropServices.In(), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object Parameter0);

        /// <summary>
        /// Passes the control as an IDispatch pointer in only. getActiveControl (DispId 171) is a
        /// separate round trip that reports whatever the server holds after the call.
        /// </summary>
        [System.Runtime.InteropServices.DispId(140)]
        void setActiveControl([System.Runtime.InteropServices.In(), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object Parameter0);

        [System.Runtime.InteropServices.DispId(141)]
        [System.Runtime.InteropServices.TypeLibFunc(System.Runtime.InteropServices.TypeLibFuncFlags.FHidden)]
        void setIsMDIContainer([System.Runtime.InteropServices.In()] bool Parameter0);

        /// <summary>
        /// One IDispatch argument is followed by four bools, all bound by position. The parameter
        /// names carry no meaning, so swapping two bools compiles and silently changes the request.
        /// </summary>
        [System.Runtime.InteropServices.DispId(142)]
        bool selectNextControl(
                               [System.Runtime.InteropServices.In(), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object Parameter0, 
                               [System.Runtime.InteropServices.In()] bool Parameter1, 
                               [System.Runtime.InteropServices.In()] bool Parameter2, 
                               [System.Runtime.InteropServices.In()] bool Parameter3, 
                               [System.Runtime.InteropServices.In()] bool Parameter4);

        [System.Runtime.InteropServices.DispId(143)]
        void setOwner([System.Runtime.InteropServices.In(), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object Parameter0);

        [System.Runtime.InteropServices.DispId(144)]
        [System.Runtime.InteropServices.TypeLibFunc(System.Runtime.InteropServices.TypeLibFuncFlags.FHidden)]
        bool shouldPersistAutoScrollPosition();

        /// <summary>
        /// The width is a 32-bit int sent by value with no check on this side. Negative or
        /// oversized values reach the server unchanged.
        /// </summary>
        [System.Runtime.InteropServices.DispId(145)]
        void setWidth([System.Runtime.InteropServices.In()] int Parameter0);

        /// <summary>
        /// The hidden flag affects browsing only. The result is a COM wrapper or null that needs
        /// late binding to read.
        /// </summary>
        [System.Runtime.InteropServices.DispId(146)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)]
        [System.Runtime.InteropServices.TypeLibFunc(System.Runtime.InteropServices.TypeLibFuncFlags.FHidden)]
        object getAutoScrollPosition();

        /// <summary>
        /// Like the other IDispatch getters, each call can return a new wrapper. Reference equality
        /// between two results is therefore not a reliable identity test for the underlying COM
        /// object.
        /// </summary>
        [System.Runtime.InteropServices.DispId(148)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)]
        object getParentForm();

        [System.Runtime.InteropServices.DispId(149)]
        [System.Runtime.InteropServices.TypeLibFunc(System.Runtime.InteropServices.TypeLibFuncFlags.FHidden)]
        void setAutoScale([System.Runtime.InteropServices.In()] bool Parameter0);

        [System.Runtime.InteropServices.DispId(150)]
        [System.Runtime.InteropServices.TypeLibFunc(System.Runtime.InteropServices.TypeLibFuncFlags.FHidden)]
        bool getControlBox();

        /// <summary>
        /// The VARIANT is passed by value and in only, so the server cannot hand a replacement back
        /// through it. A managed object[] travels as a SAFEARRAY of VARIANTs.
        /// </summary>
        [System.Runtime.InteropServices.DispId(151)]
        void setControls([System.Runtime.InteropServices.In(), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)] object Parameter0);

        /// <summary>
        /// The single by-reference VARIANT is required. Omitting ref in a C# interop call makes the
        /// compiler pass a temporary, so a value the server writes back is lost.
        /// </summary>
        [System.Runtime.InteropServices.DispId(152)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)]
        object setAutoScaleBaseSize(
                                    [System.Runtime.InteropServices.In(), System.Runtime.InteropServices.Out(), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)] ref object Parameter0);

        /// <summary>
        /// Takes one required and one optional by-reference VARIANT. An omitted second slot is sent
        /// as Type.Missing and returns the same way unless the server overwrites it.
        /// </summary>
        [System.Runtime.InteropServices.DispId(153)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)]
        object setAutoScrollMargin(
                                   [System.Runtime.InteropServices.In(), System.Runtime.InteropServices.Out(), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)] ref object Parameter0, 
                                   [System.Runtime.InteropServices.In(), System.Runtime.InteropServices.Out(), System.Runtime.InteropServices.Optional(), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)] ref object Parameter1);

        /// <summary>
        /// Sends one IDispatch argument and expects no result. Any error from the server surfaces
        /// only as a COMException.
        /// </summary>
        [System.Runtime.InteropServices.DispId(154)]
        void timeTriggered([System.Runtime.InteropServices.In(), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object Parameter0);

        /// <summary>
        /// The server evaluates this on each call, so a value read before createControl (DispId
        /// 295) or dispose (DispId 293) can be stale afterwards.
        /// </summary>
        [System.Runtime.InteropServices.DispId(155)]
        bool getHandleCreated();

        [System.Runtime.InteropServices.DispId(156)]
        [System.Runtime.InteropServices.TypeLibFunc(System.Runtime.InteropServices.TypeLibFuncFlags.FHidden)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)]
        object getPaletteSource();

        /// <summary>
        /// Returns an IDispatch wrapper or null that is read through late binding; it is unrelated
        /// to getBounds apart from what the server does.
        /// </summary>
        [System.Runtime.InteropServices.DispId(157)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)]
        object getClientRect();

        [System.Runtime.InteropServices.DispId(158)]
        [System.Runtime.InteropServices.TypeLibFunc(System.Runtime.InteropServices.TypeLibFuncFlags.FHidden)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)]
        object getClientSize();

        /// <summary>
        /// The first VARIANT is required and the next three are optional, all bound by position and
        /// by reference. For example, supplying only the first two sends Type.Missing for the third
        /// and fourth, so the server sees four arguments, two of them flagged as absent.
        /// </summary>
        [System.Runtime.InteropServices.DispId(159)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)]
        object setDesktopBounds(
                                [System.Runtime.InteropServices.In(), System.Runtime.InteropServices.Out(), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)] ref object Parameter0, 
                                [System.Runtime.InteropServices.In(), System.Runtime.InteropServices.Out(), System.Runtime.InteropServices.Optional(), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)] ref object Parameter1, 
                                [System.Runtime.InteropServices.In(), System.Runtime.InteropServices.Out(), System.Runtime.InteropServices.Optional(), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)] ref object Parameter2, 
                                [System.Runtime.InteropServices.In(), System.Runtime.InteropServices.Out(), System.Runtime.InteropServices.Optional(), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)] ref object Parameter3);

        /// <summary>
        /// Returns the value as a 32-bit int. Code that needs an IntPtr must convert it explicitly,
        /// for example with new IntPtr(value).
        /// </summary>
        [System.Runtime.InteropServices.DispId(160)]
        int getHandle();

        [System.Runtime.InteropServices.DispId(162)]
        int getHeight();

        /// <summary>
        /// The one optional by-reference VARIANT may be omitted, in which case Type.Missing is
        /// sent. The result is a VARIANT whose runtime type must be checked.
        /// </summary>
        [System.Runtime.InteropServices.DispId(163)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)]
        object createGraphics([System.Runtime.InteropServices.In(), System.Runtime.InteropServices.Out(), System.Runtime.InteropServices.Optional(), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)] ref object Parameter0);

        /// <summary>
        /// Passes the message as an IDispatch object and returns the server's bool, so the caller
        /// cannot build the message as a managed struct.
        /// </summary>
        [System.Runtime.InteropServices.DispId(164)]
        bool preProcessMessage([System.Runtime.InteropServices.In(), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object Parameter0);

        [System.Runtime.InteropServices.DispId(165)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)]
        object getTopLevelControl();

        /// <summary>
        /// The server's BSTR is converted to a managed string, and a null BSTR arrives as null.
        /// This member is unrelated to ToString on the managed wrapper.
        /// </summary>
        [System.Runtime.InteropServices.DispId(166)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)]
        string toString();

        /// <summary>
        /// Sends a 32-bit index unchecked. Any bound is enforced by the server, and getControlIndex
        /// (DispId 279) reads the server's current value.
        /// </summary>
        [System.Runtime.InteropServices.DispId(167)]
        void setControlIndex([System.Runtime.InteropServices.In()] int Parameter0);

        /// <summary>
        /// The first by-reference VARIANT is required and the second optional. Because both slots
        /// are In and Out, the caller's variables may hold new values when the call returns.
        /// </summary>
        [System.Runtime.InteropServices.DispId(168)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)]
        object invokeAsync(
                           [System.Runtime.InteropServices.In(), System.Runtime.InteropServices.Out(), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)] ref object Parameter0, 
                           [System.Runtime.InteropServices.In(), System.Runtime.InteropServices.Out(), System.Runtime.InteropServices.Optional(), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)] ref object Parameter1);

        /// <summary>
        /// Compares on the server through DispId 169 and is unrelated to Equals on the managed
        /// wrapper, whose reference comparison can disagree with it.
        /// </summary>
        [System.Runtime.InteropServices.DispId(169)]
        bool equals([System.Runtime.InteropServices.In(), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object Parameter0);

        [System.Runtime.InteropServices.DispId(170)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)]
        object getMergedMenu();

        [System.Runtime.InteropServices.DispId(171)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)]
        object getActiveControl();

        [System.Runtime.InteropServices.DispId(172)]
        bool getAcceptsChildren();

        /// <summary>
        /// Returns a managed string built from the server's BSTR, or null when the server returns a
        /// null BSTR.
        /// </summary>
        [System.Runtime.InteropServices.DispId(173)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)]
        string getUserName();

        /// <summary>
        /// Passes the candidate as an IDispatch pointer and returns the server's bool; a null
        /// argument reaches the server as a null pointer.
        /// </summary>
        [System.Runtime.InteropServices.DispId(174)]
        bool getChildOf([System.Runtime.InteropServices.In(), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object Parameter0);

        /// <summary>
        /// The int comes from the server with no enum attached. The matching setter, setBorderStyle
        /// (DispId 194), sends ints the same way.
        /// </summary>
        [System.Runtime.InteropServices.DispId(175)]
        [System.Runtime.InteropServices.TypeLibFunc(System.Runtime.InteropServices.TypeLibFuncFlags.FHidden)]
        int getBorderStyle();

        [System.Runtime.InteropServices.DispId(176)]
        int getTop();

        /// <summary>
        /// Both the request and the result are IDispatch objects, so the argument is not a
        /// System.Type. The result may be null and needs late binding.
        /// </summary>
        [System.Runtime.InteropServices.DispId(177)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)]
        object getService([System.Runtime.InteropServices.In(), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object Parameter0);

        [System.Runtime.InteropServices.DispId(178)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)]
        object getForm();

        [System.Runtime.InteropServices.DispId(179)]
        [System.Runtime.InteropServices.TypeLibFunc(System.Runtime.InteropServices.TypeLibFuncFlags.FHidden)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)]
        object getIcon();

        [System.Runtime.InteropServices.DispId(180)]
        int getLeft();

        [System.Runtime.InteropServices.DispId(181)]
        [System.Runtime.InteropServices.TypeLibFunc(System.Runtime.InteropServices.TypeLibFuncFlags.FHidden)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)]
        object getMenu();

        /// <summary>
        /// Reads the name as a BSTR converted to string. setName (DispId 255) sends it back the
        /// same way, and a null string travels as a null BSTR.
        /// </summary>
        [System.Runtime.InteropServices.DispId(182)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)]
        string getName();

        [System.Runtime.InteropServices.DispId(183)]
        [System.Runtime.InteropServices.TypeLibFunc(System.Runtime.InteropServices.TypeLibFuncFlags.FHidden)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)]
        object getCancelButton();

        [System.Runtime.InteropServices.DispId(184)]
        [System.Runtime.InteropServices.TypeLibFunc(System.Runtime.InteropServices.TypeLibFuncFlags.FHidden)]
        void setShowInTaskbar([System.Runtime.InteropServices.In()] bool Parameter0);

        [System.Runtime.InteropServices.DispId(185)]
        [System.Runtime.InteropServices.TypeLibFunc(System.Runtime.InteropServices.TypeLibFuncFlags.FHidden)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)]
        object getAcceptButton();

        /// <summary>
        /// Returns a wrapper rather than a value type. Reading it twice makes two round trips and
        /// may produce two different wrapper objects.
        /// </summary>
        [System.Runtime.InteropServices.DispId(186)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)]
        object getDesktopBounds();

        [System.Runtime.InteropServices.DispId(188)]
        [System.Runtime.InteropServices.TypeLibFunc(System.Runtime.InteropServices.TypeLibFuncFlags.FHidden)]
        int getWindowState();

        /// <summary>
        /// Like getControls, the VARIANT may arrive as object[], a COM wrapper or null, depending
        /// on what the server puts in it.
        /// </summary>
        [System.Runtime.InteropServices.DispId(189)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)]
        object getTabList();

        /// <summary>
        /// The single by-reference VARIANT is optional. When it is omitted, Type.Missing tells the
        /// server that no argument was given.
        /// </summary>
        [System.Runtime.InteropServices.DispId(191)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)]
        object invalidate([System.Runtime.InteropServices.In(), System.Runtime.InteropServices.Out(), System.Runtime.InteropServices.Optional(), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)] ref object Parameter0);

        /// <summary>
        /// The string is sent in as a BSTR, and a null string becomes a null BSTR. The result is a
        /// COM wrapper or null.
        /// </summary>
        [System.Runtime.InteropServices.DispId(192)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)]
        object getResource([System.Runtime.InteropServices.In(), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string Parameter0);

        /// <summary>
        /// Works like invokeAsync: the first VARIANT is required, the second optional, and both may
        /// be overwritten. The return value is a third, separate VARIANT.
        /// </summary>
        [System.Runtime.InteropServices.DispId(193)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)]
        object invoke(
                      [System.Runtime.InteropServices.In(), System.Runtime.InteropServices.Out(), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)] ref object Parameter0, 
                      [System.Runtime.InteropServices.In(), System.Runtime.InteropServices.Out(), System.Runtime.InteropServices.Optional(), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)] ref object Parameter1);

        [System.Runtime.InteropServices.DispId(194)]
        [System.Runtime.InteropServices.TypeLibFunc(System.Runtime.InteropServices.TypeLibFuncFlags.FHidden)]
        void setBorderStyle([System.Runtime.InteropServices.In()] int Parameter0);

        /// <summary>
        /// Takes an IDispatch start object and a bool, both by position. The result may be null,
        /// which is how the marshaller presents a null interface pointer.
        /// </summary>
        [System.Runtime.InteropServices.DispId(195)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)]
        object getNextControl(
                              [System.Runtime.InteropServices.In(), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object Parameter0, 
                              [System.Runtime.InteropServices.In()] bool Parameter1);

        /// <summary>
        /// A bool that the server computes at call time. The managed side records nothing, so the
        /// answer cannot be replayed later without another call.
        /// </summary>
        [System.Runtime.InteropServices.DispId(196)]
        bool checkCloseDialog();

        /// <summary>
        /// The only VARIANT is by reference and required, and the method returns nothing. Any
        /// output reaches the caller solely through the value written back into that slot.
        /// </summary>
        [System.Runtime.InteropServices.DispId(197)]
        void setXMLElement([System.Runtime.InteropServices.In(), System.Runtime.InteropServices.Out(), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)] ref object Parameter0);

        [System.Runtime.InteropServices.DispId(198)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)]
        object getActiveMDIChild();

        [System.Runtime.InteropServices.DispId(199)]
        [System.Runtime.InteropServices.TypeLibFunc(System.Runtime.InteropServices.TypeLibFuncFlags.FHidden)]
        bool getIsMDIContainer();

        /// <summary>
        /// Sends the object in as IDispatch. Adding through addOwnedForm (DispId 220) and removing
        /// here are independent dispatch calls, with no pairing kept on this side.
        /// </summary>
        [System.Runtime.InteropServices.DispId(200)]
        void removeOwnedForm([System.Runtime.InteropServices.In(), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object Parameter0);

        [System.Runtime.InteropServices.DispId(201)]
        void sendToBack();

        [System.Runtime.InteropServices.DispId(202)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)]
        object getParent();

        [System.Runtime.InteropServices.DispId(203)]
        [System.Runtime.InteropServices.TypeLibFunc(System.Runtime.InteropServices.TypeLibFuncFlags.FHidden)]
        void setWindowState([System.Runtime.InteropServices.In()] int Parameter0);

        /// <summary>
        /// Sends one BSTR with no parsing or validation here. Any list format inside the string is
        /// the server's concern.
        /// </summary>
        [System.Runtime.InteropServices.DispId(204)]
        void setProjectsUids([System.Runtime.InteropServices.In(), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string Parameter0);

        [System.Runtime.InteropServices.DispId(205)]
        [System.Runtime.InteropServices.TypeLibFunc(System.Runtime.InteropServices.TypeLibFuncFlags.FHidden)]
        void setKeyPreview([System.Runtime.InteropServices.In()] bool Parameter0);

        /// <summary>
        /// The first VARIANT is required and the second optional, both by reference. The return
        /// value is a VARIANT that is distinct from the slots.
        /// </summary>
        [System.Runtime.InteropServices.DispId(206)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)]
        object setDesktopLocation(
                                  [System.Runtime.InteropServices.In(), System.Runtime.InteropServices.Out(), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)] ref object Parameter0, 
                                  [System.Runtime.InteropServices.In(), System.Runtime.InteropServices.Out(), System.Runtime.InteropServices.Optional(), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)] ref object Parameter1);

        [System.Runtime.InteropServices.DispId(207)]
        [System.Runtime.InteropServices.TypeLibFunc(System.Runtime.InteropServices.TypeLibFuncFlags.FHidden)]
        bool shouldPersistBackColor();

        [System.Runtime.InteropServices.DispId(208)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)]
        object getDisplayRect();

        [System.Runtime.InteropServices.DispId(209)]
        [System.Runtime.InteropServices.TypeLibFunc(System.Runtime.InteropServices.TypeLibFuncFlags.FHidden)]
        bool shouldPersistForeColor();

        /// <summary>
        /// Takes an IDispatch payload and an int and returns an int. Both ints are passed through
        /// without interpretation on the managed side.
        /// </summary>
        [System.Runtime.InteropServices.DispId(210)]
        int doDragDrop(
                       [System.Runtime.InteropServices.In(), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object Parameter0, 
                       [System.Runtime.InteropServices.In()] int Parameter1);

        [System.Runtime.InteropServices.DispId(211)]
        [System.Runtime.InteropServices.TypeLibFunc(System.Runtime.InteropServices.TypeLibFuncFlags.FHidden)]
        bool getShowInTaskbar();

        [System.Runtime.InteropServices.DispId(212)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)]
        object getMDIParent();

        /// <summary>
        /// Registers the object with the server as IDispatch. Reusing the same managed reference
        /// with removeOnDestroyHandle (DispId 298) passes the same COM-callable wrapper back.
        /// </summary>
        [System.Runtime.InteropServices.DispId(213)]
        void addOnDestroyHandle([System.Runtime.InteropServices.In(), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object Parameter0);

        /// <summary>
        /// The bool becomes VARIANT_BOOL on the way out. This method has no getter in the
        /// interface, so the flag cannot be read back through it.
        /// </summary>
        [System.Runtime.InteropServices.DispId(214)]
        void setUsedInExternalFilter([System.Runtime.InteropServices.In()] bool Parameter0);

        /// <summary>
        /// Has no counter on this side: calling it twice and resumeLayout once leaves any balancing
        /// to the server.
        /// </summary>
        [System.Runtime.InteropServices.DispId(215)]
        void suspendLayout();

        /// <summary>
        /// The index is sent as a 32-bit int with no bounds check here. getControlCount (DispId
        /// 277) supplies the server's count, but nothing enforces that the two are used together.
        /// </summary>
        [System.Runtime.InteropServices.DispId(216)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)]
        object getControl([System.Runtime.InteropServices.In()] int Parameter0);

        [System.Runtime.InteropServices.DispId(217)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)]
        object getRegion();

        /// <summary>
        /// Takes four by-reference VARIANTs by position; only the first is required. Each omitted
        /// slot is sent as Type.Missing, and any slot may be rewritten by the server.
        /// </summary>
        [System.Runtime.InteropServices.DispId(218)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)]
        object setBounds(
                         [System.Runtime.InteropServices.In(), System.Runtime.InteropServices.Out(), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)] ref object Parameter0, 
                         [System.Runtime.InteropServices.In(), System.Runtime.InteropServices.Out(), System.Runtime.InteropServices.Optional(), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)] ref object Parameter1, 
                         [System.Runtime.InteropServices.In(), System.Runtime.InteropServices.Out(), System.Runtime.InteropServices.Optional(), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)] ref object Parameter2, 
                         [System.Runtime.InteropServices.In(), System.Runtime.InteropServices.Out(), System.Runtime.InteropServices.Optional(), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)] ref object Parameter3);

        /// <summary>
        /// Returns an IDispatch wrapper or null. setXMLElement (DispId 197) sends a VARIANT rather
        /// than an IDispatch, so the two sides of this pair do not share a parameter type.
        /// </summary>
        [System.Runtime.InteropServices.DispId(219)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)]
        object getXMLElement();

        [System.Runtime.InteropServices.DispId(220)]
        void addOwnedForm([System.Runtime.InteropServices.In(), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object Parameter0);

        [System.Runtime.InteropServices.DispId(221)]
        [System.Runtime.InteropServices.TypeLibFunc(System.Runtime.InteropServices.TypeLibFuncFlags.FHidden)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)]
        object getAutoScaleBaseSize();

        [System.Runtime.InteropServices.DispId(222)]
        [System.Runtime.InteropServices.TypeLibFunc(System.Runtime.InteropServices.TypeLibFuncFlags.FHidden)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)]
        object getAutoScrollMargin();

        [System.Runtime.InteropServices.DispId(223)]
        bool getIsMenuBarContainer();

        [System.Runtime.InteropServices.DispId(224)]
        void notify();

        /// <summary>
        /// Sends the result as a plain int. getDialogResult (DispId 135) returns what the server
        /// holds, which may differ if the server maps or rejects the value.
        /// </summary>
        [System.Runtime.InteropServices.DispId(225)]
        void setDialogResult([System.Runtime.InteropServices.In()] int Parameter0);

        /// <summary>
        /// Both the point and the result are IDispatch objects. The result may be null, and it is
        /// read through late binding.
        /// </summary>
        [System.Runtime.InteropServices.DispId(226)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)]
        object getChildAtPoint([System.Runtime.InteropServices.In(), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object Parameter0);

        /// <summary>
        /// The VARIANT result is converted by the marshaller into object[], a wrapper or null, so
        /// callers must test its type before enumerating it.
        /// </summary>
        [System.Runtime.InteropServices.DispId(227)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)]
        object getMDIChildren();

        [System.Runtime.InteropServices.DispId(228)]
        bool getDesignMode();

        /// <summary>
        /// The field name goes in as a BSTR, followed by an IDispatch argument, both by position.
        /// The VARIANT result may be an array, a wrapper or null, so check its runtime type before
        /// use.
        /// </summary>
        [System.Runtime.InteropServices.DispId(230)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)]
        object getDistinctValuesForField(
                                         [System.Runtime.InteropServices.In(), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string Parameter0, 
                                         [System.Runtime.InteropServices.In(), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object Parameter1);

        /// <summary>
        /// Asks the server about an IDispatch object and returns its bool. A managed object that
        /// was never handed to the server is exposed through a fresh COM-callable wrapper for the
        /// query.
        /// </summary>
        [System.Runtime.InteropServices.DispId(231)]
        bool contains([System.Runtime.InteropServices.In(), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object Parameter0);

        [System.Runtime.InteropServices.DispId(232)]
        [System.Runtime.InteropServices.TypeLibFunc(System.Runtime.InteropServices.TypeLibFuncFlags.FHidden)]
        bool getKeyPreview();

        /// <summary>
        /// Returns a VARIANT rather than a typed collection. An empty result may arrive as null
        /// rather than as an empty array.
        /// </summary>
        [System.Runtime.InteropServices.DispId(233)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)]
        object getOwnedForms();

        [System.Runtime.InteropServices.DispId(234)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)]
        object pointToScreen([System.Runtime.InteropServices.In(), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object Parameter0);

        /// <summary>
        /// The one optional by-reference VARIANT is sent as Type.Missing when omitted; the returned
        /// VARIANT is separate from it.
        /// </summary>
        [System.Runtime.InteropServices.DispId(235)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)]
        object performLayout([System.Runtime.InteropServices.In(), System.Runtime.InteropServices.Out(), System.Runtime.InteropServices.Optional(), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)] ref object Parameter0);

        [System.Runtime.InteropServices.DispId(236)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)]
        object rectToScreen([System.Runtime.InteropServices.In(), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object Parameter0);

        [System.Runtime.InteropServices.DispId(237)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)]
        object getPalette();

        /// <summary>
        /// Evaluated by the server on each call; no flag is cached in the wrapper, so the value can
        /// change after createControl (DispId 295).
        /// </summary>
        [System.Runtime.InteropServices.DispId(238)]
        bool getCreated();

        [System.Runtime.InteropServices.DispId(239)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)]
        object getContainer();

        /// <summary>
        /// Sends the site as an IDispatch pointer in only. getComponentSite (DispId 278) reads back
        /// whatever the server holds, possibly wrapped in a new RCW.
        /// </summary>
        [System.Runtime.InteropServices.DispId(240)]
        void setComponentSite([System.Runtime.InteropServices.In(), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object Parameter0);

        [System.Runtime.InteropServices.DispId(241)]
        [System.Runtime.InteropServices.TypeLibFunc(System.Runtime.InteropServices.TypeLibFuncFlags.FHidden)]
        bool getAutoScale();

        [System.Runtime.InteropServices.DispId(242)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)]
        object getBrush();

        /// <summary>
        /// Two 32-bit ints bound by position; the parameter names give no hint of which coordinate
        /// comes first, so the server's order must be followed.
        /// </summary>
        [System.Runtime.InteropServices.DispId(243)]
        void setLocation(
                         [System.Runtime.InteropServices.In()] int Parameter0, 
                         [System.Runtime.InteropServices.In()] int Parameter1);

        /// <summary>
        /// Returns a wrapper from the server. GetType on that wrapper reports the runtime COM
        /// wrapper type, not anything the server means by its class.
        /// </summary>
        [System.Runtime.InteropServices.DispId(244)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)]
        object getClass();

        [System.Runtime.InteropServices.DispId(245)]
        bool getModal();

        [System.Runtime.InteropServices.DispId(246)]
        bool getTopLevel();

        [System.Runtime.InteropServices.DispId(247)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)]
        object getOwner();

        [System.Runtime.InteropServices.DispId(248)]
        int getRight();

        [System.Runtime.InteropServices.DispId(249)]
        [System.Runtime.InteropServices.TypeLibFunc(System.Runtime.InteropServices.TypeLibFuncFlags.FHidden)]
        bool shouldPersistFont();

        [System.Runtime.InteropServices.DispId(250)]
        int getWidth();

        [System.Runtime.InteropServices.DispId(251)]
        [System.Runtime.InteropServices.TypeLibFunc(System.Runtime.InteropServices.TypeLibFuncFlags.FHidden)]
        void setTopMost([System.Runtime.InteropServices.In()] bool Parameter0);

        [System.Runtime.InteropServices.DispId(252)]
        [System.Runtime.InteropServices.TypeLibFunc(System.Runtime.InteropServices.TypeLibFuncFlags.FHidden)]
        void setIcon([System.Runtime.InteropServices.In(), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object Parameter0);

        [System.Runtime.InteropServices.DispId(253)]
        void setLeft([System.Runtime.InteropServices.In()] int Parameter0);

        [System.Runtime.InteropServices.DispId(254)]
        [System.Runtime.InteropServices.TypeLibFunc(System.Runtime.InteropServices.TypeLibFuncFlags.FHidden)]
        void setMenu([System.Runtime.InteropServices.In(), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object Parameter0);

        [System.Runtime.InteropServices.DispId(255)]
        void setName([System.Runtime.InteropServices.In(), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string Parameter0);

        /// <summary>
        /// Like setLocation, two positional 32-bit ints with no check on this side; swapping them
        /// compiles and sends a different size.
        /// </summary>
        [System.Runtime.InteropServices.DispId(256)]
        void setSize(
                     [System.Runtime.InteropServices.In()] int Parameter0, 
                     [System.Runtime.InteropServices.In()] int Parameter1);

        /// <summary>
        /// Sends the condition as IDispatch in only. Passing the same reference that was given to
        /// add (DispId 100) hands the server the same underlying pointer when it came from a COM
        /// wrapper.
        /// </summary>
        [System.Runtime.InteropServices.DispId(257)]
        void remove([System.Runtime.InteropServices.In(), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object Parameter0);

        [System.Runtime.InteropServices.DispId(258)]
        [System.Runtime.InteropServices.TypeLibFunc(System.Runtime.InteropServices.TypeLibFuncFlags.FHidden)]
        bool getMinimizeBox();

        [System.Runtime.InteropServices.DispId(259)]
        void notifyAll();

        [System.Runtime.InteropServices.DispId(260)]
        void componentChanged();

        /// <summary>
        /// The VARIANT is in only and by value; a managed object[] is marshalled as a SAFEARRAY of
        /// VARIANTs, like setControls.
        /// </summary>
        [System.Runtime.InteropServices.DispId(261)]
        void setNewControls([System.Runtime.InteropServices.In(), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)] object Parameter0);

        [System.Runtime.InteropServices.DispId(262)]
        void select();

        [System.Runtime.InteropServices.DispId(263)]
        void setTop([System.Runtime.InteropServices.In()] int Parameter0);

        /// <summary>
        /// Returns the server's bool. The value applies to the moment of the call, and nothing in
        /// the wrapper itself switches threads.
        /// </summary>
        [System.Runtime.InteropServices.DispId(264)]
        bool getInvokeRequired();

        [System.Runtime.InteropServices.DispId(265)]
        void setTopLevel([System.Runtime.InteropServices.In()] bool Parameter0);

        [System.Runtime.InteropServices.DispId(266)]
        void setHeight([System.Runtime.InteropServices.In()] int Parameter0);

        /// <summary>
        /// The single optional by-reference VARIANT may be omitted, which sends Type.Missing. The
        /// result is a VARIANT whose runtime type must be checked before casting.
        /// </summary>
        [System.Runtime.InteropServices.DispId(267)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)]
        object showDialog([System.Runtime.InteropServices.In(), System.Runtime.InteropServices.Out(), System.Runtime.InteropServices.Optional(), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)] ref object Parameter0);

        [System.Runtime.InteropServices.DispId(268)]
        void layoutMDI([System.Runtime.InteropServices.In()] int Parameter0);

        [System.Runtime.InteropServices.DispId(269)]
        [System.Runtime.InteropServices.TypeLibFunc(System.Runtime.InteropServices.TypeLibFuncFlags.FHidden)]
        bool getMaximizeBox();

        /// <summary>
        /// Takes no arguments and returns nothing. Any layout work runs on the server, and errors
        /// appear only as a COMException.
        /// </summary>
        [System.Runtime.InteropServices.DispId(270)]
        void layoutConditions();

        /// <summary>
        /// Both VARIANT slots are optional and by reference. Omitted slots go out as Type.Missing,
        /// and the server may fill either slot in addition to the returned VARIANT.
        /// </summary>
        [System.Runtime.InteropServices.DispId(271)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)]
        object getConditions(
                             [System.Runtime.InteropServices.In(), System.Runtime.InteropServices.Out(), System.Runtime.InteropServices.Optional(), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)] ref object Parameter0, 
                             [System.Runtime.InteropServices.In(), System.Runtime.InteropServices.Out(), System.Runtime.InteropServices.Optional(), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)] ref object Parameter1);

        [System.Runtime.InteropServices.DispId(272)]
        void removeOnCreateHandle([System.Runtime.InteropServices.In(), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object Parameter0);

        [System.Runtime.InteropServices.DispId(273)]
        [System.Runtime.InteropServices.TypeLibFunc(System.Runtime.InteropServices.TypeLibFuncFlags.FHidden)]
        void setMinimizeBox([System.Runtime.InteropServices.In()] bool Parameter0);

        [System.Runtime.InteropServices.DispId(274)]
        void update();

        [System.Runtime.InteropServices.DispId(275)]
        [System.Runtime.InteropServices.TypeLibFunc(System.Runtime.InteropServices.TypeLibFuncFlags.FHidden)]
        void setAutoScroll([System.Runtime.InteropServices.In()] bool Parameter0);

        /// <summary>
        /// Passes the object as IDispatch. Reusing the reference given to addOnDispose (DispId 294)
        /// sends the same COM-callable wrapper when the object is managed.
        /// </summary>
        [System.Runtime.InteropServices.DispId(276)]
        void removeOnDispose([System.Runtime.InteropServices.In(), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object Parameter0);

        /// <summary>
        /// Returns a 32-bit int from the server on each call; the value is not kept in step with
        /// getControls automatically.
        /// </summary>
        [System.Runtime.InteropServices.DispId(277)]
        int getControlCount();

        [System.Runtime.InteropServices.DispId(278)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)]
        object getComponentSite();

        [System.Runtime.InteropServices.DispId(279)]
        int getControlIndex();

        [System.Runtime.InteropServices.DispId(280)]
        [System.Runtime.InteropServices.TypeLibFunc(System.Runtime.InteropServices.TypeLibFuncFlags.FHidden)]
        void setCancelButton([System.Runtime.InteropServices.In(), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object Parameter0);

        [System.Runtime.InteropServices.DispId(281)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)]
        object getDesktopLocation();

        [System.Runtime.InteropServices.DispId(282)]
        [System.Runtime.InteropServices.TypeLibFunc(System.Runtime.InteropServices.TypeLibFuncFlags.FHidden)]
        void setAcceptButton([System.Runtime.InteropServices.In(), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object Parameter0);

        [System.Runtime.InteropServices.DispId(283)]
        [System.Runtime.InteropServices.TypeLibFunc(System.Runtime.InteropServices.TypeLibFuncFlags.FHidden)]
        void resetFont();

        [System.Runtime.InteropServices.DispId(284)]
        [System.Runtime.InteropServices.TypeLibFunc(System.Runtime.InteropServices.TypeLibFuncFlags.FHidden)]
        void setMaximizeBox([System.Runtime.InteropServices.In()] bool Parameter0);

        [System.Runtime.InteropServices.DispId(285)]
        [System.Runtime.InteropServices.TypeLibFunc(System.Runtime.InteropServices.TypeLibFuncFlags.FHidden)]
        void setStartPosition([System.Runtime.InteropServices.In()] int Parameter0);

        [System.Runtime.InteropServices.DispId(286)]
        [System.Runtime.InteropServices.TypeLibFunc(System.Runtime.InteropServices.TypeLibFuncFlags.FHidden)]
        bool getTopMost();

        [System.Runtime.InteropServices.DispId(287)]
        [System.Runtime.InteropServices.TypeLibFunc(System.Runtime.InteropServices.TypeLibFuncFlags.FHidden)]
        void setHelpButton([System.Runtime.InteropServices.In()] bool Parameter0);

        /// <summary>
        /// Returns the server's bool at call time. A later focus (DispId 115) call is a separate
        /// round trip that may see different state.
        /// </summary>
        [System.Runtime.InteropServices.DispId(288)]
        bool canFocus();

        [System.Runtime.InteropServices.DispId(289)]
        [System.Runtime.InteropServices.TypeLibFunc(System.Runtime.InteropServices.TypeLibFuncFlags.FHidden)]
        void setAutoScrollPosition([System.Runtime.InteropServices.In(), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object Parameter0);

        [System.Runtime.InteropServices.DispId(290)]
        [System.Runtime.InteropServices.TypeLibFunc(System.Runtime.InteropServices.TypeLibFuncFlags.FHidden)]
        void resetBackColor();

        [System.Runtime.InteropServices.DispId(291)]
        [System.Runtime.InteropServices.TypeLibFunc(System.Runtime.InteropServices.TypeLibFuncFlags.FHidden)]
        int getPaletteMode();

        [System.Runtime.InteropServices.DispId(292)]
        bool getDisposing();

        /// <summary>
        /// Invoking this does not release the runtime-callable wrapper. Its COM reference is freed
        /// only by Marshal.ReleaseComObject or finalization, so both steps are needed to fully let
        /// go of the server object.
        /// </summary>
        [System.Runtime.InteropServices.DispId(293)]
        void dispose();

        [System.Runtime.InteropServices.DispId(294)]
        void addOnDispose([System.Runtime.InteropServices.In(), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object Parameter0);

        /// <summary>
        /// Takes no arguments and returns nothing. getCreated (DispId 238) and getHandleCreated
        /// (DispId 155) are separate calls that report the outcome afterwards.
        /// </summary>
        [System.Runtime.InteropServices.DispId(295)]
        void createControl();

        [System.Runtime.InteropServices.DispId(296)]
        [System.Runtime.InteropServices.TypeLibFunc(System.Runtime.InteropServices.TypeLibFuncFlags.FHidden)]
        bool getAutoScroll();

        /// <summary>
        /// The bool travels as VARIANT_BOOL, -1 for true and 0 for false. getCapture (DispId 131)
        /// reads the server's value back as a separate call.
        /// </summary>
        [System.Runtime.InteropServices.DispId(297)]
        void setCapture([System.Runtime.InteropServices.In()] bool Parameter0);

        /// <summary>
        /// Sends the object in as IDispatch. No matching of registrations happens on this side, so
        /// whether removal succeeds depends on the server.
        /// </summary>
        [System.Runtime.InteropServices.DispId(298)]
        void removeOnDestroyHandle([System.Runtime.InteropServices.In(), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object Parameter0);

        /// <summary>
        /// Like sendToBack (DispId 201), this takes no arguments and returns nothing. Any failure
        /// surfaces as a COMException from the dispatch call.
        /// </summary>
        [System.Runtime.InteropServices.DispId(299)]
        void bringToFront();
    }
}
