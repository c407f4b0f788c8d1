/*
 * Declares the late-bound dispatch interface of the list-selection component. Because the
 * interface is IDispatch-only, each call goes through `IDispatch::Invoke` carrying the DispId on
 * the member. The numbers, not the method names or their order, therefore decide which component
 * routine runs. `FilterSelectClass` lists the same members with the same DispIds, so an object
 * created from that class can be used through this interface type.
 */
namespace EvviZa
{
    using System;
    using System.Diagnostics.CodeAnalysis;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;
    
    
    /// <summary>
    /// `InterfaceType` 2 is `InterfaceIsIDispatch`, and type-library flag 4096 marks the interface
    /// dispatchable. The Guid has to match the interface identifier the component declares.
    /// </summary>
    [Guid("DFC44F3C-E11D-41B1-82D0-D64CBC29C29E")]
    [TypeLibType(((short) (4096)))]
    [InterfaceType(((short) (2)))]
    [ComImport()]
    public interface FilterSelect_Dispatch {
        
        /// <summary>
        /// The DispIds skip numbers, for example 100 to 102 and 111 to 114. A new member therefore
        /// needs the component's own DispId, not the next free number.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(100)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object wait(
                        [In] [Optional] [Out] [MarshalAs(UnmanagedType.Struct)] 
                        ref object Parameter0, 
                        [In] [Optional] [Out] [MarshalAs(UnmanagedType.Struct)] 
                        ref object Parameter1);
        
        /// <summary>
        /// The single VARIANT argument is optional and passed by reference. A caller may omit it,
        /// and a supplied variable may come back changed.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(102)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object displayList(
                        [In] [Optional] [Out] [MarshalAs(UnmanagedType.Struct)] 
                        ref object Parameter0);
        
        /// <summary>
        /// The boxed VARIANT result has to be converted by the caller. `hasCanceled` under DispId
        /// 126 offers the same kind of check as a `bool`.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(106)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object getUserHasCanceled();
        
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(107)]
        int hashCode();
        
        /// <summary>
        /// Without `Optional`, this argument is required. Because it is a VARIANT reference, the
        /// caller must pass a variable the component may rewrite.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(108)]
        void setConnectionString(
                        [In] [Out] [MarshalAs(UnmanagedType.Struct)] 
                        ref object Parameter0);
        
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(109)]
        void setQuery(
                        [In] [Out] [MarshalAs(UnmanagedType.Struct)] 
                        ref object Parameter0);
        
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(110)]
        void setTitle(
                        [In] [Out] [MarshalAs(UnmanagedType.Struct)] 
                        ref object Parameter0);
        
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(111)]
        void setValue(
                        [In] [Out] [MarshalAs(UnmanagedType.Struct)] 
                        ref object Parameter0);
        
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(114)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string toString();
        
        /// <summary>
        /// The argument is sent as an IDispatch pointer and is input only, unlike the VARIANT
        /// references used by the setters.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(115)]
        bool equals(
                        [In] [MarshalAs(UnmanagedType.IDispatch)] 
                        object Parameter0);
        
        /// <summary>
        /// Returns a VARIANT boxed as `object`; its runtime type depends on what the component puts
        /// in it.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(117)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object getMultipleResult();
        
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(118)]
        void setFilteringField(
                        [In] [Out] [MarshalAs(UnmanagedType.Struct)] 
                        ref object Parameter0);
        
        /// <summary>
        /// Returns a VARIANT that the caller must cast or convert.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(120)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object getResult();
        
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(121)]
        void notify();
        
        /// <summary>
        /// Input only: the IDispatch argument carries no `[Out]`, so nothing is written back into
        /// the caller's reference.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(122)]
        void setDBWPar(
                        [In] [MarshalAs(UnmanagedType.IDispatch)] 
                        object Parameter0);
        
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(123)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object getClass();
        
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(125)]
        void notifyAll();
        
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(126)]
        bool hasCanceled();
        
        /// <summary>
        /// Required VARIANT reference under DispId 128, the highest number in this interface.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(128)]
        void setResultField(
                        [In] [Out] [MarshalAs(UnmanagedType.Struct)] 
                        ref object Parameter0);
    }
}
