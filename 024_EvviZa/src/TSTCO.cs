/*
 * Pairs a creatable COM class with its dispatch interface. Calling new TSTCOClass() asks COM to
 * create the object by the class Guid and throws COMException if that class is not registered.
 * Each virtual extern member forwards to the component under DispIds 100 to 107, the same numbers
 * TSTCO_Dispatch declares. The only data sent to the component is a path string through
 * addFileToDragPanel, and nothing is kept on the .NET side.
 */
#pragma warning disable 1591

namespace EvviZa
{
    using System;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;
    
    /// <summary>
    /// Class TSTCOClass
    /// </summary>
    [ComImport()]
    [TypeLibType(TypeLibTypeFlags.FCanCreate)]
    [Guid("C090DF13-D539-4CD6-BFBA-628E42CABD81")]
    [ClassInterface(ClassInterfaceType.None)]
    public class TSTCOClass : EvviZa.TSTCO_Dispatch, EvviZa.TSTCO
    {
        
        /// <summary>
        /// Class members are extern with MethodCodeType.Runtime, so the runtime supplies bodies
        /// that forward each call to the COM object by DispId. Omitted optional VARIANTs are sent
        /// as Type.Missing.
        /// </summary>
        [DispId(100)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.Struct)]
        public virtual extern object wait([Optional()] [MarshalAs(UnmanagedType.Struct)] [In] [Out()] ref object Parameter0, [Optional()] [MarshalAs(UnmanagedType.Struct)] [In] [Out()] ref object Parameter1);
        
        [DispId(101)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern int hashCode();
        
        [DispId(102)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.BStr)]
        public virtual extern string toString();
        
        [DispId(103)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern bool equals([MarshalAs(UnmanagedType.IDispatch)] [In] object Parameter0);
        
        /// <summary>
        /// The path goes across as a BSTR exactly as given, with no normalization, and a null
        /// string becomes a null BSTR.
        /// </summary>
        [DispId(104)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void addFileToDragPanel([MarshalAs(UnmanagedType.BStr)] [In] string Parameter0);
        
        [DispId(105)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void notify();
        
        /// <summary>
        /// Returns a dispatch wrapper, not a System.Type.
        /// </summary>
        [DispId(106)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object getClass();
        
        [DispId(107)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void notifyAll();
    }
    
    /// <summary>
    /// Interface _TSTCO
    /// </summary>
    [ComImport()]
    [TypeLibType(((short)(4096)))]
    [InterfaceType(((short)(2)))]
    [Guid("11D534E1-FB69-49B1-912F-264A83B185D0")]
    public interface TSTCO_Dispatch
    {
        
        /// <summary>
        /// DispIds here must stay equal to those on TSTCOClass, because calls through the class or
        /// this interface must reach the same Invoke target.
        /// </summary>
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(100)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object wait([Optional()] [MarshalAs(UnmanagedType.Struct)] [In] [Out()] ref object Parameter0, [Optional()] [MarshalAs(UnmanagedType.Struct)] [In] [Out()] ref object Parameter1);
        
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(101)]
        int hashCode();
        
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(102)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string toString();
        
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(103)]
        bool equals([MarshalAs(UnmanagedType.IDispatch)] [In] object Parameter0);
        
        /// <summary>
        /// Takes a single BSTR and returns nothing, so a call gives no sign of whether the file was
        /// taken.
        /// </summary>
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(104)]
        void addFileToDragPanel([MarshalAs(UnmanagedType.BStr)] [In] string Parameter0);
        
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(105)]
        void notify();
        
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(106)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object getClass();
        
        /// <summary>
        /// Dispatches DispId 107 with no arguments and no result.
        /// </summary>
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(107)]
        void notifyAll();
    }

    /// <summary>
    /// The coclass interface of TSTCOClass: it joins TSTCO_Dispatch,
    /// and through CoClass code can write new TSTCO() to create a TSTCOClass through COM.
    /// </summary>
    [ComImport, Guid("11D534E1-FB69-49B1-912F-264A83B185D0"), CoClass(typeof(TSTCOClass))]
    public interface TSTCO : TSTCO_Dispatch
    {
    }
}

#pragma warning restore 1591
