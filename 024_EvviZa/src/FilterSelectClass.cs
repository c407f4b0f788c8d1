/*
 * Wraps a creatable COM component: `new FilterSelectClass()` asks COM to create the object
 * registered under the Guid on the class. Every member is `extern` with no managed body, so each
 * call is forwarded to that object and the wrapper keeps no fields of its own. Values passed to
 * the set methods are held by the component between calls, and later calls such as `getResult`,
 * `getMultipleResult` or `hasCanceled` read that state back from the same instance. Most arguments
 * are VARIANTs passed by reference, so the component can write back into the caller's variables.
 */
namespace EvviZa
{
    using System;
    using System.Diagnostics.CodeAnalysis;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;
    
    
    /// <summary>
    /// Type-library flag 2 marks the coclass as creatable. Together with `ComImport` and the Guid,
    /// this lets constructing the class create the COM object by that class identifier.
    /// `ClassInterface None` means no class interface is generated, so members are reached through
    /// the implemented interfaces.
    /// </summary>
    [TypeLibType(((short) (2)))]
    [Guid("188213D7-E980-43FB-9E0E-DBEB83A792A3")]
    [ClassInterface(ClassInterfaceType.None)]
    [ComImport()]
    public class FilterSelectClass : FilterSelect_Dispatch, FilterSelect {
        
        /// <summary>
        /// Both arguments are VARIANT references marked optional, so a C# caller may leave them
        /// out. Any variable that is passed may be overwritten by the component. The result also
        /// arrives as a VARIANT boxed in `object`.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(100)]
        [return: MarshalAs(UnmanagedType.Struct)]
        public virtual extern object wait(
                        [In] [Optional] [Out] [MarshalAs(UnmanagedType.Struct)] 
                        ref object Parameter0, 
                        [In] [Optional] [Out] [MarshalAs(UnmanagedType.Struct)] 
                        ref object Parameter1);
        
        /// <summary>
        /// DispId 102 must equal the number on `displayList` in `FilterSelect_Dispatch` and in the
        /// component, because dispatch calls are routed by number, not by name.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(102)]
        [return: MarshalAs(UnmanagedType.Struct)]
        public virtual extern object displayList(
                        [In] [Optional] [Out] [MarshalAs(UnmanagedType.Struct)] 
                        ref object Parameter0);
        
        /// <summary>
        /// Returns a VARIANT boxed as `object` that the caller must convert. `hasCanceled` reaches
        /// the component under a different DispId and returns a plain `bool`.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(106)]
        [return: MarshalAs(UnmanagedType.Struct)]
        public virtual extern object getUserHasCanceled();
        
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(107)]
        public virtual extern int hashCode();
        
        /// <summary>
        /// The argument is required and passed as a VARIANT reference. It must therefore be a
        /// variable, and after the call it may hold a value the component wrote into it.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(108)]
        public virtual extern void setConnectionString(
                        [In] [Out] [MarshalAs(UnmanagedType.Struct)] 
                        ref object Parameter0);
        
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(109)]
        public virtual extern void setQuery(
                        [In] [Out] [MarshalAs(UnmanagedType.Struct)] 
                        ref object Parameter0);
        
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(110)]
        public virtual extern void setTitle(
                        [In] [Out] [MarshalAs(UnmanagedType.Struct)] 
                        ref object Parameter0);
        
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(111)]
        public virtual extern void setValue(
                        [In] [Out] [MarshalAs(UnmanagedType.Struct)] 
                        ref object Parameter0);
        
        /// <summary>
        /// The returned BSTR is converted into a managed `string`.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(114)]
        [return: MarshalAs(UnmanagedType.BStr)]
        public virtual extern string toString();
        
        /// <summary>
        /// The argument is marshalled as an IDispatch pointer rather than a VARIANT, and it is
        /// input only.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(115)]
        public virtual extern bool equals(
                        [In] [MarshalAs(UnmanagedType.IDispatch)] 
                        object Parameter0);
        
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(117)]
        [return: MarshalAs(UnmanagedType.Struct)]
        public virtual extern object getMultipleResult();
        
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(118)]
        public virtual extern void setFilteringField(
                        [In] [Out] [MarshalAs(UnmanagedType.Struct)] 
                        ref object Parameter0);
        
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(120)]
        [return: MarshalAs(UnmanagedType.Struct)]
        public virtual extern object getResult();
        
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(121)]
        public virtual extern void notify();
        
        /// <summary>
        /// Input only: the IDispatch argument has no `[Out]`, so the caller's reference is never
        /// replaced by this call.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(122)]
        public virtual extern void setDBWPar(
                        [In] [MarshalAs(UnmanagedType.IDispatch)] 
                        object Parameter0);
        
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(123)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object getClass();
        
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(125)]
        public virtual extern void notifyAll();
        
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(126)]
        public virtual extern bool hasCanceled();
        
        /// <summary>
        /// Like the other setters, it takes a required VARIANT by reference under its own DispId,
        /// here 128.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(128)]
        public virtual extern void setResultField(
                        [In] [Out] [MarshalAs(UnmanagedType.Struct)] 
                        ref object Parameter0);
    }
}
