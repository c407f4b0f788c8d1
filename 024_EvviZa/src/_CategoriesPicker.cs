/*
 * Declares a late-bound COM interface over a dialog object that lives in an external component, so
 * no member has a managed body. The runtime forwards each call to that object's IDispatch,
 * choosing the member by its DispId rather than its name. Arguments are packed as the MarshalAs
 * attributes direct: VARIANTs, BSTR strings or IDispatch pointers. Two string setters supply the
 * data source and the query, and a group of show, wait, showDialog and dialog-result members
 * carries out the modal exchange. Every other member reads or changes the window's geometry,
 * parenting, focus or layout, and all state lives in the COM object, with nothing kept on the
 * managed side.
 */
using System.Runtime.InteropServices;
using System.Runtime.CompilerServices;

namespace EvviZa
{
    /// <summary>
    /// This is the interface identifier the runtime passes to QueryInterface when a wrapper is cast
    /// to this type. It must match the server's identifier exactly, or the cast fails with an
    /// InvalidCastException.
    /// </summary>
    [Guid("ADE84977-F34F-4F37-8C20-94921357F7DB")]
    [InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    [TypeLibType(TypeLibTypeFlags.FDispatchable)]
    [ComImport]
    public interface _CategoriesPicker
    {
        /// <summary>
        /// Every member repeats this MethodImpl pair and a DispId, and any member added later needs
        /// both. An error returned by the server through Invoke is raised in the caller as an
        /// exception, not returned as a value.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(100)]
        void add([In][MarshalAs(UnmanagedType.IDispatch)] object Parameter0);

        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(102)]
        void hide();

        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(103)]
        void show();

        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(105)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object wait([In][Out][MarshalAs(UnmanagedType.Struct)][Optional] ref object Parameter0, [In][Out][MarshalAs(UnmanagedType.Struct)][Optional] ref object Parameter1);

        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(106)]
        int sendMessage([In] int Parameter0, [In] int Parameter1, [In] int Parameter2);

        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(107)]
        bool getRecreatingHandle();

        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(108)]
        bool getIsMDIChild();

        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(109)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        bool getHelpButton();

        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(110)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        void setPaletteMode([In] int Parameter0);

        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(112)]
        void setParent([In][MarshalAs(UnmanagedType.IDispatch)] object Parameter0);

        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(113)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        void resetForeColor();

        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(114)]
        void close();

        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(115)]
        bool focus();

        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(116)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object createWindowGraphics();

        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(117)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        int getStartPosition();

        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(118)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object scale([In][Out][MarshalAs(UnmanagedType.Struct)] ref object Parameter0, [In][Out][MarshalAs(UnmanagedType.Struct)][Optional] ref object Parameter1);

        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(119)]
        void setMDIParent([In][MarshalAs(UnmanagedType.IDispatch)] object Parameter0);

        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(120)]
        int getBottom();

        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(121)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object getBounds();

        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(122)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        void setPaletteSource([In][MarshalAs(UnmanagedType.IDispatch)] object Parameter0);

        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(123)]
        void resumeLayout();

        /// <summary>
        /// hashCode, equals and toString are server members reached by DispId. They are unrelated
        /// to GetHashCode, Equals and ToString on the managed wrapper, which work on the wrapper
        /// itself.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(124)]
        int hashCode();

        /// <summary>
        /// Registers a dispatch object with the server, and removeOnCreateHandle takes the same
        /// type. Matching a removal to an earlier registration is left to the server.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(125)]
        void addOnCreateHandle([In][MarshalAs(UnmanagedType.IDispatch)] object Parameter0);

        /// <summary>
        /// The region is passed as a dispatch object, so it must come from a COM source such as
        /// getRegion on this or another object.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(126)]
        void setRegion([In][MarshalAs(UnmanagedType.IDispatch)] object Parameter0);

        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(127)]
        void notifyPaletteChange();

        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(128)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        void setControlBox([In] bool Parameter0);

        /// <summary>
        /// A boolean query converted from VARIANT_BOOL, with nothing written back.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(130)]
        bool canSelect();

        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(131)]
        bool getCapture();

        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(132)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object getControls();

        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(133)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object pointToClient([In][MarshalAs(UnmanagedType.IDispatch)] object Parameter0);

        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(134)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object setClientSize([In][Out][MarshalAs(UnmanagedType.Struct)] ref object Parameter0, [In][Out][MarshalAs(UnmanagedType.Struct)][Optional] ref object Parameter1);

        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(135)]
        void setConnectionString([In][MarshalAs(UnmanagedType.BStr)] string Parameter0);

        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(136)]
        int getDialogResult();

        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(137)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object rectToClient([In][MarshalAs(UnmanagedType.IDispatch)] object Parameter0);

        /// <summary>
        /// Returns a wrapper that can be null when the server has nothing to return. Check it
        /// before making further calls on it.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(138)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object getMDIClient();

        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(139)]
        bool getFocused();

        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(140)]
        void setBrush([In][MarshalAs(UnmanagedType.IDispatch)] object Parameter0);

        /// <summary>
        /// Takes a dispatch object. Passing something that is not one of the server's own controls
        /// is sent through unchanged, and the server decides what happens.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(141)]
        void setActiveControl([In][MarshalAs(UnmanagedType.IDispatch)] object Parameter0);

        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(142)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        void setIsMDIContainer([In] bool Parameter0);

        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(143)]
        bool selectNextControl([In][MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In] bool Parameter1, [In] bool Parameter2, [In] bool Parameter3, [In] bool Parameter4);

        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(144)]
        void setOwner([In][MarshalAs(UnmanagedType.IDispatch)] object Parameter0);

        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(145)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        bool shouldPersistAutoScrollPosition();

        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(146)]
        void setWidth([In] int Parameter0);

        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(147)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object getAutoScrollPosition();

        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(149)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object getParentForm();

        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(150)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        void setAutoScale([In] bool Parameter0);

        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(151)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        bool getControlBox();

        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(152)]
        void setControls([In][MarshalAs(UnmanagedType.Struct)] object Parameter0);

        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(153)]
        void setSqlString([In][MarshalAs(UnmanagedType.BStr)] string Parameter0);

        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(154)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object setAutoScaleBaseSize([In][Out][MarshalAs(UnmanagedType.Struct)] ref object Parameter0);

        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(155)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object setAutoScrollMargin([In][Out][MarshalAs(UnmanagedType.Struct)] ref object Parameter0, [In][Out][MarshalAs(UnmanagedType.Struct)][Optional] ref object Parameter1);

        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(156)]
        bool getHandleCreated();

        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(157)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object getPaletteSource();

        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(158)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object getClientRect();

        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(159)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object getClientSize();

        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(160)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object setDesktopBounds([In][Out][MarshalAs(UnmanagedType.Struct)] ref object Parameter0, [In][Out][MarshalAs(UnmanagedType.Struct)][Optional] ref object Parameter1, [In][Out][MarshalAs(UnmanagedType.Struct)][Optional] ref object Parameter2, [In][Out][MarshalAs(UnmanagedType.Struct)][Optional] ref object Parameter3);

        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(161)]
        int getHandle();

        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(163)]
        int getHeight();

        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(164)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object createGraphics([In][Out][MarshalAs(UnmanagedType.Struct)][Optional] ref object Parameter0);

        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(165)]
        bool preProcessMessage([In][MarshalAs(UnmanagedType.IDispatch)] object Parameter0);

        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(166)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object getTopLevelControl();

        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(167)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string toString();

        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(168)]
        void setControlIndex([In] int Parameter0);

        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(169)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object invokeAsync([In][Out][MarshalAs(UnmanagedType.Struct)] ref object Parameter0, [In][Out][MarshalAs(UnmanagedType.Struct)][Optional] ref object Parameter1);

        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(170)]
        bool equals([In][MarshalAs(UnmanagedType.IDispatch)] object Parameter0);

        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(171)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object getMergedMenu();

        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(172)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object getActiveControl();

        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(173)]
        bool getAcceptsChildren();

        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(174)]
        bool getChildOf([In][MarshalAs(UnmanagedType.IDispatch)] object Parameter0);

        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(175)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        int getBorderStyle();

        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(176)]
        int getTop();

        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(177)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object getService([In][MarshalAs(UnmanagedType.IDispatch)] object Parameter0);

        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(178)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object getForm();

        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(179)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object getIcon();

        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(180)]
        int getLeft();

        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(181)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object getMenu();

        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(182)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string getName();

        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(183)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object getCancelButton();

        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(184)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        void setShowInTaskbar([In] bool Parameter0);

        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(185)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object getAcceptButton();

        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(186)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object getDesktopBounds();

        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(188)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        int getWindowState();

        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(189)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object getTabList();

        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(191)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object invalidate([In][Out][MarshalAs(UnmanagedType.Struct)][Optional] ref object Parameter0);

        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(192)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object getResource([In][MarshalAs(UnmanagedType.BStr)] string Parameter0);

        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(193)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object invoke([In][Out][MarshalAs(UnmanagedType.Struct)] ref object Parameter0, [In][Out][MarshalAs(UnmanagedType.Struct)][Optional] ref object Parameter1);

        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(194)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        void setBorderStyle([In] int Parameter0);

        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(195)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object getNextControl([In][MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In] bool Parameter1);

        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(196)]
        bool checkCloseDialog();

        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(197)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object getActiveMDIChild();

        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(198)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        bool getIsMDIContainer();

        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(199)]
        void removeOwnedForm([In][MarshalAs(UnmanagedType.IDispatch)] object Parameter0);

        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(200)]
        void sendToBack();

        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(201)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object getParent();

        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(202)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        void setWindowState([In] int Parameter0);

        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(203)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        void setKeyPreview([In] bool Parameter0);

        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(204)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object setDesktopLocation([In][Out][MarshalAs(UnmanagedType.Struct)] ref object Parameter0, [In][Out][MarshalAs(UnmanagedType.Struct)][Optional] ref object Parameter1);

        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(205)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        bool shouldPersistBackColor();

        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(206)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object getDisplayRect();

        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(207)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        bool shouldPersistForeColor();

        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(208)]
        int doDragDrop([In][MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In] int Parameter1);

        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(209)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        bool getShowInTaskbar();

        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(210)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object getMDIParent();

        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(211)]
        void addOnDestroyHandle([In][MarshalAs(UnmanagedType.IDispatch)] object Parameter0);

        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(212)]
        void suspendLayout();

        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(213)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object getControl([In] int Parameter0);

        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(214)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object getRegion();

        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(215)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object setBounds([In][Out][MarshalAs(UnmanagedType.Struct)] ref object Parameter0, [In][Out][MarshalAs(UnmanagedType.Struct)][Optional] ref object Parameter1, [In][Out][MarshalAs(UnmanagedType.Struct)][Optional] ref object Parameter2, [In][Out][MarshalAs(UnmanagedType.Struct)][Optional] ref object Parameter3);

        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(216)]
        void addOwnedForm([In][MarshalAs(UnmanagedType.IDispatch)] object Parameter0);

        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(217)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object getAutoScaleBaseSize();

        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(218)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object getAutoScrollMargin();

        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(219)]
        bool getIsMenuBarContainer();

        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(220)]
        void notify();

        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(221)]
        void setDialogResult([In] int Parameter0);

        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(222)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object getChildAtPoint([In][MarshalAs(UnmanagedType.IDispatch)] object Parameter0);

        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(223)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object getMDIChildren();

        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(224)]
        bool getDesignMode();

        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(226)]
        bool contains([In][MarshalAs(UnmanagedType.IDispatch)] object Parameter0);

        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(227)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        bool getKeyPreview();

        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(228)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object getOwnedForms();

        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(229)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object pointToScreen([In][MarshalAs(UnmanagedType.IDispatch)] object Parameter0);

        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(230)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object performLayout([In][Out][MarshalAs(UnmanagedType.Struct)][Optional] ref object Parameter0);

        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(231)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object rectToScreen([In][MarshalAs(UnmanagedType.IDispatch)] object Parameter0);

        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(232)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object getPalette();

        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(233)]
        bool getCreated();

        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(234)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object getContainer();

        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(235)]
        void setComponentSite([In][MarshalAs(UnmanagedType.IDispatch)] object Parameter0);

        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(236)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        bool getAutoScale();

        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(237)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object getBrush();

        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(238)]
        void setLocation([In] int Parameter0, [In] int Parameter1);

        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(239)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object getClass();

        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(240)]
        bool getModal();

        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(241)]
        bool getTopLevel();

        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(242)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object getOwner();

        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(243)]
        int getRight();

        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(244)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        bool shouldPersistFont();

        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(245)]
        int getWidth();

        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(246)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        void setTopMost([In] bool Parameter0);

        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(247)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        void setIcon([In][MarshalAs(UnmanagedType.IDispatch)] object Parameter0);

        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(248)]
        void setLeft([In] int Parameter0);

        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(249)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        void setMenu([In][MarshalAs(UnmanagedType.IDispatch)] object Parameter0);

        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(250)]
        void setName([In][MarshalAs(UnmanagedType.BStr)] string Parameter0);

        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(251)]
        void setSize([In] int Parameter0, [In] int Parameter1);

        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(252)]
        void remove([In][MarshalAs(UnmanagedType.IDispatch)] object Parameter0);

        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(253)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        bool getMinimizeBox();

        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(254)]
        void notifyAll();

        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(255)]
        void componentChanged();

        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(256)]
        void setNewControls([In][MarshalAs(UnmanagedType.Struct)] object Parameter0);

        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(257)]
        void select();

        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(258)]
        void setTop([In] int Parameter0);

        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(259)]
        bool getInvokeRequired();

        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(260)]
        void setTopLevel([In] bool Parameter0);

        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(261)]
        void setHeight([In] int Parameter0);

        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(262)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object showDialog([In][Out][MarshalAs(UnmanagedType.Struct)][Optional] ref object Parameter0);

        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(263)]
        void layoutMDI([In] int Parameter0);

        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(264)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        bool getMaximizeBox();

        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(265)]
        void removeOnCreateHandle([In][MarshalAs(UnmanagedType.IDispatch)] object Parameter0);

        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(266)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        void setMinimizeBox([In] bool Parameter0);

        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(267)]
        void update();

        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(268)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        void setAutoScroll([In] bool Parameter0);

        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(269)]
        void removeOnDispose([In][MarshalAs(UnmanagedType.IDispatch)] object Parameter0);

        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(270)]
        int getControlCount();

        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(271)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object getComponentSite();

        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(272)]
        int getControlIndex();

        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(273)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        void setCancelButton([In][MarshalAs(UnmanagedType.IDispatch)] object Parameter0);

        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(274)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object getDesktopLocation();

        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(275)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        void setAcceptButton([In][MarshalAs(UnmanagedType.IDispatch)] object Parameter0);

        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(276)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        void resetFont();

        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(277)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        void setMaximizeBox([In] bool Parameter0);

        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(278)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        void setStartPosition([In] int Parameter0);

        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(279)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        bool getTopMost();

        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(280)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        void setHelpButton([In] bool Parameter0);

        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(281)]
        bool canFocus();

        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(282)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        void setAutoScrollPosition([In][MarshalAs(UnmanagedType.IDispatch)] object Parameter0);

        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(283)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        void resetBackColor();

        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(284)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        int getPaletteMode();

        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(285)]
        bool getDisposing();

        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(286)]
        void dispose();

        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(287)]
        void addOnDispose([In][MarshalAs(UnmanagedType.IDispatch)] object Parameter0);

        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(288)]
        void createControl();

        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(289)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        bool getAutoScroll();

        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(290)]
        void setCapture([In] bool Parameter0);

        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(291)]
        void removeOnDestroyHandle([In][MarshalAs(UnmanagedType.IDispatch)] object Parameter0);

        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(292)]
        void bringToFront();
    }
}
