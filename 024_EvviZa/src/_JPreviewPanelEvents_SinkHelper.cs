/*
 * Receives the preview panel's user interface events as calls through the _JPreviewPanelEvents
 * interface and hands each one to a delegate field. Subscribing code fills the public delegate
 * fields. Each event method then passes its two arguments unchanged to the matching field, or does
 * nothing when that field is null. The instance also keeps an integer cookie in m_dwCookie, which
 * is zero after construction.
 */
namespace EvviZa
{
	using System.Runtime.InteropServices;
	
	/// <summary>
	/// With ClassInterfaceType.None no class interface is generated, so COM callers reach the
	/// object only through the event interface it implements. FHidden marks the type as hidden in
	/// type library browsers.
	/// </summary>
	[ClassInterface(ClassInterfaceType.None)]
	[TypeLibType(TypeLibTypeFlags.FHidden)]
	public sealed class _JPreviewPanelEvents_SinkHelper : _JPreviewPanelEvents
	{
		/// <summary>
		/// There is one field per event, and a null field means that event is ignored. A combined
		/// delegate runs every handler in it, in the order they were added.
		/// </summary>
		public _JPreviewPanelEvents_clickEventHandler m_clickDelegate;
		public _JPreviewPanelEvents_helpEventHandler m_helpDelegate;
		public _JPreviewPanelEvents_moveEventHandler m_moveDelegate;
		public _JPreviewPanelEvents_keyUpEventHandler m_keyUpDelegate;
		public _JPreviewPanelEvents_paintEventHandler m_paintDelegate;
		public _JPreviewPanelEvents_keyDownEventHandler m_keyDownDelegate;
		public _JPreviewPanelEvents_doubleClickEventHandler m_doubleClickDelegate;
		public _JPreviewPanelEvents_layoutEventHandler m_layoutDelegate;
		public _JPreviewPanelEvents_mouseDownEventHandler m_mouseDownDelegate;
		public _JPreviewPanelEvents_mouseMoveEventHandler m_mouseMoveDelegate;
		public _JPreviewPanelEvents_keyPressEventHandler m_keyPressDelegate;
		public _JPreviewPanelEvents_resizeEventHandler m_resizeDelegate;
		public _JPreviewPanelEvents_mouseEnterEventHandler m_mouseEnterDelegate;
		public _JPreviewPanelEvents_mouseLeaveEventHandler m_mouseLeaveDelegate;
		public _JPreviewPanelEvents_mouseWheelEventHandler m_mouseWheelDelegate;
		public _JPreviewPanelEvents_mouseUpEventHandler m_mouseUpDelegate;
		/// <summary>
		/// Holds the cookie value next to the delegates. It stays zero until other code stores a
		/// value in it.
		/// </summary>
		public int m_dwCookie;
		/// <summary>
		/// Example: with only m_clickDelegate set, click(a, b) runs it with those same two objects,
		/// while paint(a, b) returns without doing anything.
		/// </summary>
		public void click(object a, object b) { if (m_clickDelegate != null) { m_clickDelegate(a, b); } }
		
		public void help(object a, object b) { if (m_helpDelegate != null) { m_helpDelegate(a, b); } }
		
		public void move(object a, object b) { if (m_moveDelegate != null) { m_moveDelegate(a, b); } }
		
		public void keyUp(object a, object b) { if (m_keyUpDelegate != null) { m_keyUpDelegate(a, b); } }
		
		public void paint(object a, object b) { if (m_paintDelegate != null) { m_paintDelegate(a, b); } }
		
		public void keyDown(object a, object b) { if (m_keyDownDelegate != null) { m_keyDownDelegate(a, b); } }
		
		public void doubleClick(object a, object b) { if (m_doubleClickDelegate != null) { m_doubleClickDelegate(a, b); } }
		
		public void layout(object a, object b) { if (m_layoutDelegate != null) { m_layoutDelegate(a, b); } }
		
		public void mouseDown(object a, object b) { if (m_mouseDownDelegate != null) { m_mouseDownDelegate(a, b); } }
		
		public void mouseMove(object a, object b) { if (m_mouseMoveDelegate != null) { m_mouseMoveDelegate(a, b); } }
		
		public void keyPress(object a, object b) { if (m_keyPressDelegate != null) { m_keyPressDelegate(a, b); } }
		
		public void resize(object a, object b) { if (m_resizeDelegate != null) { m_resizeDelegate(a, b); } }
		
		public void mouseEnter(object a, object b) { if (m_mouseEnterDelegate != null) { m_mouseEnterDelegate(a, b); } }
		
		public void mouseLeave(object a, object b) { if (m_mouseLeaveDelegate != null) { m_mouseLeaveDelegate(a, b); } }
		
		public void mouseWheel(object a, object b) { if (m_mouseWheelDelegate != null) { m_mouseWheelDelegate(a, b); } }
		
		public void mouseUp(object a, object b) { if (m_mouseUpDelegate != null) { m_mouseUpDelegate(a, b); } }
		
		/// <summary>
		/// The constructor is internal, so only code in this assembly can create the sink. It
		/// starts with no handlers and a zero cookie.
		/// </summary>
		internal _JPreviewPanelEvents_SinkHelper()
		{
			m_dwCookie = 0;
			this.m_clickDelegate = null;
			this.m_helpDelegate = null;
			this.m_moveDelegate = null;
			this.m_keyUpDelegate = null;
			this.m_paintDelegate = null;
			this.m_keyDownDelegate = null;
			this.m_doubleClickDelegate = null;
			this.m_layoutDelegate = null;
			this.m_mouseDownDelegate = null;
			this.m_mouseMoveDelegate = null;
			this.m_keyPressDelegate = null;
			this.m_resizeDelegate = null;
			this.m_mouseEnterDelegate = null;
			this.m_mouseLeaveDelegate = null;
			this.m_mouseWheelDelegate = null;
			this.m_mouseUpDelegate = null;
		}
	}
}
