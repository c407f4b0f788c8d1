/*
 * Wraps the creatable COM dialog component: `new IODialogClass()` creates the COM object
 * registered under its Guid. Every member is `extern` and forwards to that object, which keeps all
 * dialog state between calls, so values set here affect later calls on the same instance only.
 * Unlike `FilterSelectClass`, `setTitle` takes a plain `string` marshalled as a BSTR, and several
 * methods return strings directly. The DispIds are separate from those of the list component, so
 * `wait` is 101 here but 100 there, and `setTitle` is 107 here but 110 there.
 */
namespace EvviZa
{
    using System;
    using System.Diagnostics.CodeAnalysis;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;
    
    
    /// <summary>
    /// Flag 2 marks the coclass creatable, and `ComImport` with the Guid lets its constructor
    /// create the COM object. `ClassInterface None` generates no class interface.
    /// </summary>
    [Guid("14786445-CA56-4C2C-84D3-8567A8FA1E90")]
    [ClassInterface(ClassInterfaceType.None)]
    [TypeLibType(((short) (2)))]
    [ComImport()]
    public class IODialogClass : IODialog_Dispatch, IODialog {
        
        /// <summary>
        /// Both VARIANT references are optional, so a caller may omit them. Any variable passed may
        /// be rewritten by the component.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(101)]
        [return: MarshalAs(UnmanagedType.Struct)]
        public virtual extern object wait(
                        [In] [Optional] [Out] [MarshalAs(UnmanagedType.Struct)] 
                        ref object Parameter0, 
                        [In] [Optional] [Out] [MarshalAs(UnmanagedType.Struct)] 
                        ref object Parameter1);
        
        /// <summary>
        /// The BSTR result is converted into a managed `string`, with no VARIANT unboxing needed.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(102)]
        [return: MarshalAs(UnmanagedType.BStr)]
        public virtual extern string getListText();
        
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(103)]
        public virtual extern void displayForm();
        
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(105)]
        public virtual extern int hashCode();
        
        /// <summary>
        /// The title goes in as a BSTR and is input only. By contrast, `FilterSelectClass.setTitle`
        /// takes a VARIANT by reference.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(107)]
        public virtual extern void setTitle(
                        [In] [MarshalAs(UnmanagedType.BStr)] string Parameter0);
        
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(109)]
        [return: MarshalAs(UnmanagedType.BStr)]
        public virtual extern string toString();
        
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(110)]
        public virtual extern bool equals(
                        [In] [MarshalAs(UnmanagedType.IDispatch)] 
                        object Parameter0);
        
        /// <summary>
        /// Both VARIANT arguments are required and passed by reference, so each must be a variable
        /// the component may rewrite. The result comes back as a string converted from a BSTR.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(111)]
        [return: MarshalAs(UnmanagedType.BStr)]
        public virtual extern string getDirectory(
                        [In] [Out] [MarshalAs(UnmanagedType.Struct)] 
                        ref object Parameter0, 
                        [In] [Out] [MarshalAs(UnmanagedType.Struct)] 
                        ref object Parameter1);
        
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(112)]
        public virtual extern void setDefaultEntry(
                        [In] [Out] [MarshalAs(UnmanagedType.Struct)] 
                        ref object Parameter0);
        
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(114)]
        public virtual extern void notify();
        
        /// <summary>
        /// The IDispatch argument is input only, so the caller's reference is never replaced.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(115)]
        public virtual extern void setDBWPar(
                        [In] [MarshalAs(UnmanagedType.IDispatch)] 
                        object Parameter0);
        
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(116)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object getClass();
        
        /// <summary>
        /// The first VARIANT reference is required and the second is optional. A call may supply
        /// only the first, and the result returns as a boxed VARIANT.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(117)]
        [return: MarshalAs(UnmanagedType.Struct)]
        public virtual extern object getAnswerTo(
                        [In] [Out] [MarshalAs(UnmanagedType.Struct)] 
                        ref object Parameter0, 
                        [In] [Optional] [Out] [MarshalAs(UnmanagedType.Struct)] 
                        ref object Parameter1);
        
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(118)]
        public virtual extern void setIcon(
                        [In] [Out] [MarshalAs(UnmanagedType.Struct)] 
                        ref object Parameter0);
        
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(119)]
        public virtual extern void notifyAll();
        
        /// <summary>
        /// Returns a plain `bool` from the component.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(120)]
        public virtual extern bool hasCanceled();
        
        /// <summary>
        /// Required VARIANT reference under DispId 122, the highest in this class. The component
        /// may write a value back into the variable.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(122)]
        public virtual extern void setListValues(
                        [In] [Out] [MarshalAs(UnmanagedType.Struct)] 
                        ref object Parameter0);
    }
}
