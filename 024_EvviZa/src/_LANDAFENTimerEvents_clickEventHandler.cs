/*
 * Handler signature for the click callback, DispId 102, which is hidden from COM callers.
 */
namespace EvviZa {
    using System.Runtime.InteropServices;
    
    
    [ComVisible(false)]
    public delegate void _LANDAFENTimerEvents_clickEventHandler([In] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In] [MarshalAs(UnmanagedType.IDispatch)] object Parameter1);
}
