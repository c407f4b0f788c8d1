/*
 * Declares managed bindings for a COM component: a dialog interface reached only through
 * IDispatch, and a creatable service class together with the dispatch interface it implements. The
 * runtime routes every call through IDispatch::Invoke by the member's DispId. The DispId numbers
 * must therefore match the component's type library, while the managed names matter less. Object
 * parameters marshaled as Struct travel as VARIANTs, and the ref ones are passed by reference, so
 * the component can write values back. No method has a managed body, because the interop layer
 * supplies every implementation.
 */
using System;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;
namespace EvviZa
{
  
  /// <summary>
  /// There is no CoClass attribute here, so an instance comes from casting a COM object that
  /// answers to this IID, not from new. Binding is late, so a wrong DispId fails only when the call
  /// is made, not at compile time.
  /// </summary>
  [TypeLibType(TypeLibTypeFlags.FDispatchable)]
  [InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
  [Guid("53623dc6-3083-496d-9457-3d2808553c5c")]
  [ComImport]
  public interface IODialog_Dispatch
  {
    /// <summary>
    /// Both VARIANTs are optional and passed by reference. The result comes back boxed as a managed
    /// object, so callers must check its runtime type before casting.
    /// </summary>
    [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
    [DispId(101)]
    [return: MarshalAs(UnmanagedType.Struct)]
    object wait([In, Out, Optional, MarshalAs(UnmanagedType.Struct)] ref object Parameter0, [In, Out, Optional, MarshalAs(UnmanagedType.Struct)] ref object Parameter1);

    /// <summary>
    /// The text is returned as a BSTR, which the marshaler turns into a managed string.
    /// </summary>
    [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
    [return: MarshalAs(UnmanagedType.BStr)]
    [DispId(102)]
    string getListText();

    [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
    [DispId(103)]
    void displayForm();

    /// <summary>
    /// This member is named hashCode, not GetHashCode, so it does not override or feed
    /// System.Object hashing. It reaches only the component's own member at DispId 105.
    /// </summary>
    [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
    [DispId(105)]
    int hashCode();

    [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
    [DispId(107)]
    void setTitle([In, MarshalAs(UnmanagedType.BStr)] string Parameter0);

    [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
    [DispId(109)]
    [return: MarshalAs(UnmanagedType.BStr)]
    string toString();

    /// <summary>
    /// The argument is marshaled as an IDispatch pointer, so it must be an object the marshaler can
    /// expose through IDispatch. The result is converted to a managed bool.
    /// </summary>
    [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
    [DispId(110)]
    bool equals([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0);

    /// <summary>
    /// Both VARIANTs here are required and passed by reference, unlike the optional ones of wait
    /// and getAnswerTo. Callers must supply both, and the directory comes back as a string.
    /// </summary>
    [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
    [DispId(111)]
    [return: MarshalAs(UnmanagedType.BStr)]
    string getDirectory([In, Out, MarshalAs(UnmanagedType.Struct)] ref object Parameter0, [In, Out, MarshalAs(UnmanagedType.Struct)] ref object Parameter1);

    /// <summary>
    /// The entry travels as a single VARIANT by reference, so whatever is passed must be boxed into
    /// one object.
    /// </summary>
    [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
    [DispId(112)]
    void setDefaultEntry([In, Out, MarshalAs(UnmanagedType.Struct)] ref object Parameter0);

    [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
    [DispId(114)]
    void notify();

    /// <summary>
    /// Hands an IDispatch object to the dialog. The service class has a member of the same name and
    /// signature, but at DispId 117 rather than 115.
    /// </summary>
    [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
    [DispId(115)]
    void setDBWPar([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0);

    [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
    [return: MarshalAs(UnmanagedType.IDispatch)]
    [DispId(116)]
    object getClass();

    /// <summary>
    /// The first VARIANT is required and the second is optional. The answer returns as a VARIANT
    /// whose type the caller must test.
    /// </summary>
    [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
    [DispId(117)]
    [return: MarshalAs(UnmanagedType.Struct)]
    object getAnswerTo([In, Out, MarshalAs(UnmanagedType.Struct)] ref object Parameter0, [In, Out, Optional, MarshalAs(UnmanagedType.Struct)] ref object Parameter1);

    /// <summary>
    /// The icon is passed as a VARIANT by reference, unlike the service's icon members, which take
    /// plain strings.
    /// </summary>
    [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
    [DispId(118)]
    void setIcon([In, Out, MarshalAs(UnmanagedType.Struct)] ref object Parameter0);

    [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
    [DispId(119)]
    void notifyAll();

    /// <summary>
    /// The cancel state comes back from the dispatch call converted to a managed bool.
    /// </summary>
    [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
    [DispId(120)]
    bool hasCanceled();

    /// <summary>
    /// All list values travel as one VARIANT, so an array or any other value must be boxed into a
    /// single object before the call.
    /// </summary>
    [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
    [DispId(122)]
    void setListValues([In, Out, MarshalAs(UnmanagedType.Struct)] ref object Parameter0);
  }

}
namespace EvviZa
{
  
  /// <summary>
  /// FCanCreate and the Guid let managed code construct this class with new, and the runtime then
  /// creates the COM object by this CLSID. ClassInterfaceType.None means no class interface is
  /// generated, so calls go through the implemented interfaces.
  /// </summary>
  [Guid("81354b18-77ad-49cb-9915-19e81c3de950")]
  [ComImport]
  [ClassInterface(ClassInterfaceType.None)]
  [TypeLibType(TypeLibTypeFlags.FCanCreate)]
  public class IoSigAPIClass : IoSigAPI_Dispatch, IoSigAPI
  {
    /// <summary>
    /// Each extern method here implements the matching member of IoSigAPI_Dispatch and carries the
    /// same DispId. If the numbers in the two places drift apart, the same name reaches different
    /// component members depending on the route.
    /// </summary>
    [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
    [DispId(100)]
    [return: MarshalAs(UnmanagedType.Struct)]
    public virtual extern object wait([In, Out, Optional, MarshalAs(UnmanagedType.Struct)] ref object Parameter0, [In, Out, Optional, MarshalAs(UnmanagedType.Struct)] ref object Parameter1);

    [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
    [DispId(101)]
    public virtual extern void getRecordsets();

    /// <summary>
    /// Takes a string ID and returns a string, both as BSTRs. DispIds 103, 105 and 107 are skipped
    /// in this class, so the gaps are expected and must not be closed up.
    /// </summary>
    [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
    [return: MarshalAs(UnmanagedType.BStr)]
    [DispId(102)]
    public virtual extern string getIconForID([In, MarshalAs(UnmanagedType.BStr)] string Parameter0);

    [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
    [DispId(104)]
    public virtual extern void selectIconForUid([In, MarshalAs(UnmanagedType.BStr)] string Parameter0, [In, MarshalAs(UnmanagedType.BStr)] string Parameter1);

    [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
    [DispId(106)]
    public virtual extern int hashCode();

    [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
    [return: MarshalAs(UnmanagedType.BStr)]
    [DispId(108)]
    public virtual extern string toString();

    [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
    [DispId(109)]
    public virtual extern bool equals([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0);

    [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
    [DispId(110)]
    public virtual extern void freeResources();

    /// <summary>
    /// Takes two required VARIANTs and a third optional one, all by reference. It returns a VARIANT
    /// whose type the caller has to test before use.
    /// </summary>
    [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
    [DispId(111)]
    [return: MarshalAs(UnmanagedType.Struct)]
    public virtual extern object scanTableOrViewForField([In, Out, MarshalAs(UnmanagedType.Struct)] ref object Parameter0, [In, Out, MarshalAs(UnmanagedType.Struct)] ref object Parameter1, [In, Out, Optional, MarshalAs(UnmanagedType.Struct)] ref object Parameter2);

    [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
    [return: MarshalAs(UnmanagedType.BStr)]
    [DispId(112)]
    public virtual extern string getDSNCustConnectionString([In, MarshalAs(UnmanagedType.BStr)] string Parameter0);

    /// <summary>
    /// Takes three strings and then two 32-bit ints, in this fixed order. Swapping the two ints
    /// still compiles but sends different values to the component.
    /// </summary>
    [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
    [DispId(113)]
    public virtual extern void addFieldToDataSourceTable([In, MarshalAs(UnmanagedType.BStr)] string Parameter0, [In, MarshalAs(UnmanagedType.BStr)] string Parameter1, [In, MarshalAs(UnmanagedType.BStr)] string Parameter2, [In] int Parameter3, [In] int Parameter4);

    [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
    [return: MarshalAs(UnmanagedType.BStr)]
    [DispId(114)]
    public virtual extern string getConnectionString();

    /// <summary>
    /// Takes an IDispatch object and a BSTR as inputs and returns a string. The first argument must
    /// be an object the marshaler can expose through IDispatch.
    /// </summary>
    [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
    [DispId(115)]
    [return: MarshalAs(UnmanagedType.BStr)]
    public virtual extern string getIdForCategoriesPath([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In, MarshalAs(UnmanagedType.BStr)] string Parameter1);

    [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
    [DispId(116)]
    public virtual extern void notify();

    [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
    [DispId(117)]
    public virtual extern void setDBWPar([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0);

    [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
    [return: MarshalAs(UnmanagedType.IDispatch)]
    [DispId(118)]
    public virtual extern object getClass();

    [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
    [DispId(119)]
    public virtual extern void notifyAll();

    [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
    [DispId(120)]
    public virtual extern void setDBWCustDSN([In, MarshalAs(UnmanagedType.BStr)] string Parameter0);

    [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
    [DispId(121)]
    public virtual extern void unloadRecordsets();

    /// <summary>
    /// Follows the same pattern as addFieldToDataSourceTable, with two strings and then two ints,
    /// passed in a fixed order that the compiler cannot check.
    /// </summary>
    [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
    [DispId(122)]
    public virtual extern void addFieldToDBWCustTable([In, MarshalAs(UnmanagedType.BStr)] string Parameter0, [In, MarshalAs(UnmanagedType.BStr)] string Parameter1, [In] int Parameter2, [In] int Parameter3);
  }

}
namespace EvviZa
{
  
  /// <summary>
  /// The DispIds in this interface run from 100 to 122 with gaps, and IoSigAPIClass repeats them
  /// one for one. A change to a number or signature here must be mirrored in the class.
  /// </summary>
  [ComImport]
  [InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
  [Guid("2933aceb-5c27-4d98-b493-37bd98d4b355")]
  [TypeLibType(TypeLibTypeFlags.FDispatchable)]
  public interface IoSigAPI_Dispatch
  {
    /// <summary>
    /// Uses DispId 100, while the dialog's wait uses 101. DispIds belong to each interface, so the
    /// same name can carry different numbers.
    /// </summary>
    [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
    [DispId(100)]
    [return: MarshalAs(UnmanagedType.Struct)]
    object wait([In, Out, Optional, MarshalAs(UnmanagedType.Struct)] ref object Parameter0, [In, Out, Optional, MarshalAs(UnmanagedType.Struct)] ref object Parameter1);

    [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
    [DispId(101)]
    void getRecordsets();

    [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
    [return: MarshalAs(UnmanagedType.BStr)]
    [DispId(102)]
    string getIconForID([In, MarshalAs(UnmanagedType.BStr)] string Parameter0);

    [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
    [DispId(104)]
    void selectIconForUid([In, MarshalAs(UnmanagedType.BStr)] string Parameter0, [In, MarshalAs(UnmanagedType.BStr)] string Parameter1);

    [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
    [DispId(106)]
    int hashCode();

    [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
    [DispId(108)]
    [return: MarshalAs(UnmanagedType.BStr)]
    string toString();

    [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
    [DispId(109)]
    bool equals([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0);

    [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
    [DispId(110)]
    void freeResources();

    /// <summary>
    /// Matches the class member at DispId 111. The third VARIANT is optional and the first two are
    /// required, all passed by reference.
    /// </summary>
    [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
    [DispId(111)]
    [return: MarshalAs(UnmanagedType.Struct)]
    object scanTableOrViewForField([In, Out, MarshalAs(UnmanagedType.Struct)] ref object Parameter0, [In, Out, MarshalAs(UnmanagedType.Struct)] ref object Parameter1, [In, Out, Optional, MarshalAs(UnmanagedType.Struct)] ref object Parameter2);

    [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
    [return: MarshalAs(UnmanagedType.BStr)]
    [DispId(112)]
    string getDSNCustConnectionString([In, MarshalAs(UnmanagedType.BStr)] string Parameter0);

    [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
    [DispId(113)]
    void addFieldToDataSourceTable([In, MarshalAs(UnmanagedType.BStr)] string Parameter0, [In, MarshalAs(UnmanagedType.BStr)] string Parameter1, [In, MarshalAs(UnmanagedType.BStr)] string Parameter2, [In] int Parameter3, [In] int Parameter4);

    [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
    [return: MarshalAs(UnmanagedType.BStr)]
    [DispId(114)]
    string getConnectionString();

    [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
    [DispId(115)]
    [return: MarshalAs(UnmanagedType.BStr)]
    string getIdForCategoriesPath([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In, MarshalAs(UnmanagedType.BStr)] string Parameter1);

    [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
    [DispId(116)]
    void notify();

    [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
    [DispId(117)]
    void setDBWPar([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0);

    [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
    [DispId(118)]
    [return: MarshalAs(UnmanagedType.IDispatch)]
    object getClass();

    [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
    [DispId(119)]
    void notifyAll();

    [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
    [DispId(120)]
    void setDBWCustDSN([In, MarshalAs(UnmanagedType.BStr)] string Parameter0);

    [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
    [DispId(121)]
    void unloadRecordsets();

    /// <summary>
    /// Last member, at DispId 122, the same as in the class. Its four arguments are passed in the
    /// order declared.
    /// </summary>
    [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
    [DispId(122)]
    void addFieldToDBWCustTable([In, MarshalAs(UnmanagedType.BStr)] string Parameter0, [In, MarshalAs(UnmanagedType.BStr)] string Parameter1, [In] int Parameter2, [In] int Parameter3);
  }

}
