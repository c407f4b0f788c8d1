/*
 * Delegate mirroring the hidden mouseWheel event's signature: two IDispatch arguments, no return
 * value, not COM-visible.
 */
namespace EvviZa
{
    using System.Diagnostics.CodeAnalysis;
    using System.Runtime.InteropServices;

    [ComVisible(false)]
    public delegate void _IoSigIconManagerEvents_mouseWheelEventHandler([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In, MarshalAs(UnmanagedType.IDispatch)] object Parameter1);
}
