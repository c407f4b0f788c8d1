/*
 * Matches resize, DispId 111, taking both IDispatch arguments exactly as the interface declares.
 */
namespace EvviZa {
    using System.Runtime.InteropServices;
    
    
    [ComVisible(false)]
    public delegate void _LANDAFENTimerEvents_resizeEventHandler([In] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In] [MarshalAs(UnmanagedType.IDispatch)] object Parameter1);
}
