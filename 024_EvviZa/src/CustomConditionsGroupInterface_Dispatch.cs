/*
 * Declares the component's late-bound interface: every call goes through IDispatch::Invoke using
 * each member's DispId rather than a vtable slot. The coclass repeats these members with identical
 * DispIds, and the two must stay in step or a call reaches the wrong member.
 */
using System;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace EvviZa {
[ComImport]
[Guid("1F554729-E9E1-4F93-B659-F0A6D20D2509")]
[TypeLibType(TypeLibTypeFlags.FDispatchable)]
[InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
public interface CustomConditionsGroupInterface_Dispatch
{
  [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
  [DispId(101)]
  [return: MarshalAs(UnmanagedType.Struct)]
  object wait([MarshalAs(UnmanagedType.Struct), In, Out, Optional] ref object Parameter0, [MarshalAs(UnmanagedType.Struct), In, Out, Optional] ref object Parameter1);

  [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
  [DispId(103)]
  int hashCode();

  [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
  [DispId(104)]
  [return: MarshalAs(UnmanagedType.BStr)]
  string toString();

  [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
  [DispId(105)]
  bool equals([MarshalAs(UnmanagedType.IDispatch), In] object Parameter0);

  [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
  [DispId(106)]
  int getHWnd();

  [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
  [DispId(107)]
  void notify();

  [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
  [DispId(108)]
  [return: MarshalAs(UnmanagedType.IDispatch)]
  object getClass();

  [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
  [DispId(109)]
  [return: MarshalAs(UnmanagedType.IDispatch)]
  object getGroup();

  [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
  [DispId(110)]
  void notifyAll();
}
}
