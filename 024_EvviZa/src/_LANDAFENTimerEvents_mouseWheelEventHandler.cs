/*
 * Delegate for mouseWheel, DispId 114, the one member that carries the TypeLibFunc flag.
 */
namespace EvviZa {
    using System.Runtime.InteropServices;
    
    
    [ComVisible(false)]
    public delegate void _LANDAFENTimerEvents_mouseWheelEventHandler([In] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In] [MarshalAs(UnmanagedType.IDispatch)] object Parameter1);
}
