/*
 * Matches mouseMove, DispId 109; both parameters arrive marshaled inward as IDispatch objects.
 */
namespace EvviZa {
    using System.Runtime.InteropServices;
    
    
    [ComVisible(false)]
    public delegate void _LANDAFENTimerEvents_mouseMoveEventHandler([In] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In] [MarshalAs(UnmanagedType.IDispatch)] object Parameter1);
}
