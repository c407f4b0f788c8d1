/*
 * Declares two dispatch-only COM event interfaces, one for the filter bar and one for the filter
 * control, plus delegate types whose parameter lists mirror the event methods. The control raises
 * an event by calling IDispatch::Invoke on a connected sink with a dispatch ID, and the runtime
 * matches that ID against the DispId attributes here, not against method names or declaration
 * order. Every event carries the same two IDispatch arguments, so a sink implementing either
 * interface can forward each call unchanged to a handler of the matching delegate type. Nothing
 * here holds state or requires a particular call order.
 */
namespace EvviZa
{
    using System;
    using System.Diagnostics.CodeAnalysis;
    using System.Runtime.InteropServices;
    using System.Security.Permissions;

    /// <summary>
    /// The GUID is how the runtime identifies this interface when a sink for it is connected to the
    /// control, so it must stay identical to the control's own definition. ComImport means this
    /// declaration describes an existing COM interface rather than defining a new one. Because the
    /// interface is dispatch-only, calls arrive through Invoke with a DispId instead of through
    /// vtable slots, which is why the methods below can sit out of numeric order.
    /// </summary>
    [Guid("5D1FD3C9-6BDA-4DEF-B6B0-B808EDC12BD2"), ComImport, TypeLibType(TypeLibTypeFlags.FDispatchable), InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    public interface _AdvancedFilterBarEvents
    {
        /// <summary>
        /// The sixteen events use the contiguous IDs 100 through 115, written partly in decimal and
        /// partly in hex, so 0x65 means 101 and 0x73 means 115. If an ID is changed, Invoke no
        /// longer reaches this method for that event.
        /// </summary>
        [DispId(100)]
        void help([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In, MarshalAs(UnmanagedType.IDispatch)] object Parameter1);
        [DispId(0x65)]
        void move([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In, MarshalAs(UnmanagedType.IDispatch)] object Parameter1);
        /// <summary>
        /// keyUp (0x67, which is 103) is declared before click (0x66, which is 102). This is
        /// harmless because dispatch matches by ID, not by position.
        /// </summary>
        [DispId(0x67)]
        void keyUp([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In, MarshalAs(UnmanagedType.IDispatch)] object Parameter1);
        [DispId(0x68)]
        void paint([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In, MarshalAs(UnmanagedType.IDispatch)] object Parameter1);
        [DispId(0x66)]
        void click([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In, MarshalAs(UnmanagedType.IDispatch)] object Parameter1);
        [DispId(0x69)]
        void keyDown([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In, MarshalAs(UnmanagedType.IDispatch)] object Parameter1);
        [DispId(0x6a)]
        void doubleClick([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In, MarshalAs(UnmanagedType.IDispatch)] object Parameter1);
        [DispId(0x6b)]
        void layout([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In, MarshalAs(UnmanagedType.IDispatch)] object Parameter1);
        [DispId(0x6c)]
        void mouseDown([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In, MarshalAs(UnmanagedType.IDispatch)] object Parameter1);
        [DispId(0x6d)]
        void mouseMove([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In, MarshalAs(UnmanagedType.IDispatch)] object Parameter1);
        /// <summary>
        /// Decimal 110 equals 0x6e, which places keyPress between mouseMove (109) and resize (111).
        /// </summary>
        [DispId(110)]
        void keyPress([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In, MarshalAs(UnmanagedType.IDispatch)] object Parameter1);
        [DispId(0x6f)]
        void resize([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In, MarshalAs(UnmanagedType.IDispatch)] object Parameter1);
        [DispId(0x70)]
        void mouseEnter([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In, MarshalAs(UnmanagedType.IDispatch)] object Parameter1);
        [DispId(0x71)]
        void mouseLeave([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In, MarshalAs(UnmanagedType.IDispatch)] object Parameter1);
        /// <summary>
        /// FHidden only marks mouseWheel as hidden in the type library for browsers and tools.
        /// Invoke with ID 114 still reaches it like any other event.
        /// </summary>
        [DispId(0x72), TypeLibFunc(TypeLibFuncFlags.FHidden)]
        void mouseWheel([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In, MarshalAs(UnmanagedType.IDispatch)] object Parameter1);
        /// <summary>
        /// mouseUp has the highest ID, 115. The mouse IDs are not consecutive: mouseDown is 108,
        /// mouseMove 109, mouseEnter 112, mouseLeave 113, mouseWheel 114 and mouseUp 115.
        /// </summary>
        [DispId(0x73)]
        void mouseUp([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In, MarshalAs(UnmanagedType.IDispatch)] object Parameter1);
    }

    /// <summary>
    /// Each delegate has exactly the parameter list of the interface method it is named after, so a
    /// sink method can invoke it with the arguments it received. ComVisible(false) keeps the
    /// delegate out of anything exported to COM. The SuppressMessage attribute only silences code
    /// analysis rule CA1034 and does not change behaviour.
    /// </summary>
    [SuppressMessage("Microsoft.Design", "CA1034:NestedTypesShouldNotBeVisible"), ComVisible(false)]
    public delegate void _AdvancedFilterBarEvents_clickEventHandler([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In, MarshalAs(UnmanagedType.IDispatch)] object Parameter1);

    [SuppressMessage("Microsoft.Design", "CA1034:NestedTypesShouldNotBeVisible"), ComVisible(false)]
    public delegate void _AdvancedFilterBarEvents_doubleClickEventHandler([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In, MarshalAs(UnmanagedType.IDispatch)] object Parameter1);

    /// <summary>
    /// The help handler receives the same two dispatch objects as every other event, so no event
    /// here has argument types of its own.
    /// </summary>
    [ComVisible(false), SuppressMessage("Microsoft.Design", "CA1034:NestedTypesShouldNotBeVisible")]
    public delegate void _AdvancedFilterBarEvents_helpEventHandler([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In, MarshalAs(UnmanagedType.IDispatch)] object Parameter1);

    [ComVisible(false), SuppressMessage("Microsoft.Design", "CA1034:NestedTypesShouldNotBeVisible")]
    public delegate void _AdvancedFilterBarEvents_keyDownEventHandler([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In, MarshalAs(UnmanagedType.IDispatch)] object Parameter1);

    [ComVisible(false), SuppressMessage("Microsoft.Design", "CA1034:NestedTypesShouldNotBeVisible")]
    public delegate void _AdvancedFilterBarEvents_keyPressEventHandler([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In, MarshalAs(UnmanagedType.IDispatch)] object Parameter1);

    [ComVisible(false), SuppressMessage("Microsoft.Design", "CA1034:NestedTypesShouldNotBeVisible")]
    public delegate void _AdvancedFilterBarEvents_keyUpEventHandler([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In, MarshalAs(UnmanagedType.IDispatch)] object Parameter1);

    [ComVisible(false), SuppressMessage("Microsoft.Design", "CA1034:NestedTypesShouldNotBeVisible")]
    public delegate void _AdvancedFilterBarEvents_layoutEventHandler([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In, MarshalAs(UnmanagedType.IDispatch)] object Parameter1);

    /// <summary>
    /// Mouse handlers get no coordinates or button values as separate parameters; whatever the
    /// control passes arrives inside the two dispatch objects.
    /// </summary>
    [SuppressMessage("Microsoft.Design", "CA1034:NestedTypesShouldNotBeVisible"), ComVisible(false)]
    public delegate void _AdvancedFilterBarEvents_mouseDownEventHandler([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In, MarshalAs(UnmanagedType.IDispatch)] object Parameter1);

    [SuppressMessage("Microsoft.Design", "CA1034:NestedTypesShouldNotBeVisible"), ComVisible(false)]
    public delegate void _AdvancedFilterBarEvents_mouseEnterEventHandler([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In, MarshalAs(UnmanagedType.IDispatch)] object Parameter1);

    [ComVisible(false), SuppressMessage("Microsoft.Design", "CA1034:NestedTypesShouldNotBeVisible")]
    public delegate void _AdvancedFilterBarEvents_mouseLeaveEventHandler([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In, MarshalAs(UnmanagedType.IDispatch)] object Parameter1);

    [ComVisible(false), SuppressMessage("Microsoft.Design", "CA1034:NestedTypesShouldNotBeVisible")]
    public delegate void _AdvancedFilterBarEvents_mouseMoveEventHandler([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In, MarshalAs(UnmanagedType.IDispatch)] object Parameter1);

    [SuppressMessage("Microsoft.Design", "CA1034:NestedTypesShouldNotBeVisible"), ComVisible(false)]
    public delegate void _AdvancedFilterBarEvents_mouseUpEventHandler([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In, MarshalAs(UnmanagedType.IDispatch)] object Parameter1);

    /// <summary>
    /// This handler type is usable even though the matching interface method is hidden, because
    /// hiding affects only type library browsing.
    /// </summary>
    [ComVisible(false), SuppressMessage("Microsoft.Design", "CA1034:NestedTypesShouldNotBeVisible")]
    public delegate void _AdvancedFilterBarEvents_mouseWheelEventHandler([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In, MarshalAs(UnmanagedType.IDispatch)] object Parameter1);

    [ComVisible(false), SuppressMessage("Microsoft.Design", "CA1034:NestedTypesShouldNotBeVisible")]
    public delegate void _AdvancedFilterBarEvents_moveEventHandler([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In, MarshalAs(UnmanagedType.IDispatch)] object Parameter1);

    [ComVisible(false), SuppressMessage("Microsoft.Design", "CA1034:NestedTypesShouldNotBeVisible")]
    public delegate void _AdvancedFilterBarEvents_paintEventHandler([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In, MarshalAs(UnmanagedType.IDispatch)] object Parameter1);

    /// <summary>
    /// resize (ID 111) and layout (ID 107) are separate events with separate handler types, so
    /// subscribing to one does not deliver the other.
    /// </summary>
    [SuppressMessage("Microsoft.Design", "CA1034:NestedTypesShouldNotBeVisible"), ComVisible(false)]
    public delegate void _AdvancedFilterBarEvents_resizeEventHandler([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In, MarshalAs(UnmanagedType.IDispatch)] object Parameter1);

    /// <summary>
    /// The filter control's own event interface has the same methods, DispIds 100 to 115 and
    /// marshalling as the bar interface, but a different GUID, which is what keeps the two apart. A
    /// C# class implementing both with implicit implementations would receive both sources' events
    /// in the same methods. Explicit interface implementations are needed to tell a bar event from
    /// a control event.
    /// </summary>
    [Guid("CD00ABE3-2903-41AC-986C-263D0BF31176"), ComImport, TypeLibType(TypeLibTypeFlags.FDispatchable), InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    public interface _AdvancedFilterEvents
    {
        [DispId(100)]
        void help([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In, MarshalAs(UnmanagedType.IDispatch)] object Parameter1);
        [DispId(0x65)]
        void move([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In, MarshalAs(UnmanagedType.IDispatch)] object Parameter1);
        [DispId(0x67)]
        void keyUp([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In, MarshalAs(UnmanagedType.IDispatch)] object Parameter1);
        [DispId(0x68)]
        void paint([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In, MarshalAs(UnmanagedType.IDispatch)] object Parameter1);
        [DispId(0x66)]
        void click([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In, MarshalAs(UnmanagedType.IDispatch)] object Parameter1);
        [DispId(0x69)]
        void keyDown([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In, MarshalAs(UnmanagedType.IDispatch)] object Parameter1);
        [DispId(0x6a)]
        void doubleClick([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In, MarshalAs(UnmanagedType.IDispatch)] object Parameter1);
        [DispId(0x6b)]
        void layout([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In, MarshalAs(UnmanagedType.IDispatch)] object Parameter1);
        [DispId(0x6c)]
        void mouseDown([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In, MarshalAs(UnmanagedType.IDispatch)] object Parameter1);
        [DispId(0x6d)]
        void mouseMove([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In, MarshalAs(UnmanagedType.IDispatch)] object Parameter1);
        [DispId(110)]
        void keyPress([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In, MarshalAs(UnmanagedType.IDispatch)] object Parameter1);
        [DispId(0x6f)]
        void resize([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In, MarshalAs(UnmanagedType.IDispatch)] object Parameter1);
        [DispId(0x70)]
        void mouseEnter([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In, MarshalAs(UnmanagedType.IDispatch)] object Parameter1);
        [DispId(0x71)]
        void mouseLeave([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In, MarshalAs(UnmanagedType.IDispatch)] object Parameter1);
        /// <summary>
        /// As on the bar interface, mouseWheel is hidden in the type library but still receives ID
        /// 114.
        /// </summary>
        [DispId(0x72), TypeLibFunc(TypeLibFuncFlags.FHidden)]
        void mouseWheel([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In, MarshalAs(UnmanagedType.IDispatch)] object Parameter1);
        /// <summary>
        /// mouseUp is 0x73, which is 115, matching the bar interface. A change to any ID here must
        /// be checked against the control's definition, not against the other interface.
        /// </summary>
        [DispId(0x73)]
        void mouseUp([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In, MarshalAs(UnmanagedType.IDispatch)] object Parameter1);
    }

    /// <summary>
    /// These delegates share their signatures with the bar delegates but are distinct types. A
    /// handler created as one type cannot be assigned where the other is expected, although the
    /// same method can be used to create both.
    /// </summary>
    [ComVisible(false), SuppressMessage("Microsoft.Design", "CA1034:NestedTypesShouldNotBeVisible")]
    public delegate void _AdvancedFilterEvents_clickEventHandler([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In, MarshalAs(UnmanagedType.IDispatch)] object Parameter1);

    [SuppressMessage("Microsoft.Design", "CA1034:NestedTypesShouldNotBeVisible"), ComVisible(false)]
    public delegate void _AdvancedFilterEvents_doubleClickEventHandler([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In, MarshalAs(UnmanagedType.IDispatch)] object Parameter1);

    [ComVisible(false), SuppressMessage("Microsoft.Design", "CA1034:NestedTypesShouldNotBeVisible")]
    public delegate void _AdvancedFilterEvents_helpEventHandler([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In, MarshalAs(UnmanagedType.IDispatch)] object Parameter1);

    /// <summary>
    /// keyDown is ID 105, and keyPress (110) and keyUp (103) have their own handler types. A host
    /// that needs all three must subscribe to each one separately.
    /// </summary>
    [SuppressMessage("Microsoft.Design", "CA1034:NestedTypesShouldNotBeVisible"), ComVisible(false)]
    public delegate void _AdvancedFilterEvents_keyDownEventHandler([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In, MarshalAs(UnmanagedType.IDispatch)] object Parameter1);

    [ComVisible(false), SuppressMessage("Microsoft.Design", "CA1034:NestedTypesShouldNotBeVisible")]
    public delegate void _AdvancedFilterEvents_keyPressEventHandler([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In, MarshalAs(UnmanagedType.IDispatch)] object Parameter1);

    [ComVisible(false), SuppressMessage("Microsoft.Design", "CA1034:NestedTypesShouldNotBeVisible")]
    public delegate void _AdvancedFilterEvents_keyUpEventHandler([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In, MarshalAs(UnmanagedType.IDispatch)] object Parameter1);

    /// <summary>
    /// layout is ID 107 on both interfaces. Its handler type is kept apart from the bar's layout
    /// handler, so the filter control's layout events and the bar's can be routed to different
    /// code.
    /// </summary>
    [SuppressMessage("Microsoft.Design", "CA1034:NestedTypesShouldNotBeVisible"), ComVisible(false)]
    public delegate void _AdvancedFilterEvents_layoutEventHandler([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In, MarshalAs(UnmanagedType.IDispatch)] object Parameter1);

    [ComVisible(false), SuppressMessage("Microsoft.Design", "CA1034:NestedTypesShouldNotBeVisible")]
    public delegate void _AdvancedFilterEvents_moveEventHandler([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In, MarshalAs(UnmanagedType.IDispatch)] object Parameter1);

    [ComVisible(false), SuppressMessage("Microsoft.Design", "CA1034:NestedTypesShouldNotBeVisible")]
    public delegate void _AdvancedFilterEvents_paintEventHandler([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In, MarshalAs(UnmanagedType.IDispatch)] object Parameter1);

    [ComVisible(false), SuppressMessage("Microsoft.Design", "CA1034:NestedTypesShouldNotBeVisible")]
    public delegate void _AdvancedFilterEvents_mouseDownEventHandler([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In, MarshalAs(UnmanagedType.IDispatch)] object Parameter1);

    [ComVisible(false), SuppressMessage("Microsoft.Design", "CA1034:NestedTypesShouldNotBeVisible")]
    public delegate void _AdvancedFilterEvents_mouseMoveEventHandler([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In, MarshalAs(UnmanagedType.IDispatch)] object Parameter1);

    [ComVisible(false), SuppressMessage("Microsoft.Design", "CA1034:NestedTypesShouldNotBeVisible")]
    public delegate void _AdvancedFilterEvents_resizeEventHandler([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In, MarshalAs(UnmanagedType.IDispatch)] object Parameter1);

    [ComVisible(false), SuppressMessage("Microsoft.Design", "CA1034:NestedTypesShouldNotBeVisible")]
    public delegate void _AdvancedFilterEvents_mouseEnterEventHandler([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In, MarshalAs(UnmanagedType.IDispatch)] object Parameter1);

    [ComVisible(false), SuppressMessage("Microsoft.Design", "CA1034:NestedTypesShouldNotBeVisible")]
    public delegate void _AdvancedFilterEvents_mouseLeaveEventHandler([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In, MarshalAs(UnmanagedType.IDispatch)] object Parameter1);

    [ComVisible(false), SuppressMessage("Microsoft.Design", "CA1034:NestedTypesShouldNotBeVisible")]
    public delegate void _AdvancedFilterEvents_mouseWheelEventHandler([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In, MarshalAs(UnmanagedType.IDispatch)] object Parameter1);

    [ComVisible(false), SuppressMessage("Microsoft.Design", "CA1034:NestedTypesShouldNotBeVisible")]
    public delegate void _AdvancedFilterEvents_mouseUpEventHandler([In, MarshalAs(UnmanagedType.IDispatch)] object Parameter0, [In, MarshalAs(UnmanagedType.IDispatch)] object Parameter1);
}
