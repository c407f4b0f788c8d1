/*
 * Delegate shape for keyDown, DispId 105, taking both IDispatch arguments as COM passes them.
 */
namespace EvviZa {
    using System.Runtime.InteropServices;
    
    
    [ComVisible(false)]
    public delegate void _LANDAFENTimerEvents_keyDownEventHandler([In] [MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In] [MarshalAs(UnmanagedType.IDispatch)] object Parameter1);
}
