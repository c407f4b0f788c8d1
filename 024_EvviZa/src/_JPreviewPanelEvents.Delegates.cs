/*
 * Defines one handler delegate per event of _JPreviewPanelEvents. Each has the same two IDispatch
 * parameters and the same marshaling as the like-named interface method, so a handler receives the
 * arguments exactly as the dispatch call delivers them. ComVisible(false) keeps every delegate out
 * of any type library or COM registration produced from this assembly, so only managed code sees
 * them. The delegates are listed alphabetically, not by DispId, and the order has no effect on
 * binding.
 */
namespace EvviZa
{
    using System.Runtime.InteropServices;
    using System.Runtime.CompilerServices;

    /// <summary>
    /// Pairs with click (DispId 102). The MarshalAs and In attributes on a delegate only act when
    /// the delegate itself is marshaled to native code. Keeping them identical to the interface
    /// method keeps the two signatures interchangeable.
    /// </summary>
    [ComVisible(false)]
    public delegate void _JPreviewPanelEvents_clickEventHandler([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In, MarshalAs(UnmanagedType.IDispatch)] object Parameter1);

    [ComVisible(false)]
    public delegate void _JPreviewPanelEvents_doubleClickEventHandler([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In, MarshalAs(UnmanagedType.IDispatch)] object Parameter1);

    [ComVisible(false)]
    public delegate void _JPreviewPanelEvents_helpEventHandler([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In, MarshalAs(UnmanagedType.IDispatch)] object Parameter1);

    /// <summary>
    /// keyDown, keyPress and keyUp each have their own delegate, matching DispIds 105, 110 and 103.
    /// Wiring one does not deliver the others.
    /// </summary>
    [ComVisible(false)]
    public delegate void _JPreviewPanelEvents_keyDownEventHandler([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In, MarshalAs(UnmanagedType.IDispatch)] object Parameter1);

    [ComVisible(false)]
    public delegate void _JPreviewPanelEvents_keyPressEventHandler([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In, MarshalAs(UnmanagedType.IDispatch)] object Parameter1);

    [ComVisible(false)]
    public delegate void _JPreviewPanelEvents_keyUpEventHandler([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In, MarshalAs(UnmanagedType.IDispatch)] object Parameter1);

    [ComVisible(false)]
    public delegate void _JPreviewPanelEvents_layoutEventHandler([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In, MarshalAs(UnmanagedType.IDispatch)] object Parameter1);

    /// <summary>
    /// The mouse delegates keep the same two-argument shape as every other event. Any position or
    /// button data can only be read from the IDispatch objects passed in.
    /// </summary>
    [ComVisible(false)]
    public delegate void _JPreviewPanelEvents_mouseDownEventHandler([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In, MarshalAs(UnmanagedType.IDispatch)] object Parameter1);

    [ComVisible(false)]
    public delegate void _JPreviewPanelEvents_mouseEnterEventHandler([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In, MarshalAs(UnmanagedType.IDispatch)] object Parameter1);

    [ComVisible(false)]
    public delegate void _JPreviewPanelEvents_mouseLeaveEventHandler([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In, MarshalAs(UnmanagedType.IDispatch)] object Parameter1);

    [ComVisible(false)]
    public delegate void _JPreviewPanelEvents_mouseMoveEventHandler([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In, MarshalAs(UnmanagedType.IDispatch)] object Parameter1);

    [ComVisible(false)]
    public delegate void _JPreviewPanelEvents_mouseUpEventHandler([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In, MarshalAs(UnmanagedType.IDispatch)] object Parameter1);

    /// <summary>
    /// The delegate for mouseWheel is still public, even though the interface method is hidden in
    /// the type library. Managed subscribers can use it like any other delegate.
    /// </summary>
    [ComVisible(false)]
    public delegate void _JPreviewPanelEvents_mouseWheelEventHandler([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In, MarshalAs(UnmanagedType.IDispatch)] object Parameter1);

    [ComVisible(false)]
    public delegate void _JPreviewPanelEvents_moveEventHandler([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In, MarshalAs(UnmanagedType.IDispatch)] object Parameter1);

    [ComVisible(false)]
    public delegate void _JPreviewPanelEvents_paintEventHandler([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In, MarshalAs(UnmanagedType.IDispatch)] object Parameter1);

    /// <summary>
    /// resize (DispId 111) is the last delegate. Adding an event to the interface needs a matching
    /// delegate here with an identical parameter list.
    /// </summary>
    [ComVisible(false)]
    public delegate void _JPreviewPanelEvents_resizeEventHandler([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In, MarshalAs(UnmanagedType.IDispatch)] object Parameter1);
}
