namespace EvviZa {
    using System;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;
    
    
    /// <summary>
    ///FilterConditionClass COM 类
    ///CLSID: {40AA0E53-E4A5-44AA-8CE0-A5CA48B56F1F}
    ///</summary>
    [ClassInterface(ClassInterfaceType.None)]
    [Guid("40AA0E53-E4A5-44AA-8CE0-A5CA48B56F1F")]
    [TypeLibType(TypeLibTypeFlags.FCanCreate | TypeLibTypeFlags.FControl)]
    [ComSourceInterfaces("EvviZa._FilterConditionEvents\0\0")]
    [ComImport()]
    public class FilterConditionClass : _FilterCondition, FilterCondition, _FilterConditionEvents_Event {
        
        /// <summary>
        ///_FilterCondition.add 的内部接口假定
        ///</summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(100)]
        public virtual extern void @add([In] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        
        /// <summary>
        ///_FilterCondition.hide 的内部接口假定
        ///</summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(102)]
        public virtual extern void hide();
        
        /// <summary>
        ///_FilterCondition.show 的内部接口假定
        ///</summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(103)]
        public virtual extern void show();
        
        /// <summary>
        ///_FilterCondition.wait 的内部接口假定
        ///</summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(105)]
        [return: MarshalAs(UnmanagedType.Struct)]
        public virtual extern object wait([MarshalAs(UnmanagedType.Struct)] [Optional] [In] [Out] ref object Parameter0, [MarshalAs(UnmanagedType.Struct)] [Optional] [In] [Out] ref object Parameter1);
        
        /// <summary>
        ///_FilterCondition.sendMessage 的内部接口假定
        ///</summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(106)]
        public virtual extern int sendMessage([In] int Parameter0, [In] int Parameter1, [In] int Parameter2);
        
        /// <summary>
        ///_FilterCondition.getRecreatingHandle 的内部接口假定
        ///</summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(107)]
        public virtual extern bool getRecreatingHandle();
        
        /// <summary>
        ///_FilterCondition.getIsMDIChild 的内部接口假定
        ///</summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(108)]
        public virtual extern bool getIsMDIChild();
        
        /// <summary>
        ///_FilterCondition.getHelpButton 的内部接口假定
        ///</summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(109)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        public virtual extern bool getHelpButton();
        
        /// <summary>
        ///_FilterCondition.setPaletteMode 的内部接口假定
        ///</summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(110)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        public virtual extern void setPaletteMode([In] int Parameter0);
        
        /// <summary>
        ///_FilterCondition.setParent 的内部接口假定
        ///</summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(112)]
        public virtual extern void setParent([In] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        
        /// <summary>
        ///_FilterCondition.resetForeColor 的内部接口假定
        ///</summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(113)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        public virtual extern void resetForeColor();
        
        /// <summary>
        ///_FilterCondition.close 的内部接口假定
        ///</summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(114)]
        public virtual extern void close();
        
        /// <summary>
        ///_FilterCondition.focus 的内部接口假定
        ///</summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(115)]
        public virtual extern bool focus();
        
        /// <summary>
        ///_FilterCondition.createWindowGraphics 的内部接口假定
        ///</summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(116)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object createWindowGraphics();
        
        /// <summary>
        ///_FilterCondition.getStartPosition 的内部接口假定
        ///</summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(117)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        public virtual extern int getStartPosition();
        
        /// <summary>
        ///_FilterCondition.scale 的内部接口假定
        ///</summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(118)]
        [return: MarshalAs(UnmanagedType.Struct)]
        public virtual extern object scale([MarshalAs(UnmanagedType.Struct)] [In] [Out] ref object Parameter0, [MarshalAs(UnmanagedType.Struct)] [Optional] [In] [Out] ref object Parameter1);
        
        /// <summary>
        ///_FilterCondition.removeOnEnable 的内部接口假定
        ///</summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(119)]
        public virtual extern void removeOnEnable([In] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        
        /// <summary>
        ///_FilterCondition.setMDIParent 的内部接口假定
        ///</summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(120)]
        public virtual extern void setMDIParent([In] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        
        /// <summary>
        ///_FilterCondition.getBottom 的内部接口假定
        ///</summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(121)]
        public virtual extern int getBottom();
        
        /// <summary>
        ///_FilterCondition.getBounds 的内部接口假定
        ///</summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(122)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object getBounds();
        
        /// <summary>
        ///_FilterCondition.setPaletteSource 的内部接口假定
        ///</summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(123)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        public virtual extern void setPaletteSource([In] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        
        /// <summary>
        ///_FilterCondition.resumeLayout 的内部接口假定
        ///</summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(124)]
        public virtual extern void resumeLayout();
        
        /// <summary>
        ///_FilterCondition.hashCode 的内部接口假定
        ///</summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(125)]
        public virtual extern int hashCode();
        
        /// <summary>
        ///_FilterCondition.addOnCreateHandle 的内部接口假定
        ///</summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(126)]
        public virtual extern void addOnCreateHandle([In] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        
        /// <summary>
        ///_FilterCondition.setRegion 的内部接口假定
        ///</summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(127)]
        public virtual extern void setRegion([In] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        
        /// <summary>
        ///_FilterCondition.notifyPaletteChange 的内部接口假定
        ///</summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(128)]
        public virtual extern void notifyPaletteChange();
        
        /// <summary>
        ///_FilterCondition.setControlBox 的内部接口假定
        ///</summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(129)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        public virtual extern void setControlBox([In] bool Parameter0);
        
        /// <summary>
        ///_FilterCondition.canSelect 的内部接口假定
        ///</summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(131)]
        public virtual extern bool canSelect();
        
        /// <summary>
        ///_FilterCondition.getCapture 的内部接口假定
        ///</summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(132)]
        public virtual extern bool getCapture();
        
        /// <summary>
        ///_FilterCondition.getControls 的内部接口假定
        ///</summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(133)]
        [return: MarshalAs(UnmanagedType.Struct)]
        public virtual extern object getControls();
        
        /// <summary>
        ///_FilterCondition.pointToClient 的内部接口假定
        ///</summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(134)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object pointToClient([In] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        
        /// <summary>
        ///_FilterCondition.setClientSize 的内部接口假定
        ///</summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(135)]
        [return: MarshalAs(UnmanagedType.Struct)]
        public virtual extern object setClientSize([MarshalAs(UnmanagedType.Struct)] [In] [Out] ref object Parameter0, [MarshalAs(UnmanagedType.Struct)] [Optional] [In] [Out] ref object Parameter1);
        
        /// <summary>
        ///_FilterCondition.getDialogResult 的内部接口假定
        ///</summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(136)]
        public virtual extern int getDialogResult();
        
        /// <summary>
        ///_FilterCondition.rectToClient 的内部接口假定
        ///</summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(137)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object rectToClient([In] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        
        /// <summary>
        ///_FilterCondition.getMDIClient 的内部接口假定
        ///</summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(138)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object getMDIClient();
        
        /// <summary>
        ///_FilterCondition.getFocused 的内部接口假定
        ///</summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(139)]
        public virtual extern bool getFocused();
        
        /// <summary>
        ///_FilterCondition.setBrush 的内部接口假定
        ///</summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(140)]
        public virtual extern void setBrush([In] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        
        /// <summary>
        ///_FilterCondition.setActiveControl 的内部接口假定
        ///</summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(141)]
        public virtual extern void setActiveControl([In] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        
        /// <summary>
        ///_FilterCondition.setIsMDIContainer 的内部接口假定
        ///</summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(142)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        public virtual extern void setIsMDIContainer([In] bool Parameter0);
        
        /// <summary>
        ///_FilterCondition.selectNextControl 的内部接口假定
        ///</summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(143)]
        public virtual extern bool selectNextControl([In] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In] bool Parameter1, [In] bool Parameter2, [In] bool Parameter3, [In] bool Parameter4);
        
        /// <summary>
        ///_FilterCondition.setOwner 的内部接口假定
        ///</summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(144)]
        public virtual extern void setOwner([In] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        
        /// <summary>
        ///_FilterCondition.shouldPersistAutoScrollPosition 的内部接口假定
        ///</summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(145)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        public virtual extern bool shouldPersistAutoScrollPosition();
        
        /// <summary>
        ///_FilterCondition.setWidth 的内部接口假定
        ///</summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(146)]
        public virtual extern void setWidth([In] int Parameter0);
        
        /// <summary>
        ///_FilterCondition.getAutoScrollPosition 的内部接口假定
        ///</summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(147)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object getAutoScrollPosition();
        
        /// <summary>
        ///_FilterCondition.getParentForm 的内部接口假定
        ///</summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(149)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object getParentForm();
        
        /// <summary>
        ///_FilterCondition.setAutoScale 的内部接口假定
        ///</summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(150)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        public virtual extern void setAutoScale([In] bool Parameter0);
        
        /// <summary>
        ///_FilterCondition.getControlBox 的内部接口假定
        ///</summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(151)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        public virtual extern bool getControlBox();
        
        /// <summary>
        ///_FilterCondition.setControls 的内部接口假定
        ///</summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(152)]
        public virtual extern void setControls([In] [MarshalAs(UnmanagedType.Struct)] object Parameter0);
        
        /// <summary>
        ///_FilterCondition.setAutoScaleBaseSize 的内部接口假定
        ///</summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(153)]
        [return: MarshalAs(UnmanagedType.Struct)]
        public virtual extern object setAutoScaleBaseSize([MarshalAs(UnmanagedType.Struct)] [In] [Out] ref object Parameter0);
        
        /// <summary>
        ///_FilterCondition.setAutoScrollMargin 的内部接口假定
        ///</summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(154)]
        [return: MarshalAs(UnmanagedType.Struct)]
        public virtual extern object setAutoScrollMargin([MarshalAs(UnmanagedType.Struct)] [In] [Out] ref object Parameter0, [MarshalAs(UnmanagedType.Struct)] [Optional] [In] [Out] ref object Parameter1);
        
        /// <summary>
        ///_FilterCondition.handleMouseDown 的内部接口假定
        ///</summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(155)]
        public virtual extern void handleMouseDown([In] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In] [MarshalAs(UnmanagedType.IDispatch)] object Parameter1);
        
        /// <summary>
        ///_FilterCondition.getHandleCreated 的内部接口假定
        ///</summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(156)]
        public virtual extern bool getHandleCreated();
        
        /// <summary>
        ///_FilterCondition.getPaletteSource 的内部接口假定
        ///</summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(157)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object getPaletteSource();
        
        /// <summary>
        ///_FilterCondition.getClientRect 的内部接口假定
        ///</summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(158)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object getClientRect();
        
        /// <summary>
        ///_FilterCondition.getClientSize 的内部接口假定
        ///</summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(159)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object getClientSize();
        
        /// <summary>
        ///_FilterCondition.setDesktopBounds 的内部接口假定
        ///</summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(160)]
        [return: MarshalAs(UnmanagedType.Struct)]
        public virtual extern object setDesktopBounds([MarshalAs(UnmanagedType.Struct)] [In] [Out] ref object Parameter0, [MarshalAs(UnmanagedType.Struct)] [Optional] [In] [Out] ref object Parameter1, [MarshalAs(UnmanagedType.Struct)] [Optional] [In] [Out] ref object Parameter2, [MarshalAs(UnmanagedType.Struct)] [Optional] [In] [Out] ref object Parameter3);
        
        /// <summary>
        ///_FilterCondition.getHandle 的内部接口假定
        ///</summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(161)]
        public virtual extern int getHandle();
        
        /// <summary>
        ///_FilterCondition.getHeight 的内部接口假定
        ///</summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(163)]
        public virtual extern int getHeight();
        
        /// <summary>
        ///_FilterCondition.createGraphics 的内部接口假定
        ///</summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(164)]
        [return: MarshalAs(UnmanagedType.Struct)]
        public virtual extern object createGraphics([MarshalAs(UnmanagedType.Struct)] [Optional] [In] [Out] ref object Parameter0);
        
        /// <summary>
        ///_FilterCondition.preProcessMessage 的内部接口假定
        ///</summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(165)]
        public virtual extern bool preProcessMessage([In] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        
        /// <summary>
        ///_FilterCondition.getTopLevelControl 的内部接口假定
        ///</summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(166)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object getTopLevelControl();
        
        /// <summary>
        ///_FilterCondition.toString 的内部接口假定
        ///</summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(167)]
        [return: MarshalAs(UnmanagedType.BStr)]
        public virtual extern string toString();
        
        /// <summary>
        ///_FilterCondition.setControlIndex 的内部接口假定
        ///</summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(168)]
        public virtual extern void setControlIndex([In] int Parameter0);
        
        /// <summary>
        ///_FilterCondition.invokeAsync 的内部接口假定
        ///</summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(169)]
        [return: MarshalAs(UnmanagedType.Struct)]
        public virtual extern object invokeAsync([MarshalAs(UnmanagedType.Struct)] [In] [Out] ref object Parameter0, [MarshalAs(UnmanagedType.Struct)] [Optional] [In] [Out] ref object Parameter1);
        
        /// <summary>
        ///_FilterCondition.equals 的内部接口假定
        ///</summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(170)]
        public virtual extern bool equals([In] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        
        /// <summary>
        ///_FilterCondition.getMergedMenu 的内部接口假定
        ///</summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(171)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object getMergedMenu();
        
        /// <summary>
        ///_FilterCondition.getActiveControl 的内部接口假定
        ///</summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(172)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object getActiveControl();
        
        /// <summary>
        ///_FilterCondition.getAcceptsChildren 的内部接口假定
        ///</summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(173)]
        public virtual extern bool getAcceptsChildren();
        
        /// <summary>
        ///_FilterCondition.getChildOf 的内部接口假定
        ///</summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(174)]
        public virtual extern bool getChildOf([In] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        
        /// <summary>
        ///_FilterCondition.getBorderStyle 的内部接口假定
        ///</summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(175)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        public virtual extern int getBorderStyle();
        
        /// <summary>
        ///_FilterCondition.getTop 的内部接口假定
        ///</summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(176)]
        public virtual extern int getTop();
        
        /// <summary>
        ///_FilterCondition.getService 的内部接口假定
        ///</summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(177)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object getService([In] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        
        /// <summary>
        ///_FilterCondition.getForm 的内部接口假定
        ///</summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(178)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object getForm();
        
        /// <summary>
        ///_FilterCondition.getIcon 的内部接口假定
        ///</summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(179)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object getIcon();
        
        /// <summary>
        ///_FilterCondition.getLeft 的内部接口假定
        ///</summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(180)]
        public virtual extern int getLeft();
        
        /// <summary>
        ///_FilterCondition.getMenu 的内部接口假定
        ///</summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(181)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object getMenu();
        
        /// <summary>
        ///_FilterCondition.getName 的内部接口假定
        ///</summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(182)]
        [return: MarshalAs(UnmanagedType.BStr)]
        public virtual extern string getName();
        
        /// <summary>
        ///_FilterCondition.getCancelButton 的内部接口假定
        ///</summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(183)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object getCancelButton();
        
        /// <summary>
        ///_FilterCondition.setShowInTaskbar 的内部接口假定
        ///</summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(184)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        public virtual extern void setShowInTaskbar([In] bool Parameter0);
        
        /// <summary>
        ///_FilterCondition.getAcceptButton 的内部接口假定
        ///</summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(185)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object getAcceptButton();
        
        /// <summary>
        ///_FilterCondition.flatten 的内部接口假定
        ///</summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(186)]
        public virtual extern void flatten();
        
        /// <summary>
        ///_FilterCondition.getDesktopBounds 的内部接口假定
        ///</summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(187)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object getDesktopBounds();
        
        /// <summary>
        ///_FilterCondition.addOnEnable 的内部接口假定
        ///</summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(189)]
        public virtual extern void addOnEnable([In] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        
        /// <summary>
        ///_FilterCondition.getWindowState 的内部接口假定
        ///</summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(190)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        public virtual extern int getWindowState();
        
        /// <summary>
        ///_FilterCondition.getTabList 的内部接口假定
        ///</summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(191)]
        [return: MarshalAs(UnmanagedType.Struct)]
        public virtual extern object getTabList();
        
        /// <summary>
        ///_FilterCondition.invalidate 的内部接口假定
        ///</summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(193)]
        [return: MarshalAs(UnmanagedType.Struct)]
        public virtual extern object invalidate([MarshalAs(UnmanagedType.Struct)] [Optional] [In] [Out] ref object Parameter0);
        
        /// <summary>
        ///_FilterCondition.getResource 的内部接口假定
        ///</summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(194)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object getResource([In] [MarshalAs(UnmanagedType.BStr)] string Parameter0);
        
        /// <summary>
        ///_FilterCondition.invoke 的内部接口假定
        ///</summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(195)]
        [return: MarshalAs(UnmanagedType.Struct)]
        public virtual extern object invoke([MarshalAs(UnmanagedType.Struct)] [In] [Out] ref object Parameter0, [MarshalAs(UnmanagedType.Struct)] [Optional] [In] [Out] ref object Parameter1);
        
        /// <summary>
        ///_FilterCondition.setBorderStyle 的内部接口假定
        ///</summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(196)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        public virtual extern void setBorderStyle([In] int Parameter0);
        
        /// <summary>
        ///_FilterCondition.getNextControl 的内部接口假定
        ///</summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(197)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object getNextControl([In] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In] bool Parameter1);
        
        /// <summary>
        ///_FilterCondition.checkCloseDialog 的内部接口假定
        ///</summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(198)]
        public virtual extern bool checkCloseDialog();
        
        /// <summary>
        ///_FilterCondition.getActiveMDIChild 的内部接口假定
        ///</summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(199)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object getActiveMDIChild();
        
        /// <summary>
        ///_FilterCondition.getIsMDIContainer 的内部接口假定
        ///</summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(200)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        public virtual extern bool getIsMDIContainer();
        
        /// <summary>
        ///_FilterCondition.removeOwnedForm 的内部接口假定
        ///</summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(201)]
        public virtual extern void removeOwnedForm([In] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        
        /// <summary>
        ///_FilterCondition.sendToBack 的内部接口假定
        ///</summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(202)]
        public virtual extern void sendToBack();
        
        /// <summary>
        ///_FilterCondition.getParent 的内部接口假定
        ///</summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(203)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object getParent();
        
        /// <summary>
        ///_FilterCondition.setWindowState 的内部接口假定
        ///</summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(204)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        public virtual extern void setWindowState([In] int Parameter0);
        
        /// <summary>
        ///_FilterCondition.setKeyPreview 的内部接口假定
        ///</summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(205)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        public virtual extern void setKeyPreview([In] bool Parameter0);
        
        /// <summary>
        ///_FilterCondition.setDesktopLocation 的内部接口假定
        ///</summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(206)]
        [return: MarshalAs(UnmanagedType.Struct)]
        public virtual extern object setDesktopLocation([MarshalAs(UnmanagedType.Struct)] [In] [Out] ref object Parameter0, [MarshalAs(UnmanagedType.Struct)] [Optional] [In] [Out] ref object Parameter1);
        
        /// <summary>
        ///_FilterCondition.shouldPersistBackColor 的内部接口假定
        ///</summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(207)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        public virtual extern bool shouldPersistBackColor();
        
        /// <summary>
        ///_FilterCondition.getDisplayRect 的内部接口假定
        ///</summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(208)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object getDisplayRect();
        
        /// <summary>
        ///_FilterCondition.shouldPersistForeColor 的内部接口假定
        ///</summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(209)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        public virtual extern bool shouldPersistForeColor();
        
        /// <summary>
        ///_FilterCondition.doDragDrop 的内部接口假定
        ///</summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(210)]
        public virtual extern int doDragDrop([In] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In] int Parameter1);
        
        /// <summary>
        ///_FilterCondition.getShowInTaskbar 的内部接口假定
        ///</summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(211)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        public virtual extern bool getShowInTaskbar();
        
        /// <summary>
        ///_FilterCondition.getMDIParent 的内部接口假定
        ///</summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(212)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object getMDIParent();
        
        /// <summary>
        ///_FilterCondition.addOnDestroyHandle 的内部接口假定
        ///</summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(213)]
        public virtual extern void addOnDestroyHandle([In] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        
        /// <summary>
        ///_FilterCondition.suspendLayout 的内部接口假定
        ///</summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(214)]
        public virtual extern void suspendLayout();
        
        /// <summary>
        ///_FilterCondition.getControl 的内部接口假定
        ///</summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(215)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object getControl([In] int Parameter0);
        
        /// <summary>
        ///_FilterCondition.getRegion 的内部接口假定
        ///</summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(216)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object getRegion();
        
        /// <summary>
        ///_FilterCondition.setBounds 的内部接口假定
        ///</summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(217)]
        [return: MarshalAs(UnmanagedType.Struct)]
        public virtual extern object setBounds([MarshalAs(UnmanagedType.Struct)] [In] [Out] ref object Parameter0, [MarshalAs(UnmanagedType.Struct)] [Optional] [In] [Out] ref object Parameter1, [MarshalAs(UnmanagedType.Struct)] [Optional] [In] [Out] ref object Parameter2, [MarshalAs(UnmanagedType.Struct)] [Optional] [In] [Out] ref object Parameter3);
        
        /// <summary>
        ///_FilterCondition.getXMLElement 的内部接口假定
        ///</summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(218)]
        [return: MarshalAs(UnmanagedType.BStr)]
        public virtual extern string getXMLElement();
        
        /// <summary>
        ///_FilterCondition.addOwnedForm 的内部接口假定
        ///</summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(219)]
        public virtual extern void addOwnedForm([In] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        
        /// <summary>
        ///_FilterCondition.getAutoScaleBaseSize 的内部接口假定
        ///</summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(220)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object getAutoScaleBaseSize();
        
        /// <summary>
        ///_FilterCondition.getAutoScrollMargin 的内部接口假定
        ///</summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(221)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object getAutoScrollMargin();
        
        /// <summary>
        ///_FilterCondition.getIsMenuBarContainer 的内部接口假定
        ///</summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(222)]
        public virtual extern bool getIsMenuBarContainer();
        
        /// <summary>
        ///_FilterCondition.notify 的内部接口假定
        ///</summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(223)]
        public virtual extern void notify();
        
        /// <summary>
        ///_FilterCondition.setDialogResult 的内部接口假定
        ///</summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(224)]
        public virtual extern void setDialogResult([In] int Parameter0);
        
        /// <summary>
        ///_FilterCondition.getChildAtPoint 的内部接口假定
        ///</summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(225)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object getChildAtPoint([In] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        
        /// <summary>
        ///_FilterCondition.getMDIChildren 的内部接口假定
        ///</summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(226)]
        [return: MarshalAs(UnmanagedType.Struct)]
        public virtual extern object getMDIChildren();
        
        /// <summary>
        ///_FilterCondition.getDesignMode 的内部接口假定
        ///</summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(227)]
        public virtual extern bool getDesignMode();
        
        /// <summary>
        ///_FilterCondition.contains 的内部接口假定
        ///</summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(229)]
        public virtual extern bool contains([In] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        
        /// <summary>
        ///_FilterCondition.getKeyPreview 的内部接口假定
        ///</summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(230)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        public virtual extern bool getKeyPreview();
        
        /// <summary>
        ///_FilterCondition.getOwnedForms 的内部接口假定
        ///</summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(231)]
        [return: MarshalAs(UnmanagedType.Struct)]
        public virtual extern object getOwnedForms();
        
        /// <summary>
        ///_FilterCondition.pointToScreen 的内部接口假定
        ///</summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(232)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object pointToScreen([In] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        
        /// <summary>
        ///_FilterCondition.performLayout 的内部接口假定
        ///</summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(233)]
        [return: MarshalAs(UnmanagedType.Struct)]
        public virtual extern object performLayout([MarshalAs(UnmanagedType.Struct)] [Optional] [In] [Out] ref object Parameter0);
        
        /// <summary>
        ///_FilterCondition.rectToScreen 的内部接口假定
        ///</summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(234)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object rectToScreen([In] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        
        /// <summary>
        ///_FilterCondition.getPalette 的内部接口假定
        ///</summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(235)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object getPalette();
        
        /// <summary>
        ///_FilterCondition.getCreated 的内部接口假定
        ///</summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(236)]
        public virtual extern bool getCreated();
        
        /// <summary>
        ///_FilterCondition.getContainer 的内部接口假定
        ///</summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(237)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object getContainer();
        
        /// <summary>
        ///_FilterCondition.setComponentSite 的内部接口假定
        ///</summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(238)]
        public virtual extern void setComponentSite([In] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        
        /// <summary>
        ///_FilterCondition.getAutoScale 的内部接口假定
        ///</summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(239)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        public virtual extern bool getAutoScale();
        
        /// <summary>
        ///_FilterCondition.getBrush 的内部接口假定
        ///</summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(240)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object getBrush();
        
        /// <summary>
        ///_FilterCondition.setLocation 的内部接口假定
        ///</summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(241)]
        public virtual extern void setLocation([In] int Parameter0, [In] int Parameter1);
        
        /// <summary>
        ///_FilterCondition.getClass 的内部接口假定
        ///</summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(242)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object getClass();
        
        /// <summary>
        ///_FilterCondition.getSQLCondition 的内部接口假定
        ///</summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(243)]
        [return: MarshalAs(UnmanagedType.BStr)]
        public virtual extern string getSQLCondition();
        
        /// <summary>
        ///_FilterCondition.checkValidity 的内部接口假定
        ///</summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(244)]
        public virtual extern void checkValidity();
        
        /// <summary>
        ///_FilterCondition.getModal 的内部接口假定
        ///</summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(245)]
        public virtual extern bool getModal();
        
        /// <summary>
        ///_FilterCondition.getTopLevel 的内部接口假定
        ///</summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(246)]
        public virtual extern bool getTopLevel();
        
        /// <summary>
        ///_FilterCondition.getOwner 的内部接口假定
        ///</summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(247)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object getOwner();
        
        /// <summary>
        ///_FilterCondition.getRight 的内部接口假定
        ///</summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(248)]
        public virtual extern int getRight();
        
        /// <summary>
        ///_FilterCondition.shouldPersistFont 的内部接口假定
        ///</summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(249)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        public virtual extern bool shouldPersistFont();
        
        /// <summary>
        ///_FilterCondition.getWidth 的内部接口假定
        ///</summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(250)]
        public virtual extern int getWidth();
        
        /// <summary>
        ///_FilterCondition.setTopMost 的内部接口假定
        ///</summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(251)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        public virtual extern void setTopMost([In] bool Parameter0);
        
        /// <summary>
        ///_FilterCondition.setIcon 的内部接口假定
        ///</summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(252)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        public virtual extern void setIcon([In] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        
        /// <summary>
        ///_FilterCondition.setLeft 的内部接口假定
        ///</summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(253)]
        public virtual extern void setLeft([In] int Parameter0);
        
        /// <summary>
        ///_FilterCondition.setMenu 的内部接口假定
        ///</summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(254)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        public virtual extern void setMenu([In] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        
        /// <summary>
        ///_FilterCondition.setName 的内部接口假定
        ///</summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(255)]
        public virtual extern void setName([In] [MarshalAs(UnmanagedType.BStr)] string Parameter0);
        
        /// <summary>
        ///_FilterCondition.setSize 的内部接口假定
        ///</summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(256)]
        public virtual extern void setSize([In] int Parameter0, [In] int Parameter1);
        
        /// <summary>
        ///_FilterCondition.remove 的内部接口假定
        ///</summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(257)]
        // Explicit: the event of the same name takes the name on this class.
        extern void _FilterCondition.remove([In] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        
        /// <summary>
        ///_FilterCondition.getMinimizeBox 的内部接口假定
        ///</summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(258)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        public virtual extern bool getMinimizeBox();
        
        /// <summary>
        ///_FilterCondition.notifyAll 的内部接口假定
        ///</summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(259)]
        public virtual extern void notifyAll();
        
        /// <summary>
        ///_FilterCondition.componentChanged 的内部接口假定
        ///</summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(260)]
        public virtual extern void componentChanged();
        
        /// <summary>
        ///_FilterCondition.setNewControls 的内部接口假定
        ///</summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(261)]
        public virtual extern void setNewControls([In] [MarshalAs(UnmanagedType.Struct)] object Parameter0);
        
        /// <summary>
        ///_FilterCondition.select 的内部接口假定
        ///</summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(262)]
        public virtual extern void select();
        
        /// <summary>
        ///_FilterCondition.setTop 的内部接口假定
        ///</summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(263)]
        public virtual extern void setTop([In] int Parameter0);
        
        /// <summary>
        ///_FilterCondition.getInvokeRequired 的内部接口假定
        ///</summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(264)]
        public virtual extern bool getInvokeRequired();
        
        /// <summary>
        ///_FilterCondition.setTopLevel 的内部接口假定
        ///</summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(265)]
        public virtual extern void setTopLevel([In] bool Parameter0);
        
        /// <summary>
        ///_FilterCondition.setHeight 的内部接口假定
        ///</summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(266)]
        public virtual extern void setHeight([In] int Parameter0);
        
        /// <summary>
        ///_FilterCondition.showDialog 的内部接口假定
        ///</summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(267)]
        [return: MarshalAs(UnmanagedType.Struct)]
        public virtual extern object showDialog([MarshalAs(UnmanagedType.Struct)] [Optional] [In] [Out] ref object Parameter0);
        
        /// <summary>
        ///_FilterCondition.layoutMDI 的内部接口假定
        ///</summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(268)]
        public virtual extern void layoutMDI([In] int Parameter0);
        
        /// <summary>
        ///_FilterCondition.getMaximizeBox 的内部接口假定
        ///</summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(269)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        public virtual extern bool getMaximizeBox();
        
        /// <summary>
        ///_FilterCondition.removeOnCreateHandle 的内部接口假定
        ///</summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(270)]
        public virtual extern void removeOnCreateHandle([In] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        
        /// <summary>
        ///_FilterCondition.setMinimizeBox 的内部接口假定
        ///</summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(271)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        public virtual extern void setMinimizeBox([In] bool Parameter0);
        
        /// <summary>
        ///_FilterCondition.update 的内部接口假定
        ///</summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(272)]
        public virtual extern void update();
        
        /// <summary>
        ///_FilterCondition.setAutoScroll 的内部接口假定
        ///</summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(273)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        public virtual extern void setAutoScroll([In] bool Parameter0);
        
        /// <summary>
        ///_FilterCondition.removeOnDispose 的内部接口假定
        ///</summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(274)]
        public virtual extern void removeOnDispose([In] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        
        /// <summary>
        ///_FilterCondition.getControlCount 的内部接口假定
        ///</summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(275)]
        public virtual extern int getControlCount();
        
        /// <summary>
        ///_FilterCondition.getComponentSite 的内部接口假定
        ///</summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(276)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object getComponentSite();
        
        /// <summary>
        ///_FilterCondition.getControlIndex 的内部接口假定
        ///</summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(277)]
        public virtual extern int getControlIndex();
        
        /// <summary>
        ///_FilterCondition.setCancelButton 的内部接口假定
        ///</summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(278)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        public virtual extern void setCancelButton([In] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        
        /// <summary>
        ///_FilterCondition.getDesktopLocation 的内部接口假定
        ///</summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(279)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object getDesktopLocation();
        
        /// <summary>
        ///_FilterCondition.setAcceptButton 的内部接口假定
        ///</summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(280)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        public virtual extern void setAcceptButton([In] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        
        /// <summary>
        ///_FilterCondition.resetFont 的内部接口假定
        ///</summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(281)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        public virtual extern void resetFont();
        
        /// <summary>
        ///_FilterCondition.setMaximizeBox 的内部接口假定
        ///</summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(282)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        public virtual extern void setMaximizeBox([In] bool Parameter0);
        
        /// <summary>
        ///_FilterCondition.setStartPosition 的内部接口假定
        ///</summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(283)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        public virtual extern void setStartPosition([In] int Parameter0);
        
        /// <summary>
        ///_FilterCondition.getTopMost 的内部接口假定
        ///</summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(284)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        public virtual extern bool getTopMost();
        
        /// <summary>
        ///_FilterCondition.setHelpButton 的内部接口假定
        ///</summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(285)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        public virtual extern void setHelpButton([In] bool Parameter0);
        
        /// <summary>
        ///_FilterCondition.canFocus 的内部接口假定
        ///</summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(286)]
        public virtual extern bool canFocus();
        
        /// <summary>
        ///_FilterCondition.setAutoScrollPosition 的内部接口假定
        ///</summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(287)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        public virtual extern void setAutoScrollPosition([In] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        
        /// <summary>
        ///_FilterCondition.resetBackColor 的内部接口假定
        ///</summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(288)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        public virtual extern void resetBackColor();
        
        /// <summary>
        ///_FilterCondition.getPaletteMode 的内部接口假定
        ///</summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(289)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        public virtual extern int getPaletteMode();
        
        /// <summary>
        ///_FilterCondition.getDisposing 的内部接口假定
        ///</summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(290)]
        public virtual extern bool getDisposing();
        
        /// <summary>
        ///_FilterCondition.dispose 的内部接口假定
        ///</summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(291)]
        public virtual extern void dispose();
        
        /// <summary>
        ///_FilterCondition.addOnDispose 的内部接口假定
        ///</summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(292)]
        public virtual extern void addOnDispose([In] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        
        /// <summary>
        ///_FilterCondition.createControl 的内部接口假定
        ///</summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(293)]
        public virtual extern void createControl();
        
        /// <summary>
        ///_FilterCondition.getAutoScroll 的内部接口假定
        ///</summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(294)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        public virtual extern bool getAutoScroll();
        
        /// <summary>
        ///_FilterCondition.setCapture 的内部接口假定
        ///</summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(295)]
        public virtual extern void setCapture([In] bool Parameter0);
        
        /// <summary>
        ///_FilterCondition.removeOnDestroyHandle 的内部接口假定
        ///</summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(296)]
        public virtual extern void removeOnDestroyHandle([In] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        
        /// <summary>
        ///_FilterCondition.bringToFront 的内部接口假定
        ///</summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(297)]
        public virtual extern void bringToFront();

        // The events of _FilterConditionEvents, advised through _FilterConditionEvents_EventProvider.
        public virtual extern event _FilterConditionEvents_clickEventHandler click;
        public virtual extern event _FilterConditionEvents_helpEventHandler help;
        public virtual extern event _FilterConditionEvents_moveEventHandler move;
        public virtual extern event _FilterConditionEvents_keyUpEventHandler keyUp;
        public virtual extern event _FilterConditionEvents_paintEventHandler paint;
        public virtual extern event _FilterConditionEvents_keyDownEventHandler keyDown;
        public virtual extern event _FilterConditionEvents_doubleClickEventHandler doubleClick;
        public virtual extern event _FilterConditionEvents_layoutEventHandler layout;
        public virtual extern event _FilterConditionEvents_mouseDownEventHandler mouseDown;
        public virtual extern event _FilterConditionEvents_mouseMoveEventHandler mouseMove;
        public virtual extern event _FilterConditionEvents_keyPressEventHandler keyPress;
        public virtual extern event _FilterConditionEvents_removeEventHandler remove;
        public virtual extern event _FilterConditionEvents_resizeEventHandler resize;
        public virtual extern event _FilterConditionEvents_mouseEnterEventHandler mouseEnter;
        public virtual extern event _FilterConditionEvents_mouseLeaveEventHandler mouseLeave;
        public virtual extern event _FilterConditionEvents_mouseWheelEventHandler mouseWheel;
        public virtual extern event _FilterConditionEvents_mouseUpEventHandler mouseUp;
    }
}
