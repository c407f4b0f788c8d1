/*
 * Declares a COM coclass whose members have no managed body: the runtime routes each call to the
 * component registered under the class GUID, matched by its DispId. Creating it with new activates
 * that component, and one instance serves through both implemented interfaces.
 */
using System;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace EvviZa {
[ComImport]
[Guid("4C3173BE-8710-4EA9-8360-AB02CAE57A3F")]
[TypeLibType(TypeLibTypeFlags.FCanCreate)]
[ClassInterface(ClassInterfaceType.None)]
public class CustomConditionsGroupInterfaceClass : CustomConditionsGroupInterface_Dispatch, CustomConditionsGroupInterface
{
  [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
  [DispId(101)]
  [return: MarshalAs(UnmanagedType.Struct)]
  public virtual extern object wait([MarshalAs(UnmanagedType.Struct), In, Out, Optional] ref object Parameter0, [MarshalAs(UnmanagedType.Struct), In, Out, Optional] ref object Parameter1);

  [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
  [DispId(103)]
  public virtual extern int hashCode();

  [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
  [DispId(104)]
  [return: MarshalAs(UnmanagedType.BStr)]
  public virtual extern string toString();

  [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
  [DispId(105)]
  public virtual extern bool equals([MarshalAs(UnmanagedType.IDispatch), In] object Parameter0);

  [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
  [DispId(106)]
  public virtual extern int getHWnd();

  [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
  [DispId(107)]
  public virtual extern void notify();

  [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
  [DispId(108)]
  [return: MarshalAs(UnmanagedType.IDispatch)]
  public virtual extern object getClass();

  [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
  [DispId(109)]
  [return: MarshalAs(UnmanagedType.IDispatch)]
  public virtual extern object getGroup();

  [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
  [DispId(110)]
  public virtual extern void notifyAll();
}
}
