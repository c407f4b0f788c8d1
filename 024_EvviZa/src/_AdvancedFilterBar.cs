/*
 * Declares, for .NET code, the dispatch interface of a COM object so that managed callers can
 * reach its members through late-bound IDispatch calls. Each member is matched to the component by
 * its DispId, not by its name or position. Arguments and results are converted according to their
 * MarshalAs attributes: IDispatch for object references, VARIANT (UnmanagedType.Struct) for
 * loosely typed values, and BSTR for strings. No shared state or required call order is declared
 * here. A caller obtains the COM object, casts it to this interface, and then calls members as
 * ordinary C# methods.
 */
using System;
using System.Runtime.InteropServices;

namespace EvviZa
{
	/// <summary>
	/// ComImport means there is no managed body, so the runtime forwards every call to the
	/// underlying COM object. The Guid is the interface identifier requested when a COM object is
	/// cast to this type, so it must match the component exactly or the cast fails.
	/// InterfaceIsIDispatch routes each call through IDispatch::Invoke using the member's DispId.
	/// Reordering members here is therefore harmless, but changing a DispId sends the call to a
	/// different member of the component.
	/// </summary>
	[ComImport, Guid("59016AAB-5C61-4A5D-BCFA-871D689F8609"), TypeLibType(TypeLibTypeFlags.FDispatchable), InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
	public interface _AdvancedFilterBar
	{
		/// <summary>
		/// The argument is passed as an IDispatch pointer, so a managed object given here reaches
		/// the component through a COM callable wrapper. The void return means the caller gets
		/// nothing back.
		/// </summary>
		[DispId(100), PreserveSig]
		void add([MarshalAs(UnmanagedType.IDispatch), In] object Parameter0);
		[DispId(102), PreserveSig]
		void hide();
		[DispId(103), PreserveSig]
		void show();
		/// <summary>
		/// Both arguments are VARIANTs passed by reference and marked Optional. A C# caller may
		/// omit them, and Type.Missing is then sent. Any value the component writes into a passed
		/// variable is copied back to the caller after the call. The result is also a VARIANT, so
		/// callers cast the returned object to the type they expect.
		/// </summary>
		[DispId(105), PreserveSig]
		[return: MarshalAs(UnmanagedType.Struct)]
		object wait([MarshalAs(UnmanagedType.Struct), In, Out, Optional] ref object Parameter0, [MarshalAs(UnmanagedType.Struct), In, Out, Optional] ref object Parameter1);
		/// <summary>
		/// All three arguments and the result are 32-bit integers passed by value, so the returned
		/// number is the only thing the caller sees back from this call.
		/// </summary>
		[DispId(106), PreserveSig]
		int sendMessage([In] int Parameter0, [In] int Parameter1, [In] int Parameter2);
		/// <summary>
		/// The component's boolean result arrives as a VARIANT boolean and is converted to a .NET
		/// bool before the method returns.
		/// </summary>
		[DispId(107), PreserveSig]
		bool getRecreatingHandle();
		[DispId(108), PreserveSig]
		bool getIsMDIChild();
		/// <summary>
		/// Hidden members like this one are flagged so object browsers do not list them. Their
		/// DispId still dispatches normally, so C# can call them just like the visible members.
		/// </summary>
		[TypeLibFunc(TypeLibFuncFlags.FHidden), DispId(109), PreserveSig]
		bool getHelpButton();
		[TypeLibFunc(TypeLibFuncFlags.FHidden), DispId(110), PreserveSig]
		void setPaletteMode([In] int Parameter0);
		[DispId(112), PreserveSig]
		void setParent([MarshalAs(UnmanagedType.IDispatch), In] object Parameter0);
		[TypeLibFunc(TypeLibFuncFlags.FHidden), DispId(113), PreserveSig]
		void resetForeColor();
		[DispId(114), PreserveSig]
		void close();
		[DispId(115), PreserveSig]
		bool focus();
		/// <summary>
		/// The returned IDispatch is wrapped in a runtime callable wrapper. The caller holds a COM
		/// reference through that wrapper until it is released or collected.
		/// </summary>
		[DispId(116), PreserveSig]
		[return: MarshalAs(UnmanagedType.IDispatch)]
		object createWindowGraphics();
		[TypeLibFunc(TypeLibFuncFlags.FHidden), DispId(117), PreserveSig]
		int getStartPosition();
		/// <summary>
		/// Parameter0 is required and Parameter1 is optional. For example, scale(ref x) sends x
		/// together with Type.Missing for the second slot, and afterwards x holds whatever the
		/// component wrote back.
		/// </summary>
		[DispId(118), PreserveSig]
		[return: MarshalAs(UnmanagedType.Struct)]
		object scale([MarshalAs(UnmanagedType.Struct), In, Out] ref object Parameter0, [MarshalAs(UnmanagedType.Struct), In, Out, Optional] ref object Parameter1);
		[DispId(119), PreserveSig]
		void setMDIParent([MarshalAs(UnmanagedType.IDispatch), In] object Parameter0);
		[DispId(120), PreserveSig]
		int getBottom();
		[DispId(121), PreserveSig]
		[return: MarshalAs(UnmanagedType.IDispatch)]
		object getBounds();
		[TypeLibFunc(TypeLibFuncFlags.FHidden), DispId(122), PreserveSig]
		void setPaletteSource([MarshalAs(UnmanagedType.IDispatch), In] object Parameter0);
		[DispId(123), PreserveSig]
		void resumeLayout();
		/// <summary>
		/// This call, together with toString and equals, is dispatched to the component by its
		/// DispId. These members are separate from the wrapper's managed GetHashCode, ToString and
		/// Equals, which C# uses for ordinary hashing and string conversion.
		/// </summary>
		[DispId(124), PreserveSig]
		int hashCode();
		[DispId(125), PreserveSig]
		void addOnCreateHandle([MarshalAs(UnmanagedType.IDispatch), In] object Parameter0);
		[DispId(126), PreserveSig]
		void setRegion([MarshalAs(UnmanagedType.IDispatch), In] object Parameter0);
		[DispId(127), PreserveSig]
		void notifyPaletteChange();
		[TypeLibFunc(TypeLibFuncFlags.FHidden), DispId(128), PreserveSig]
		void setControlBox([In] bool Parameter0);
		[DispId(130), PreserveSig]
		bool canSelect();
		[DispId(131), PreserveSig]
		bool getCapture();
		/// <summary>
		/// The result is a VARIANT, and its runtime type depends on what the component places in
		/// it. Callers should test that type before casting.
		/// </summary>
		[DispId(132), PreserveSig]
		[return: MarshalAs(UnmanagedType.Struct)]
		object getControls();
		[DispId(133), PreserveSig]
		[return: MarshalAs(UnmanagedType.IDispatch)]
		object pointToClient([MarshalAs(UnmanagedType.IDispatch), In] object Parameter0);
		/// <summary>
		/// Like the other ref-VARIANT setters, this method returns a VARIANT and may write back
		/// into the passed arguments, so the caller's variables can change after the call.
		/// </summary>
		[DispId(134), PreserveSig]
		[return: MarshalAs(UnmanagedType.Struct)]
		object setClientSize([MarshalAs(UnmanagedType.Struct), In, Out] ref object Parameter0, [MarshalAs(UnmanagedType.Struct), In, Out, Optional] ref object Parameter1);
		[DispId(135), PreserveSig]
		int getDialogResult();
		[DispId(136), PreserveSig]
		[return: MarshalAs(UnmanagedType.IDispatch)]
		object rectToClient([MarshalAs(UnmanagedType.IDispatch), In] object Parameter0);
		[DispId(137), PreserveSig]
		[return: MarshalAs(UnmanagedType.IDispatch)]
		object getMDIClient();
		[DispId(138), PreserveSig]
		bool getFocused();
		[DispId(139), PreserveSig]
		void setBrush([MarshalAs(UnmanagedType.IDispatch), In] object Parameter0);
		[DispId(140), PreserveSig]
		void setActiveControl([MarshalAs(UnmanagedType.IDispatch), In] object Parameter0);
		[TypeLibFunc(TypeLibFuncFlags.FHidden), DispId(141), PreserveSig]
		void setIsMDIContainer([In] bool Parameter0);
		/// <summary>
		/// The four bools are positional and share a single type. Swapping two of them still
		/// compiles but changes what is sent, because the component reads them by order alone.
		/// </summary>
		[DispId(142), PreserveSig]
		bool selectNextControl([MarshalAs(UnmanagedType.IDispatch), In] object Parameter0, [In] bool Parameter1, [In] bool Parameter2, [In] bool Parameter3, [In] bool Parameter4);
		[DispId(143), PreserveSig]
		void setOwner([MarshalAs(UnmanagedType.IDispatch), In] object Parameter0);
		[TypeLibFunc(TypeLibFuncFlags.FHidden), DispId(144), PreserveSig]
		bool shouldPersistAutoScrollPosition();
		/// <summary>
		/// The width travels as a plain 32-bit int by value. Nothing is written back.
		/// </summary>
		[DispId(145), PreserveSig]
		void setWidth([In] int Parameter0);
		[TypeLibFunc(TypeLibFuncFlags.FHidden), DispId(146), PreserveSig]
		[return: MarshalAs(UnmanagedType.IDispatch)]
		object getAutoScrollPosition();
		[DispId(148), PreserveSig]
		[return: MarshalAs(UnmanagedType.IDispatch)]
		object getParentForm();
		[TypeLibFunc(TypeLibFuncFlags.FHidden), DispId(149), PreserveSig]
		void setAutoScale([In] bool Parameter0);
		[TypeLibFunc(TypeLibFuncFlags.FHidden), DispId(150), PreserveSig]
		bool getControlBox();
		/// <summary>
		/// The VARIANT here is passed by value (In only), so unlike the ref setters around it,
		/// nothing the component changes is copied back to the caller.
		/// </summary>
		[DispId(151), PreserveSig]
		void setControls([MarshalAs(UnmanagedType.Struct), In] object Parameter0);
		/// <summary>
		/// Parameter0 is a required ref VARIANT. A changed value written by the component is
		/// visible to the caller afterwards, and a further VARIANT is returned.
		/// </summary>
		[DispId(152), PreserveSig]
		[return: MarshalAs(UnmanagedType.Struct)]
		object setAutoScaleBaseSize([MarshalAs(UnmanagedType.Struct), In, Out] ref object Parameter0);
		[DispId(153), PreserveSig]
		[return: MarshalAs(UnmanagedType.Struct)]
		object setAutoScrollMargin([MarshalAs(UnmanagedType.Struct), In, Out] ref object Parameter0, [MarshalAs(UnmanagedType.Struct), In, Out, Optional] ref object Parameter1);
		/// <summary>
		/// Boolean getters such as this one take no arguments. Each result comes straight from a
		/// single Invoke on the component.
		/// </summary>
		[DispId(154), PreserveSig]
		bool getHandleCreated();
		[TypeLibFunc(TypeLibFuncFlags.FHidden), DispId(155), PreserveSig]
		[return: MarshalAs(UnmanagedType.IDispatch)]
		object getPaletteSource();
		[DispId(156), PreserveSig]
		[return: MarshalAs(UnmanagedType.IDispatch)]
		object getClientRect();
		[TypeLibFunc(TypeLibFuncFlags.FHidden), DispId(157), PreserveSig]
		[return: MarshalAs(UnmanagedType.IDispatch)]
		object getClientSize();
		/// <summary>
		/// Only the first of the four ref VARIANTs is required. For example, setDesktopBounds(ref
		/// a) sends a followed by three Type.Missing values. Whether the component accepts the
		/// omitted slots is decided on its side.
		/// </summary>
		[DispId(158), PreserveSig]
		[return: MarshalAs(UnmanagedType.Struct)]
		object setDesktopBounds([MarshalAs(UnmanagedType.Struct), In, Out] ref object Parameter0, [MarshalAs(UnmanagedType.Struct), In, Out, Optional] ref object Parameter1, [MarshalAs(UnmanagedType.Struct), In, Out, Optional] ref object Parameter2, [MarshalAs(UnmanagedType.Struct), In, Out, Optional] ref object Parameter3);
		[DispId(159), PreserveSig]
		int getHandle();
		[DispId(161), PreserveSig]
		int getHeight();
		[DispId(162), PreserveSig]
		[return: MarshalAs(UnmanagedType.Struct)]
		object createGraphics([MarshalAs(UnmanagedType.Struct), In, Out, Optional] ref object Parameter0);
		[DispId(163), PreserveSig]
		bool preProcessMessage([MarshalAs(UnmanagedType.IDispatch), In] object Parameter0);
		[DispId(164), PreserveSig]
		[return: MarshalAs(UnmanagedType.IDispatch)]
		object getTopLevelControl();
		/// <summary>
		/// The @ prefix only escapes the identifier in C#. The member is still toString, and its
		/// BSTR result is converted to a .NET string.
		/// </summary>
		[DispId(165), PreserveSig]
		[return: MarshalAs(UnmanagedType.BStr)]
		string @toString();
		[DispId(166), PreserveSig]
		void setControlIndex([In] int Parameter0);
		/// <summary>
		/// The managed call returns only after IDispatch::Invoke returns, whatever the member's
		/// name suggests. Both ref arguments may be updated on return.
		/// </summary>
		[DispId(167), PreserveSig]
		[return: MarshalAs(UnmanagedType.Struct)]
		object invokeAsync([MarshalAs(UnmanagedType.Struct), In, Out] ref object Parameter0, [MarshalAs(UnmanagedType.Struct), In, Out, Optional] ref object Parameter1);
		[DispId(168), PreserveSig]
		bool equals([MarshalAs(UnmanagedType.IDispatch), In] object Parameter0);
		[DispId(169), PreserveSig]
		[return: MarshalAs(UnmanagedType.IDispatch)]
		object getMergedMenu();
		[DispId(170), PreserveSig]
		[return: MarshalAs(UnmanagedType.IDispatch)]
		object getActiveControl();
		/// <summary>
		/// Takes no arguments and returns the component's answer as a converted bool.
		/// </summary>
		[DispId(172), PreserveSig]
		bool getAcceptsChildren();
		[DispId(173), PreserveSig]
		bool getChildOf([MarshalAs(UnmanagedType.IDispatch), In] object Parameter0);
		[TypeLibFunc(TypeLibFuncFlags.FHidden), DispId(174), PreserveSig]
		int getBorderStyle();
		[DispId(175), PreserveSig]
		int getTop();
		/// <summary>
		/// Both the argument and the result are IDispatch references. A non-null result must be
		/// cast to a concrete interface before its members can be called from C#.
		/// </summary>
		[DispId(176), PreserveSig]
		[return: MarshalAs(UnmanagedType.IDispatch)]
		object getService([MarshalAs(UnmanagedType.IDispatch), In] object Parameter0);
		[DispId(177), PreserveSig]
		[return: MarshalAs(UnmanagedType.IDispatch)]
		object getForm();
		[TypeLibFunc(TypeLibFuncFlags.FHidden), DispId(178), PreserveSig]
		[return: MarshalAs(UnmanagedType.IDispatch)]
		object getIcon();
		[DispId(179), PreserveSig]
		int getLeft();
		[TypeLibFunc(TypeLibFuncFlags.FHidden), DispId(180), PreserveSig]
		[return: MarshalAs(UnmanagedType.IDispatch)]
		object getMenu();
		[DispId(181), PreserveSig]
		[return: MarshalAs(UnmanagedType.BStr)]
		string getName();
		/// <summary>
		/// The .NET string is converted to a BSTR for the duration of the call, and a null string
		/// is sent as a null BSTR.
		/// </summary>
		[DispId(182), PreserveSig]
		void setCurrentProjectFilterActive([MarshalAs(UnmanagedType.BStr), In] string Parameter0);
		[TypeLibFunc(TypeLibFuncFlags.FHidden), DispId(183), PreserveSig]
		[return: MarshalAs(UnmanagedType.IDispatch)]
		object getCancelButton();
		[TypeLibFunc(TypeLibFuncFlags.FHidden), DispId(184), PreserveSig]
		void setShowInTaskbar([In] bool Parameter0);
		[TypeLibFunc(TypeLibFuncFlags.FHidden), DispId(185), PreserveSig]
		[return: MarshalAs(UnmanagedType.IDispatch)]
		object getAcceptButton();
		[DispId(186), PreserveSig]
		[return: MarshalAs(UnmanagedType.IDispatch)]
		object getDesktopBounds();
		[TypeLibFunc(TypeLibFuncFlags.FHidden), DispId(188), PreserveSig]
		int getWindowState();
		[DispId(189), PreserveSig]
		[return: MarshalAs(UnmanagedType.Struct)]
		object getTabList();
		/// <summary>
		/// The single optional ref VARIANT may be omitted, in which case Type.Missing is sent in
		/// its place.
		/// </summary>
		[DispId(191), PreserveSig]
		[return: MarshalAs(UnmanagedType.Struct)]
		object invalidate([MarshalAs(UnmanagedType.Struct), In, Out, Optional] ref object Parameter0);
		/// <summary>
		/// The string key travels as a BSTR, and the resource comes back as an IDispatch reference,
		/// or null if the component returns none.
		/// </summary>
		[DispId(192), PreserveSig]
		[return: MarshalAs(UnmanagedType.IDispatch)]
		object getResource([MarshalAs(UnmanagedType.BStr), In] string Parameter0);
		/// <summary>
		/// Parameter0 is required and Parameter1 is optional, and both can be rewritten by the
		/// component. The VARIANT result still needs casting by the caller.
		/// </summary>
		[DispId(193), PreserveSig]
		[return: MarshalAs(UnmanagedType.Struct)]
		object invoke([MarshalAs(UnmanagedType.Struct), In, Out] ref object Parameter0, [MarshalAs(UnmanagedType.Struct), In, Out, Optional] ref object Parameter1);
		[TypeLibFunc(TypeLibFuncFlags.FHidden), DispId(194), PreserveSig]
		void setBorderStyle([In] int Parameter0);
		/// <summary>
		/// Takes an IDispatch reference followed by a bool, in that order, and returns another
		/// IDispatch reference.
		/// </summary>
		[DispId(195), PreserveSig]
		[return: MarshalAs(UnmanagedType.IDispatch)]
		object getNextControl([MarshalAs(UnmanagedType.IDispatch), In] object Parameter0, [In] bool Parameter1);
		[DispId(196), PreserveSig]
		bool checkCloseDialog();
		[DispId(197), PreserveSig]
		[return: MarshalAs(UnmanagedType.IDispatch)]
		object getActiveMDIChild();
		[TypeLibFunc(TypeLibFuncFlags.FHidden), DispId(198), PreserveSig]
		bool getIsMDIContainer();
		[DispId(199), PreserveSig]
		void removeOwnedForm([MarshalAs(UnmanagedType.IDispatch), In] object Parameter0);
		[DispId(200), PreserveSig]
		void sendToBack();
		[DispId(201), PreserveSig]
		[return: MarshalAs(UnmanagedType.IDispatch)]
		object getParent();
		[TypeLibFunc(TypeLibFuncFlags.FHidden), DispId(202), PreserveSig]
		void setWindowState([In] int Parameter0);
		[TypeLibFunc(TypeLibFuncFlags.FHidden), DispId(203), PreserveSig]
		void setKeyPreview([In] bool Parameter0);
		/// <summary>
		/// Uses the same ref VARIANT pattern as setDesktopBounds, with only the first argument
		/// required.
		/// </summary>
		[DispId(204), PreserveSig]
		[return: MarshalAs(UnmanagedType.Struct)]
		object setDesktopLocation([MarshalAs(UnmanagedType.Struct), In, Out] ref object Parameter0, [MarshalAs(UnmanagedType.Struct), In, Out, Optional] ref object Parameter1);
		[TypeLibFunc(TypeLibFuncFlags.FHidden), DispId(205), PreserveSig]
		bool shouldPersistBackColor();
		[DispId(206), PreserveSig]
		[return: MarshalAs(UnmanagedType.IDispatch)]
		object getDisplayRect();
		[TypeLibFunc(TypeLibFuncFlags.FHidden), DispId(207), PreserveSig]
		bool shouldPersistForeColor();
		/// <summary>
		/// The IDispatch argument comes first and the int second. The int result is passed back
		/// unchanged from the component.
		/// </summary>
		[DispId(208), PreserveSig]
		int doDragDrop([MarshalAs(UnmanagedType.IDispatch), In] object Parameter0, [In] int Parameter1);
		[TypeLibFunc(TypeLibFuncFlags.FHidden), DispId(209), PreserveSig]
		bool getShowInTaskbar();
		[DispId(210), PreserveSig]
		[return: MarshalAs(UnmanagedType.IDispatch)]
		object getMDIParent();
		[DispId(211), PreserveSig]
		void addOnDestroyHandle([MarshalAs(UnmanagedType.IDispatch), In] object Parameter0);
		[DispId(212), PreserveSig]
		void suspendLayout();
		/// <summary>
		/// The index is a plain 32-bit int. The declaration fixes only its type and the IDispatch
		/// result, not which indexes the component accepts.
		/// </summary>
		[DispId(213), PreserveSig]
		[return: MarshalAs(UnmanagedType.IDispatch)]
		object getControl([In] int Parameter0);
		[DispId(214), PreserveSig]
		[return: MarshalAs(UnmanagedType.IDispatch)]
		object getRegion();
		/// <summary>
		/// Only the first of the four ref VARIANTs is required, and each omitted slot is sent as
		/// Type.Missing.
		/// </summary>
		[DispId(215), PreserveSig]
		[return: MarshalAs(UnmanagedType.Struct)]
		object setBounds([MarshalAs(UnmanagedType.Struct), In, Out] ref object Parameter0, [MarshalAs(UnmanagedType.Struct), In, Out, Optional] ref object Parameter1, [MarshalAs(UnmanagedType.Struct), In, Out, Optional] ref object Parameter2, [MarshalAs(UnmanagedType.Struct), In, Out, Optional] ref object Parameter3);
		[DispId(216), PreserveSig]
		void addOwnedForm([MarshalAs(UnmanagedType.IDispatch), In] object Parameter0);
		[TypeLibFunc(TypeLibFuncFlags.FHidden), DispId(217), PreserveSig]
		[return: MarshalAs(UnmanagedType.IDispatch)]
		object getAutoScaleBaseSize();
		[TypeLibFunc(TypeLibFuncFlags.FHidden), DispId(218), PreserveSig]
		[return: MarshalAs(UnmanagedType.IDispatch)]
		object getAutoScrollMargin();
		[DispId(219), PreserveSig]
		bool getIsMenuBarContainer();
		/// <summary>
		/// Takes no arguments and returns nothing, so any effect happens entirely inside the
		/// component.
		/// </summary>
		[DispId(220), PreserveSig]
		void notify();
		[DispId(221), PreserveSig]
		void setDialogResult([In] int Parameter0);
		[DispId(222), PreserveSig]
		[return: MarshalAs(UnmanagedType.IDispatch)]
		object getChildAtPoint([MarshalAs(UnmanagedType.IDispatch), In] object Parameter0);
		[DispId(223), PreserveSig]
		[return: MarshalAs(UnmanagedType.Struct)]
		object getMDIChildren();
		[DispId(224), PreserveSig]
		bool getDesignMode();
		[DispId(226), PreserveSig]
		bool contains([MarshalAs(UnmanagedType.IDispatch), In] object Parameter0);
		[TypeLibFunc(TypeLibFuncFlags.FHidden), DispId(227), PreserveSig]
		bool getKeyPreview();
		[DispId(228), PreserveSig]
		[return: MarshalAs(UnmanagedType.Struct)]
		object getOwnedForms();
		[DispId(229), PreserveSig]
		[return: MarshalAs(UnmanagedType.IDispatch)]
		object pointToScreen([MarshalAs(UnmanagedType.IDispatch), In] object Parameter0);
		/// <summary>
		/// The optional ref VARIANT may be left out. A VARIANT result is returned either way.
		/// </summary>
		[DispId(230), PreserveSig]
		[return: MarshalAs(UnmanagedType.Struct)]
		object performLayout([MarshalAs(UnmanagedType.Struct), In, Out, Optional] ref object Parameter0);
		[DispId(231), PreserveSig]
		[return: MarshalAs(UnmanagedType.IDispatch)]
		object rectToScreen([MarshalAs(UnmanagedType.IDispatch), In] object Parameter0);
		[DispId(232), PreserveSig]
		[return: MarshalAs(UnmanagedType.IDispatch)]
		object getPalette();
		[DispId(233), PreserveSig]
		bool getCreated();
		[DispId(234), PreserveSig]
		[return: MarshalAs(UnmanagedType.IDispatch)]
		object getContainer();
		[DispId(235), PreserveSig]
		void setComponentSite([MarshalAs(UnmanagedType.IDispatch), In] object Parameter0);
		[TypeLibFunc(TypeLibFuncFlags.FHidden), DispId(236), PreserveSig]
		bool getAutoScale();
		[DispId(237), PreserveSig]
		[return: MarshalAs(UnmanagedType.IDispatch)]
		object getBrush();
		/// <summary>
		/// Unlike setDesktopLocation, both coordinates are plain ints passed by value, so no
		/// VARIANT conversion or write-back takes place.
		/// </summary>
		[DispId(238), PreserveSig]
		void setLocation([In] int Parameter0, [In] int Parameter1);
		[DispId(239), PreserveSig]
		[return: MarshalAs(UnmanagedType.IDispatch)]
		object getClass();
		[DispId(240), PreserveSig]
		bool getModal();
		[DispId(241), PreserveSig]
		bool getTopLevel();
		[DispId(242), PreserveSig]
		[return: MarshalAs(UnmanagedType.IDispatch)]
		object getOwner();
		[DispId(243), PreserveSig]
		int getRight();
		[TypeLibFunc(TypeLibFuncFlags.FHidden), DispId(244), PreserveSig]
		bool shouldPersistFont();
		[DispId(245), PreserveSig]
		int getWidth();
		[TypeLibFunc(TypeLibFuncFlags.FHidden), DispId(246), PreserveSig]
		void setTopMost([In] bool Parameter0);
		[TypeLibFunc(TypeLibFuncFlags.FHidden), DispId(247), PreserveSig]
		void setIcon([MarshalAs(UnmanagedType.IDispatch), In] object Parameter0);
		[DispId(248), PreserveSig]
		void setLeft([In] int Parameter0);
		[TypeLibFunc(TypeLibFuncFlags.FHidden), DispId(249), PreserveSig]
		void setMenu([MarshalAs(UnmanagedType.IDispatch), In] object Parameter0);
		[DispId(250), PreserveSig]
		void setName([MarshalAs(UnmanagedType.BStr), In] string Parameter0);
		/// <summary>
		/// Both values are sent by value, in order. For example, setSize(200, 30) passes 200 as
		/// Parameter0 and 30 as Parameter1.
		/// </summary>
		[DispId(251), PreserveSig]
		void setSize([In] int Parameter0, [In] int Parameter1);
		[DispId(252), PreserveSig]
		void remove([MarshalAs(UnmanagedType.IDispatch), In] object Parameter0);
		[TypeLibFunc(TypeLibFuncFlags.FHidden), DispId(253), PreserveSig]
		bool getMinimizeBox();
		[DispId(254), PreserveSig]
		void notifyAll();
		[DispId(255), PreserveSig]
		void componentChanged();
		/// <summary>
		/// Like setControls, this takes a by-value VARIANT, so the caller's object is never
		/// replaced by the call.
		/// </summary>
		[DispId(256), PreserveSig]
		void setNewControls([MarshalAs(UnmanagedType.Struct), In] object Parameter0);
		[DispId(257), PreserveSig]
		void select();
		[DispId(258), PreserveSig]
		void setTop([In] int Parameter0);
		[DispId(259), PreserveSig]
		bool getInvokeRequired();
		[DispId(260), PreserveSig]
		void setTopLevel([In] bool Parameter0);
		[DispId(261), PreserveSig]
		void setHeight([In] int Parameter0);
		/// <summary>
		/// The managed call blocks until the component's Invoke returns. The optional argument may
		/// be omitted, and the VARIANT result must be cast by the caller.
		/// </summary>
		[DispId(262), PreserveSig]
		[return: MarshalAs(UnmanagedType.Struct)]
		object showDialog([MarshalAs(UnmanagedType.Struct), In, Out, Optional] ref object Parameter0);
		[DispId(263), PreserveSig]
		void layoutMDI([In] int Parameter0);
		[TypeLibFunc(TypeLibFuncFlags.FHidden), DispId(264), PreserveSig]
		bool getMaximizeBox();
		[DispId(265), PreserveSig]
		void removeOnCreateHandle([MarshalAs(UnmanagedType.IDispatch), In] object Parameter0);
		[TypeLibFunc(TypeLibFuncFlags.FHidden), DispId(266), PreserveSig]
		void setMinimizeBox([In] bool Parameter0);
		[DispId(267), PreserveSig]
		void update();
		[TypeLibFunc(TypeLibFuncFlags.FHidden), DispId(268), PreserveSig]
		void setAutoScroll([In] bool Parameter0);
		[DispId(269), PreserveSig]
		void removeOnDispose([MarshalAs(UnmanagedType.IDispatch), In] object Parameter0);
		/// <summary>
		/// Returns a 32-bit int straight from the component, with no conversion beyond the VARIANT
		/// unpacking.
		/// </summary>
		[DispId(270), PreserveSig]
		int getControlCount();
		[DispId(271), PreserveSig]
		[return: MarshalAs(UnmanagedType.IDispatch)]
		object getComponentSite();
		[DispId(272), PreserveSig]
		int getControlIndex();
		[TypeLibFunc(TypeLibFuncFlags.FHidden), DispId(273), PreserveSig]
		void setCancelButton([MarshalAs(UnmanagedType.IDispatch), In] object Parameter0);
		[DispId(274), PreserveSig]
		[return: MarshalAs(UnmanagedType.IDispatch)]
		object getDesktopLocation();
		[TypeLibFunc(TypeLibFuncFlags.FHidden), DispId(275), PreserveSig]
		void setAcceptButton([MarshalAs(UnmanagedType.IDispatch), In] object Parameter0);
		[TypeLibFunc(TypeLibFuncFlags.FHidden), DispId(276), PreserveSig]
		void resetFont();
		[TypeLibFunc(TypeLibFuncFlags.FHidden), DispId(277), PreserveSig]
		void setMaximizeBox([In] bool Parameter0);
		[TypeLibFunc(TypeLibFuncFlags.FHidden), DispId(279), PreserveSig]
		void setStartPosition([In] int Parameter0);
		[TypeLibFunc(TypeLibFuncFlags.FHidden), DispId(280), PreserveSig]
		bool getTopMost();
		[TypeLibFunc(TypeLibFuncFlags.FHidden), DispId(281), PreserveSig]
		void setHelpButton([In] bool Parameter0);
		[DispId(282), PreserveSig]
		bool canFocus();
		[TypeLibFunc(TypeLibFuncFlags.FHidden), DispId(283), PreserveSig]
		void setAutoScrollPosition([MarshalAs(UnmanagedType.IDispatch), In] object Parameter0);
		[TypeLibFunc(TypeLibFuncFlags.FHidden), DispId(284), PreserveSig]
		void resetBackColor();
		[TypeLibFunc(TypeLibFuncFlags.FHidden), DispId(285), PreserveSig]
		int getPaletteMode();
		[DispId(286), PreserveSig]
		bool getDisposing();
		/// <summary>
		/// This is the component's own dispose member, not IDisposable. Calling it does not release
		/// the COM reference held by the wrapper; Marshal.ReleaseComObject does that.
		/// </summary>
		[DispId(287), PreserveSig]
		void dispose();
		/// <summary>
		/// The IDispatch argument is exposed to the component for the call. A managed object passed
		/// here is reachable from COM through its callable wrapper.
		/// </summary>
		[DispId(288), PreserveSig]
		void addOnDispose([MarshalAs(UnmanagedType.IDispatch), In] object Parameter0);
		[DispId(289), PreserveSig]
		void createControl();
		[TypeLibFunc(TypeLibFuncFlags.FHidden), DispId(290), PreserveSig]
		bool getAutoScroll();
		[DispId(291), PreserveSig]
		void setCapture([In] bool Parameter0);
		[DispId(292), PreserveSig]
		void removeOnDestroyHandle([MarshalAs(UnmanagedType.IDispatch), In] object Parameter0);
		/// <summary>
		/// Takes no arguments and returns nothing, dispatched through the same IDispatch path as
		/// every other member.
		/// </summary>
		[DispId(293), PreserveSig]
		void bringToFront();
	}
}
