/*
 * Defines one delegate type for each member of _IoSigButtonsBarEvents. Each delegate takes the
 * same two IDispatch-marshaled object parameters as the interface method whose name it carries, so
 * a .NET method written for the event signature fits both. The types hold no state and impose no
 * call order.
 */
namespace EvviZa
{
    using System.Runtime.InteropServices;
    using System.Security;
    using System.Security.Permissions;

    /// <summary>
    /// ComVisible(false) keeps each delegate out of what COM sees of the assembly, leaving only the
    /// interface visible to native callers.
    /// </summary>
    [ComVisible(false)]
    public delegate void _IoSigButtonsBarEvents_BackEventHandler([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In, MarshalAs(UnmanagedType.IDispatch)] object Parameter1);

    /// <summary>
    /// The MarshalAs(IDispatch) attributes matter only when the delegate itself crosses into native
    /// code; a managed call passes the two objects through unchanged.
    /// </summary>
    [ComVisible(false)]
    public delegate void _IoSigButtonsBarEvents_CancelEventHandler([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In, MarshalAs(UnmanagedType.IDispatch)] object Parameter1);

    /// <summary>
    /// The lowercase "click" follows the interface member name exactly, as does the casing of every
    /// other delegate name here.
    /// </summary>
    [ComVisible(false)]
    public delegate void _IoSigButtonsBarEvents_clickEventHandler([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In, MarshalAs(UnmanagedType.IDispatch)] object Parameter1);

    [ComVisible(false)]
    public delegate void _IoSigButtonsBarEvents_doubleClickEventHandler([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In, MarshalAs(UnmanagedType.IDispatch)] object Parameter1);

    [ComVisible(false)]
    public delegate void _IoSigButtonsBarEvents_helpEventHandler([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In, MarshalAs(UnmanagedType.IDispatch)] object Parameter1);

    [ComVisible(false)]
    public delegate void _IoSigButtonsBarEvents_keyDownEventHandler([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In, MarshalAs(UnmanagedType.IDispatch)] object Parameter1);

    [ComVisible(false)]
    public delegate void _IoSigButtonsBarEvents_keyPressEventHandler([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In, MarshalAs(UnmanagedType.IDispatch)] object Parameter1);

    [ComVisible(false)]
    public delegate void _IoSigButtonsBarEvents_keyUpEventHandler([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In, MarshalAs(UnmanagedType.IDispatch)] object Parameter1);

    /// <summary>
    /// layout and resize have identical signatures, yet C# will not assign one delegate type to the
    /// other, so a handler must be created as the specific type it is attached under.
    /// </summary>
    [ComVisible(false)]
    public delegate void _IoSigButtonsBarEvents_layoutEventHandler([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In, MarshalAs(UnmanagedType.IDispatch)] object Parameter1);

    [ComVisible(false)]
    public delegate void _IoSigButtonsBarEvents_mouseDownEventHandler([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In, MarshalAs(UnmanagedType.IDispatch)] object Parameter1);

    [ComVisible(false)]
    public delegate void _IoSigButtonsBarEvents_mouseEnterEventHandler([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In, MarshalAs(UnmanagedType.IDispatch)] object Parameter1);

    [ComVisible(false)]
    public delegate void _IoSigButtonsBarEvents_mouseLeaveEventHandler([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In, MarshalAs(UnmanagedType.IDispatch)] object Parameter1);

    [ComVisible(false)]
    public delegate void _IoSigButtonsBarEvents_mouseMoveEventHandler([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In, MarshalAs(UnmanagedType.IDispatch)] object Parameter1);

    [ComVisible(false)]
    public delegate void _IoSigButtonsBarEvents_mouseUpEventHandler([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In, MarshalAs(UnmanagedType.IDispatch)] object Parameter1);

    /// <summary>
    /// mouseWheel gets a delegate like the rest, even though its interface member is hidden; hiding
    /// affects only browsing, not dispatch.
    /// </summary>
    [ComVisible(false)]
    public delegate void _IoSigButtonsBarEvents_mouseWheelEventHandler([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In, MarshalAs(UnmanagedType.IDispatch)] object Parameter1);

    [ComVisible(false)]
    public delegate void _IoSigButtonsBarEvents_moveEventHandler([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In, MarshalAs(UnmanagedType.IDispatch)] object Parameter1);

    /// <summary>
    /// Matches Ok, the member at DispId 100. Its two arguments arrive as COM objects that can be
    /// reached only through late binding.
    /// </summary>
    [ComVisible(false)]
    public delegate void _IoSigButtonsBarEvents_OkEventHandler([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In, MarshalAs(UnmanagedType.IDispatch)] object Parameter1);

    [ComVisible(false)]
    public delegate void _IoSigButtonsBarEvents_paintEventHandler([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In, MarshalAs(UnmanagedType.IDispatch)] object Parameter1);

    /// <summary>
    /// resize closes the set of nineteen delegates, one for each DispId from 100 to 118, so adding
    /// an event to the interface needs a matching type here.
    /// </summary>
    [ComVisible(false)]
    public delegate void _IoSigButtonsBarEvents_resizeEventHandler([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In, MarshalAs(UnmanagedType.IDispatch)] object Parameter1);
}
