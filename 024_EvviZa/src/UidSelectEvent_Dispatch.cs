/*
 * Declares a COM dispatch interface for an external event object. Through it, .NET code can block
 * on or signal the object, read a selected identifier and extra text as strings, and compare, hash
 * or describe it. The runtime builds a proxy from these declarations and forwards each call to the
 * component.
 */
namespace EvviZa
{
    using System;
    using System.Runtime.InteropServices;
    using System.Runtime.InteropServices.ComTypes;
    using System.Runtime.CompilerServices;
    
    
    /// <summary>
    /// Because the interface is dispatch-only, each call is routed by its DispId number rather than
    /// by name or vtable order, so these numbers must match the component. wait passes its two
    /// optional arguments by reference as VARIANTs, so the component can write values back into
    /// them.
    /// </summary>
    [ComImport()]
    [Guid("B368C093-3238-40DE-A3AD-BB447774AA86")]
    [InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    [TypeLibType(TypeLibTypeFlags.FDispatchable)]
    public interface UidSelectEvent_Dispatch
    {
        
        // Methods
        #region Methods

        [DispId(101)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object wait(
            [In] 
            [Out] 
            [Optional] 
            [MarshalAs(UnmanagedType.Struct)] 
            ref object Parameter0, 
            [In] 
            [Out] 
            [Optional] 
            [MarshalAs(UnmanagedType.Struct)] 
            ref object Parameter1);
        
        [DispId(102)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string getExtendedInfo();
        
        [DispId(103)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        int hashCode();
        
        [DispId(104)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string toString();
        
        /// <summary>
        /// The argument is marshalled to the component as an IDispatch pointer.
        /// </summary>
        [DispId(105)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        bool equals(
            [In] 
            [MarshalAs(UnmanagedType.IDispatch)] 
            object Parameter0);
        
        /// <summary>
        /// The identifier arrives as a BSTR and is converted to a .NET string.
        /// </summary>
        [DispId(106)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string getUid();
        
        [DispId(107)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void notify();
        
        /// <summary>
        /// The result is a late-bound IDispatch object, not a .NET Type.
        /// </summary>
        [DispId(108)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object getClass();
        
        [DispId(109)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void notifyAll();
        #endregion
    }
}
