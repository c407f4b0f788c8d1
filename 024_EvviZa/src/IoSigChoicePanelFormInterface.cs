/*
 * Declares the COM interop types through which .NET code creates and calls a panel form that lives
 * in another component. Every call on either interface is sent as an IDispatch invoke, using the
 * DispId on the method. Creating the interface with new gives an instance of the class. The
 * class's extern methods have no body; the runtime routes them to the COM object it creates.
 */
using System.Runtime.InteropServices;
using System.Runtime.CompilerServices;

namespace EvviZa
{
    /// <summary>
    /// Dispatch-only, so each call is looked up at run time by its DispId, not by member order.
    /// Changing a DispId sends the call to a different member of the component.
    /// </summary>
    [GuidAttribute("DEB63D0F-A557-4F78-8CF4-D9E3FB4BE975"),ComImport()]
    [InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    [TypeLibType(TypeLibTypeFlags.FDispatchable)]
    public interface IoSigChoicePanelFormInterface_Dispatch
    {
        /// <summary>
        /// Both arguments travel as VARIANTs and are in/out, so the callee may change them. C#
        /// callers may leave them out because the interface is COM-imported.
        /// </summary>
        [DispId(101)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object wait([In, Out, Optional, MarshalAs(UnmanagedType.Struct)] ref object Parameter0,[In, Out, Optional, MarshalAs(UnmanagedType.Struct)] ref object Parameter1);
        [DispId(102)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        int hashCode();
        [DispId(103)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string toString();
        [DispId(104)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        bool equals([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        [DispId(105)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        int getHWnd();
        [DispId(106)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object getControl();
        [DispId(107)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void notify();
        [DispId(108)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object getClass();
        [DispId(109)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void notifyAll();
    }
    
    /// <summary>
    /// Has the same GUID as the dispatch interface and adds no members. The CoClass attribute lets
    /// C# code write new IoSigChoicePanelFormInterface() and get an
    /// IoSigChoicePanelFormInterfaceClass.
    /// </summary>
    [GuidAttribute("DEB63D0F-A557-4F78-8CF4-D9E3FB4BE975"),ComImport()]
    [CoClass(typeof(IoSigChoicePanelFormInterfaceClass))]
    [TypeLibType(TypeLibTypeFlags.FCanCreate)]
    public interface IoSigChoicePanelFormInterface : IoSigChoicePanelFormInterface_Dispatch
    {
    }
    
    /// <summary>
    /// ComImport makes the runtime create the component from this CLSID. ClassInterfaceType.None
    /// stops the runtime from generating a class interface, so callers go through the interfaces
    /// above.
    /// </summary>
    [GuidAttribute("6BA76494-629B-4AA8-9099-C21F7B51D902"),ComImport()]
    [ClassInterface(ClassInterfaceType.None)]
    [TypeLibType(TypeLibTypeFlags.FCanCreate)]
    public class IoSigChoicePanelFormInterfaceClass : IoSigChoicePanelFormInterface_Dispatch, IoSigChoicePanelFormInterface
    {
        /// <summary>
        /// Each DispId must match its counterpart in the dispatch interface. Otherwise calls
        /// through the class and through the interface reach different members.
        /// </summary>
        [DispId(101)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Struct)]
        public virtual extern object wait([In, Out, Optional, MarshalAs(UnmanagedType.Struct)] ref object Parameter0,[In, Out, Optional, MarshalAs(UnmanagedType.Struct)] ref object Parameter1);
        [DispId(102)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern int hashCode();
        [DispId(103)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.BStr)]
        public virtual extern string toString();
        [DispId(104)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern bool equals([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0);
        [DispId(105)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern int getHWnd();
        [DispId(106)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object getControl();
        [DispId(107)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void notify();
        [DispId(108)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object getClass();
        [DispId(109)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void notifyAll();
    }
}
