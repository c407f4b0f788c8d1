/*
 * Declares a late-bound COM interface. Every call goes through IDispatch::Invoke with the DispId
 * on each member, so the runtime needs only those numbers, not a vtable layout, to reach the
 * server's object. Callers get an instance by casting a runtime callable wrapper for the
 * component's object. Struct-marshaled values travel as VARIANTs, IDispatch values as automation
 * object pointers, and BStr values as BSTRs. Optional ref parameters let callers leave out
 * trailing arguments, and ref lets the server write a VARIANT back into the caller's variable.
 */
using System;
using System.Runtime.InteropServices;

namespace EvviZa
{
	/// <summary>
	/// The Guid is the contract with the registered server. The cast to this interface does a
	/// QueryInterface for exactly this identifier and throws InvalidCastException if the object
	/// does not answer it. InterfaceIsIDispatch together with FDispatchable means calls are routed
	/// by DispId, so declaration order does not matter but every number must match the server.
	/// </summary>
	[Guid("66943F9C-5F9D-4C4C-9D02-4C735D769C11")]
	[TypeLibType(TypeLibTypeFlags.FDispatchable)]
	[ComImport]
	[InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
	public interface _AdvancedFilter
	{
		/// <summary>
		/// The parameter names are placeholders. Arguments reach the server by position only, so
		/// they must be supplied in the declared order. A managed object passed here reaches the
		/// server through a COM callable wrapper.
		/// </summary>
		[DispId(100)]
		void add([In][MarshalAs(UnmanagedType.IDispatch)] object Parameter0);

		[DispId(102)]
		void hide();

		[DispId(103)]
		void show();

		/// <summary>
		/// Both arguments are optional VARIANTs passed by reference. An omitted one is sent as a
		/// missing-argument VARIANT, and anything the server assigns is copied back to the caller's
		/// variable. The result arrives as a VARIANT unboxed into object, so callers must test its
		/// runtime type before casting.
		/// </summary>
		[DispId(105)]
		[return: MarshalAs(UnmanagedType.Struct)]
		object wait([Optional] [MarshalAs(UnmanagedType.Struct)] [In][Out] ref object Parameter0, [Optional] [MarshalAs(UnmanagedType.Struct)] [In][Out] ref object Parameter1);

		/// <summary>
		/// All three arguments and the result are marshaled as 32-bit integers, with nothing boxed
		/// in VARIANTs. For example, sendMessage(1, 2, 3) sends 1, 2 and 3 in that order and
		/// returns the server's integer unchanged.
		/// </summary>
		[DispId(106)]
		int sendMessage([In] int Parameter0, [In] int Parameter1, [In] int Parameter2);

		/// <summary>
		/// The bool results on this interface come back from the server as VARIANT_BOOL and are
		/// converted to bool by the runtime.
		/// </summary>
		[DispId(107)]
		bool getRecreatingHandle();

		[DispId(108)]
		bool getIsMDIChild();

		/// <summary>
		/// FHidden only hides the member from type-library browsers. It can still be called through
		/// this interface like any other member.
		/// </summary>
		[TypeLibFunc(TypeLibFuncFlags.FHidden)]
		[DispId(109)]
		bool getHelpButton();

		[TypeLibFunc(TypeLibFuncFlags.FHidden)]
		[DispId(110)]
		void setPaletteMode([In] int Parameter0);

		[DispId(112)]
		void setParent([In][MarshalAs(UnmanagedType.IDispatch)] object Parameter0);

		[TypeLibFunc(TypeLibFuncFlags.FHidden)]
		[DispId(113)]
		void resetForeColor();

		[DispId(114)]
		void close();

		[DispId(115)]
		bool focus();

		[DispId(116)]
		[return: MarshalAs(UnmanagedType.IDispatch)]
		object createWindowGraphics();

		[TypeLibFunc(TypeLibFuncFlags.FHidden)]
		[DispId(117)]
		int getStartPosition();

		/// <summary>
		/// The first argument is required and travels in both directions. The second may be
		/// omitted. C# allows a plain value to be passed for a ref parameter on a COM interop
		/// method, but any write-back is then discarded.
		/// </summary>
		[DispId(118)]
		[return: MarshalAs(UnmanagedType.Struct)]
		object scale([In][MarshalAs(UnmanagedType.Struct)] [Out] ref object Parameter0, [Optional] [MarshalAs(UnmanagedType.Struct)] [In][Out] ref object Parameter1);

		[DispId(119)]
		void setMDIParent([In][MarshalAs(UnmanagedType.IDispatch)] object Parameter0);

		[DispId(120)]
		int getBottom();

		[DispId(121)]
		[return: MarshalAs(UnmanagedType.IDispatch)]
		object getBounds();

		[TypeLibFunc(TypeLibFuncFlags.FHidden)]
		[DispId(122)]
		void setPaletteSource([In][MarshalAs(UnmanagedType.IDispatch)] object Parameter0);

		[DispId(123)]
		void resumeLayout();

		/// <summary>
		/// This member and equals and toString are dispatched to the server. They are not overrides
		/// of System.Object, so calling GetHashCode, Equals or ToString on the wrapper does not
		/// reach them.
		/// </summary>
		[DispId(124)]
		int hashCode();

		[DispId(125)]
		void addOnCreateHandle([In][MarshalAs(UnmanagedType.IDispatch)] object Parameter0);

		[DispId(126)]
		void setRegion([In][MarshalAs(UnmanagedType.IDispatch)] object Parameter0);

		[DispId(127)]
		void notifyPaletteChange();

		[TypeLibFunc(TypeLibFuncFlags.FHidden)]
		[DispId(128)]
		void setControlBox([In] bool Parameter0);

		[DispId(130)]
		bool canSelect();

		[DispId(131)]
		bool getCapture();

		/// <summary>
		/// The result is a VARIANT of whatever type the server returns. Callers must inspect it
		/// before casting, unlike getControl, which returns a single IDispatch.
		/// </summary>
		[DispId(132)]
		[return: MarshalAs(UnmanagedType.Struct)]
		object getControls();

		[DispId(133)]
		[return: MarshalAs(UnmanagedType.IDispatch)]
		object pointToClient([In][MarshalAs(UnmanagedType.IDispatch)] object Parameter0);

		/// <summary>
		/// This method has the same shape as scale: a required by-reference first VARIANT, an
		/// optional second one, and a VARIANT result.
		/// </summary>
		[DispId(134)]
		[return: MarshalAs(UnmanagedType.Struct)]
		object setClientSize([In][MarshalAs(UnmanagedType.Struct)] [Out] ref object Parameter0, [Optional] [MarshalAs(UnmanagedType.Struct)] [In][Out] ref object Parameter1);

		/// <summary>
		/// The dialog result is read here as a plain integer, while showDialog returns a VARIANT.
		/// The two values are not interchangeable without checking the VARIANT's type.
		/// </summary>
		[DispId(135)]
		int getDialogResult();

		[DispId(136)]
		[return: MarshalAs(UnmanagedType.IDispatch)]
		object rectToClient([In][MarshalAs(UnmanagedType.IDispatch)] object Parameter0);

		[DispId(137)]
		[return: MarshalAs(UnmanagedType.IDispatch)]
		object getMDIClient();

		[DispId(138)]
		bool getFocused();

		[DispId(139)]
		void setBrush([In][MarshalAs(UnmanagedType.IDispatch)] object Parameter0);

		[DispId(140)]
		void setActiveControl([In][MarshalAs(UnmanagedType.IDispatch)] object Parameter0);

		[TypeLibFunc(TypeLibFuncFlags.FHidden)]
		[DispId(141)]
		void setIsMDIContainer([In] bool Parameter0);

		/// <summary>
		/// The control and four bools are sent positionally, and each bool travels as VARIANT_BOOL.
		/// All five must be supplied, because none are optional.
		/// </summary>
		[DispId(142)]
		bool selectNextControl([In][MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In] bool Parameter1, [In] bool Parameter2, [In] bool Parameter3, [In] bool Parameter4);

		[DispId(143)]
		void setOwner([In][MarshalAs(UnmanagedType.IDispatch)] object Parameter0);

		[TypeLibFunc(TypeLibFuncFlags.FHidden)]
		[DispId(144)]
		bool shouldPersistAutoScrollPosition();

		[DispId(145)]
		void setWidth([In] int Parameter0);

		[TypeLibFunc(TypeLibFuncFlags.FHidden)]
		[DispId(146)]
		[return: MarshalAs(UnmanagedType.IDispatch)]
		object getAutoScrollPosition();

		[DispId(148)]
		[return: MarshalAs(UnmanagedType.IDispatch)]
		object getParentForm();

		[TypeLibFunc(TypeLibFuncFlags.FHidden)]
		[DispId(149)]
		void setAutoScale([In] bool Parameter0);

		[TypeLibFunc(TypeLibFuncFlags.FHidden)]
		[DispId(150)]
		bool getControlBox();

		/// <summary>
		/// The VARIANT here is passed by value. Unlike the ref VARIANT setters, nothing the server
		/// does is written back to the caller.
		/// </summary>
		[DispId(151)]
		void setControls([In][MarshalAs(UnmanagedType.Struct)] object Parameter0);

		/// <summary>
		/// The single argument is required and passed by reference, so a caller's variable may be
		/// replaced after the call.
		/// </summary>
		[DispId(152)]
		[return: MarshalAs(UnmanagedType.Struct)]
		object setAutoScaleBaseSize([In][MarshalAs(UnmanagedType.Struct)] [Out] ref object Parameter0);

		[DispId(153)]
		[return: MarshalAs(UnmanagedType.Struct)]
		object setAutoScrollMargin([In][MarshalAs(UnmanagedType.Struct)] [Out] ref object Parameter0, [Optional] [MarshalAs(UnmanagedType.Struct)] [In][Out] ref object Parameter1);

		[DispId(154)]
		bool getHandleCreated();

		[TypeLibFunc(TypeLibFuncFlags.FHidden)]
		[DispId(155)]
		[return: MarshalAs(UnmanagedType.IDispatch)]
		object getPaletteSource();

		[DispId(156)]
		[return: MarshalAs(UnmanagedType.IDispatch)]
		object getClientRect();

		[TypeLibFunc(TypeLibFuncFlags.FHidden)]
		[DispId(157)]
		[return: MarshalAs(UnmanagedType.IDispatch)]
		object getClientSize();

		/// <summary>
		/// The first argument is required and the remaining three are optional. An omitted trailing
		/// argument is sent as missing, so the server sees the arguments in order, e.g. x, y, then
		/// missing, missing.
		/// </summary>
		[DispId(158)]
		[return: MarshalAs(UnmanagedType.Struct)]
		object setDesktopBounds([In][MarshalAs(UnmanagedType.Struct)] [Out] ref object Parameter0, [Optional] [MarshalAs(UnmanagedType.Struct)] [In][Out] ref object Parameter1, [Optional] [MarshalAs(UnmanagedType.Struct)] [In][Out] ref object Parameter2, [Optional] [MarshalAs(UnmanagedType.Struct)] [In][Out] ref object Parameter3);

		[DispId(159)]
		int getHandle();

		[DispId(161)]
		int getHeight();

		[DispId(162)]
		[return: MarshalAs(UnmanagedType.Struct)]
		object createGraphics([Optional] [MarshalAs(UnmanagedType.Struct)] [In][Out] ref object Parameter0);

		[DispId(163)]
		bool preProcessMessage([In][MarshalAs(UnmanagedType.IDispatch)] object Parameter0);

		[DispId(164)]
		[return: MarshalAs(UnmanagedType.IDispatch)]
		object getTopLevelControl();

		/// <summary>
		/// The returned BSTR is converted to a managed string, and the marshaler frees the native
		/// copy.
		/// </summary>
		[DispId(165)]
		[return: MarshalAs(UnmanagedType.BStr)]
		string toString();

		[DispId(166)]
		void setControlIndex([In] int Parameter0);

		/// <summary>
		/// This method has the same argument shape as invoke: a required by-reference VARIANT, an
		/// optional second one, and a VARIANT result that callers must type-check.
		/// </summary>
		[DispId(167)]
		[return: MarshalAs(UnmanagedType.Struct)]
		object invokeAsync([In][MarshalAs(UnmanagedType.Struct)] [Out] ref object Parameter0, [Optional] [MarshalAs(UnmanagedType.Struct)] [In][Out] ref object Parameter1);

		[DispId(168)]
		bool equals([In][MarshalAs(UnmanagedType.IDispatch)] object Parameter0);

		[DispId(169)]
		[return: MarshalAs(UnmanagedType.IDispatch)]
		object getMergedMenu();

		[DispId(170)]
		[return: MarshalAs(UnmanagedType.IDispatch)]
		object getActiveControl();

		[DispId(171)]
		bool getAcceptsChildren();

		[DispId(172)]
		bool getChildOf([In][MarshalAs(UnmanagedType.IDispatch)] object Parameter0);

		[TypeLibFunc(TypeLibFuncFlags.FHidden)]
		[DispId(173)]
		int getBorderStyle();

		[DispId(174)]
		int getTop();

		[DispId(175)]
		[return: MarshalAs(UnmanagedType.IDispatch)]
		object getService([In][MarshalAs(UnmanagedType.IDispatch)] object Parameter0);

		[DispId(176)]
		[return: MarshalAs(UnmanagedType.IDispatch)]
		object getForm();

		[TypeLibFunc(TypeLibFuncFlags.FHidden)]
		[DispId(177)]
		[return: MarshalAs(UnmanagedType.IDispatch)]
		object getIcon();

		[DispId(178)]
		int getLeft();

		[TypeLibFunc(TypeLibFuncFlags.FHidden)]
		[DispId(179)]
		[return: MarshalAs(UnmanagedType.IDispatch)]
		object getMenu();

		[DispId(180)]
		[return: MarshalAs(UnmanagedType.BStr)]
		string getName();

		[TypeLibFunc(TypeLibFuncFlags.FHidden)]
		[DispId(181)]
		[return: MarshalAs(UnmanagedType.IDispatch)]
		object getCancelButton();

		[TypeLibFunc(TypeLibFuncFlags.FHidden)]
		[DispId(182)]
		void setShowInTaskbar([In] bool Parameter0);

		[TypeLibFunc(TypeLibFuncFlags.FHidden)]
		[DispId(183)]
		[return: MarshalAs(UnmanagedType.IDispatch)]
		object getAcceptButton();

		[DispId(184)]
		[return: MarshalAs(UnmanagedType.IDispatch)]
		object getDesktopBounds();

		[TypeLibFunc(TypeLibFuncFlags.FHidden)]
		[DispId(186)]
		int getWindowState();

		[DispId(187)]
		[return: MarshalAs(UnmanagedType.Struct)]
		object getTabList();

		[DispId(189)]
		[return: MarshalAs(UnmanagedType.Struct)]
		object invalidate([Optional] [MarshalAs(UnmanagedType.Struct)] [In][Out] ref object Parameter0);

		/// <summary>
		/// The string is marshaled as a BSTR; a null string is sent as a null BSTR. The object
		/// comes back as an IDispatch reference.
		/// </summary>
		[DispId(190)]
		[return: MarshalAs(UnmanagedType.IDispatch)]
		object getResource([In][MarshalAs(UnmanagedType.BStr)] string Parameter0);

		[DispId(191)]
		[return: MarshalAs(UnmanagedType.Struct)]
		object invoke([In][MarshalAs(UnmanagedType.Struct)] [Out] ref object Parameter0, [Optional] [MarshalAs(UnmanagedType.Struct)] [In][Out] ref object Parameter1);

		[TypeLibFunc(TypeLibFuncFlags.FHidden)]
		[DispId(192)]
		void setBorderStyle([In] int Parameter0);

		[DispId(193)]
		[return: MarshalAs(UnmanagedType.IDispatch)]
		object getNextControl([In][MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In] bool Parameter1);

		[DispId(194)]
		bool checkCloseDialog();

		[DispId(195)]
		[return: MarshalAs(UnmanagedType.IDispatch)]
		object getActiveMDIChild();

		[TypeLibFunc(TypeLibFuncFlags.FHidden)]
		[DispId(196)]
		bool getIsMDIContainer();

		[DispId(197)]
		void removeOwnedForm([In][MarshalAs(UnmanagedType.IDispatch)] object Parameter0);

		[DispId(198)]
		void sendToBack();

		[DispId(199)]
		[return: MarshalAs(UnmanagedType.IDispatch)]
		object getParent();

		[TypeLibFunc(TypeLibFuncFlags.FHidden)]
		[DispId(200)]
		void setWindowState([In] int Parameter0);

		[TypeLibFunc(TypeLibFuncFlags.FHidden)]
		[DispId(201)]
		void setKeyPreview([In] bool Parameter0);

		[DispId(202)]
		[return: MarshalAs(UnmanagedType.Struct)]
		object setDesktopLocation([In][MarshalAs(UnmanagedType.Struct)] [Out] ref object Parameter0, [Optional] [MarshalAs(UnmanagedType.Struct)] [In][Out] ref object Parameter1);

		[TypeLibFunc(TypeLibFuncFlags.FHidden)]
		[DispId(203)]
		bool shouldPersistBackColor();

		[DispId(204)]
		[return: MarshalAs(UnmanagedType.IDispatch)]
		object getDisplayRect();

		[TypeLibFunc(TypeLibFuncFlags.FHidden)]
		[DispId(205)]
		bool shouldPersistForeColor();

		/// <summary>
		/// The data object goes out as IDispatch and the effect flags go out as an integer. The
		/// integer result is returned unchanged.
		/// </summary>
		[DispId(206)]
		int doDragDrop([In][MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In] int Parameter1);

		[TypeLibFunc(TypeLibFuncFlags.FHidden)]
		[DispId(207)]
		bool getShowInTaskbar();

		[DispId(208)]
		[return: MarshalAs(UnmanagedType.IDispatch)]
		object getMDIParent();

		/// <summary>
		/// The handler object is sent to the server as an automation pointer. removeOnDestroyHandle
		/// takes the same kind of argument, so callers should keep the reference they registered in
		/// order to pass it back.
		/// </summary>
		[DispId(209)]
		void addOnDestroyHandle([In][MarshalAs(UnmanagedType.IDispatch)] object Parameter0);

		[DispId(210)]
		void suspendLayout();

		[DispId(211)]
		[return: MarshalAs(UnmanagedType.IDispatch)]
		object getControl([In] int Parameter0);

		[DispId(212)]
		[return: MarshalAs(UnmanagedType.IDispatch)]
		object getRegion();

		/// <summary>
		/// This method has the same shape as setDesktopBounds: one required by-reference VARIANT
		/// followed by three optional ones, all of which the server may overwrite.
		/// </summary>
		[DispId(213)]
		[return: MarshalAs(UnmanagedType.Struct)]
		object setBounds([In][MarshalAs(UnmanagedType.Struct)] [Out] ref object Parameter0, [Optional] [MarshalAs(UnmanagedType.Struct)] [In][Out] ref object Parameter1, [Optional] [MarshalAs(UnmanagedType.Struct)] [In][Out] ref object Parameter2, [Optional] [MarshalAs(UnmanagedType.Struct)] [In][Out] ref object Parameter3);

		[DispId(214)]
		void addOwnedForm([In][MarshalAs(UnmanagedType.IDispatch)] object Parameter0);

		[TypeLibFunc(TypeLibFuncFlags.FHidden)]
		[DispId(215)]
		[return: MarshalAs(UnmanagedType.IDispatch)]
		object getAutoScaleBaseSize();

		[TypeLibFunc(TypeLibFuncFlags.FHidden)]
		[DispId(216)]
		[return: MarshalAs(UnmanagedType.IDispatch)]
		object getAutoScrollMargin();

		[DispId(217)]
		bool getIsMenuBarContainer();

		[DispId(218)]
		void notify();

		/// <summary>
		/// Takes a plain integer. It pairs with getDialogResult, which returns the same integer
		/// form.
		/// </summary>
		[DispId(219)]
		void setDialogResult([In] int Parameter0);

		[DispId(220)]
		[return: MarshalAs(UnmanagedType.IDispatch)]
		object getChildAtPoint([In][MarshalAs(UnmanagedType.IDispatch)] object Parameter0);

		[DispId(221)]
		[return: MarshalAs(UnmanagedType.Struct)]
		object getMDIChildren();

		[DispId(222)]
		bool getDesignMode();

		[DispId(224)]
		bool contains([In][MarshalAs(UnmanagedType.IDispatch)] object Parameter0);

		[TypeLibFunc(TypeLibFuncFlags.FHidden)]
		[DispId(225)]
		bool getKeyPreview();

		[DispId(226)]
		[return: MarshalAs(UnmanagedType.Struct)]
		object getOwnedForms();

		[DispId(227)]
		[return: MarshalAs(UnmanagedType.IDispatch)]
		object pointToScreen([In][MarshalAs(UnmanagedType.IDispatch)] object Parameter0);

		[DispId(228)]
		[return: MarshalAs(UnmanagedType.Struct)]
		object performLayout([Optional] [MarshalAs(UnmanagedType.Struct)] [In][Out] ref object Parameter0);

		[DispId(229)]
		[return: MarshalAs(UnmanagedType.IDispatch)]
		object rectToScreen([In][MarshalAs(UnmanagedType.IDispatch)] object Parameter0);

		[DispId(230)]
		[return: MarshalAs(UnmanagedType.IDispatch)]
		object getPalette();

		[DispId(231)]
		bool getCreated();

		[DispId(232)]
		[return: MarshalAs(UnmanagedType.IDispatch)]
		object getContainer();

		[DispId(233)]
		void setComponentSite([In][MarshalAs(UnmanagedType.IDispatch)] object Parameter0);

		[TypeLibFunc(TypeLibFuncFlags.FHidden)]
		[DispId(234)]
		bool getAutoScale();

		[DispId(235)]
		[return: MarshalAs(UnmanagedType.IDispatch)]
		object getBrush();

		/// <summary>
		/// Both coordinates travel as plain integers, in order. For example, setLocation(10, 20)
		/// sends 10 first and 20 second, with nothing written back, unlike the VARIANT-based
		/// setDesktopLocation.
		/// </summary>
		[DispId(236)]
		void setLocation([In] int Parameter0, [In] int Parameter1);

		[DispId(237)]
		[return: MarshalAs(UnmanagedType.IDispatch)]
		object getClass();

		[DispId(238)]
		bool getModal();

		[DispId(239)]
		bool getTopLevel();

		[DispId(240)]
		[return: MarshalAs(UnmanagedType.IDispatch)]
		object getOwner();

		[DispId(241)]
		int getRight();

		[TypeLibFunc(TypeLibFuncFlags.FHidden)]
		[DispId(242)]
		bool shouldPersistFont();

		[DispId(243)]
		int getWidth();

		[TypeLibFunc(TypeLibFuncFlags.FHidden)]
		[DispId(244)]
		void setTopMost([In] bool Parameter0);

		[TypeLibFunc(TypeLibFuncFlags.FHidden)]
		[DispId(245)]
		void setIcon([In][MarshalAs(UnmanagedType.IDispatch)] object Parameter0);

		[DispId(246)]
		void setLeft([In] int Parameter0);

		[TypeLibFunc(TypeLibFuncFlags.FHidden)]
		[DispId(247)]
		void setMenu([In][MarshalAs(UnmanagedType.IDispatch)] object Parameter0);

		[DispId(248)]
		void setName([In][MarshalAs(UnmanagedType.BStr)] string Parameter0);

		/// <summary>
		/// The two integers are sent positionally, so setSize(300, 200) delivers 300 as the first
		/// argument and 200 as the second.
		/// </summary>
		[DispId(249)]
		void setSize([In] int Parameter0, [In] int Parameter1);

		[DispId(250)]
		void remove([In][MarshalAs(UnmanagedType.IDispatch)] object Parameter0);

		[TypeLibFunc(TypeLibFuncFlags.FHidden)]
		[DispId(251)]
		bool getMinimizeBox();

		[DispId(252)]
		void notifyAll();

		[DispId(253)]
		void componentChanged();

		[DispId(254)]
		void setNewControls([In][MarshalAs(UnmanagedType.Struct)] object Parameter0);

		[DispId(255)]
		void select();

		[DispId(256)]
		void setTop([In] int Parameter0);

		[DispId(257)]
		bool getInvokeRequired();

		[DispId(258)]
		void setTopLevel([In] bool Parameter0);

		[DispId(259)]
		void setHeight([In] int Parameter0);

		/// <summary>
		/// The single argument may be omitted. The result is a VARIANT, not the integer form used
		/// by getDialogResult and setDialogResult.
		/// </summary>
		[DispId(260)]
		[return: MarshalAs(UnmanagedType.Struct)]
		object showDialog([Optional] [MarshalAs(UnmanagedType.Struct)] [In][Out] ref object Parameter0);

		[DispId(261)]
		void layoutMDI([In] int Parameter0);

		[TypeLibFunc(TypeLibFuncFlags.FHidden)]
		[DispId(262)]
		bool getMaximizeBox();

		/// <summary>
		/// The argument must be the object given to addOnCreateHandle for the server to match it.
		/// This interface does not say what the server does with an unknown one.
		/// </summary>
		[DispId(263)]
		void removeOnCreateHandle([In][MarshalAs(UnmanagedType.IDispatch)] object Parameter0);

		[TypeLibFunc(TypeLibFuncFlags.FHidden)]
		[DispId(264)]
		void setMinimizeBox([In] bool Parameter0);

		[DispId(265)]
		void update();

		[TypeLibFunc(TypeLibFuncFlags.FHidden)]
		[DispId(266)]
		void setAutoScroll([In] bool Parameter0);

		[DispId(267)]
		void removeOnDispose([In][MarshalAs(UnmanagedType.IDispatch)] object Parameter0);

		[DispId(268)]
		int getControlCount();

		[DispId(269)]
		[return: MarshalAs(UnmanagedType.IDispatch)]
		object getComponentSite();

		[DispId(270)]
		int getControlIndex();

		[TypeLibFunc(TypeLibFuncFlags.FHidden)]
		[DispId(271)]
		void setCancelButton([In][MarshalAs(UnmanagedType.IDispatch)] object Parameter0);

		[DispId(272)]
		[return: MarshalAs(UnmanagedType.IDispatch)]
		object getDesktopLocation();

		[TypeLibFunc(TypeLibFuncFlags.FHidden)]
		[DispId(273)]
		void setAcceptButton([In][MarshalAs(UnmanagedType.IDispatch)] object Parameter0);

		[TypeLibFunc(TypeLibFuncFlags.FHidden)]
		[DispId(274)]
		void resetFont();

		[TypeLibFunc(TypeLibFuncFlags.FHidden)]
		[DispId(275)]
		void setMaximizeBox([In] bool Parameter0);

		[TypeLibFunc(TypeLibFuncFlags.FHidden)]
		[DispId(276)]
		void setStartPosition([In] int Parameter0);

		[TypeLibFunc(TypeLibFuncFlags.FHidden)]
		[DispId(277)]
		bool getTopMost();

		[TypeLibFunc(TypeLibFuncFlags.FHidden)]
		[DispId(278)]
		void setHelpButton([In] bool Parameter0);

		[DispId(279)]
		bool canFocus();

		[TypeLibFunc(TypeLibFuncFlags.FHidden)]
		[DispId(280)]
		void setAutoScrollPosition([In][MarshalAs(UnmanagedType.IDispatch)] object Parameter0);

		[TypeLibFunc(TypeLibFuncFlags.FHidden)]
		[DispId(281)]
		void resetBackColor();

		[TypeLibFunc(TypeLibFuncFlags.FHidden)]
		[DispId(282)]
		int getPaletteMode();

		[DispId(283)]
		bool getDisposing();

		/// <summary>
		/// This is a dispatched call to the server. The interface does not implement IDisposable,
		/// so using statements do not apply, and the wrapper's COM reference is released separately
		/// from this call.
		/// </summary>
		[DispId(284)]
		void dispose();

		/// <summary>
		/// Like the other add and remove pairs, the object passed here is what removeOnDispose has
		/// to receive later.
		/// </summary>
		[DispId(285)]
		void addOnDispose([In][MarshalAs(UnmanagedType.IDispatch)] object Parameter0);

		[DispId(286)]
		void createControl();

		[TypeLibFunc(TypeLibFuncFlags.FHidden)]
		[DispId(287)]
		bool getAutoScroll();

		[DispId(288)]
		void setCapture([In] bool Parameter0);

		[DispId(289)]
		void removeOnDestroyHandle([In][MarshalAs(UnmanagedType.IDispatch)] object Parameter0);

		[DispId(290)]
		void bringToFront();

		/// <summary>
		/// This is the last member, and the DispIds here reach 291. Members can be reordered or
		/// added without affecting dispatch, but an existing member's number must not change, or
		/// calls will reach a different server member.
		/// </summary>
		[DispId(291)]
		void timeTriggered([In][MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
	}
}
