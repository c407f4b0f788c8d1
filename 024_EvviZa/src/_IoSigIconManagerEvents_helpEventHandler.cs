/*
 * Delegate taking the help event's two IDispatch arguments, kept invisible to COM by
 * ComVisible(false).
 */
namespace EvviZa
{
    using System.Diagnostics.CodeAnalysis;
    using System.Runtime.InteropServices;

    [ComVisible(false)]
    public delegate void _IoSigIconManagerEvents_helpEventHandler([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In, MarshalAs(UnmanagedType.IDispatch)] object Parameter1);
}
