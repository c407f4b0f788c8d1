/*
 * Delegate mirroring doubleClick's signature: two IDispatch arguments, no return value, and not
 * exposed to COM.
 */
namespace EvviZa
{
    using System.Diagnostics.CodeAnalysis;
    using System.Runtime.InteropServices;

    [ComVisible(false)]
    public delegate void _IoSigIconManagerEvents_doubleClickEventHandler([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In, MarshalAs(UnmanagedType.IDispatch)] object Parameter1);
}
