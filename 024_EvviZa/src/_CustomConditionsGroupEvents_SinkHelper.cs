/*
 * Receives event calls made through the _CustomConditionsGroupEvents interface and forwards each
 * one to the matching delegate held in a public field of this class. Each of the eighteen methods
 * checks only its own delegate and, when one is set, passes both arguments on unchanged. When no
 * delegate is set, the call does nothing. Callers attach handlers by assigning the fields
 * directly. The public cookie field is left for whoever registers the sink to store and read back.
 * No method touches another's field, so handlers for different events are independent of one
 * another.
 */
using System.Runtime.InteropServices;
using System.Runtime.InteropServices.ComTypes;

namespace EvviZa {
	/// <summary>
	/// Class implementing the '_CustomConditionsGroupEvents' source interface.
	/// Sinks can be created by instantiating this class and adding delegates
	/// to handle events originating from COM.
	/// </summary>
	[ClassInterface(ClassInterfaceType.None)]
	[TypeLibType(TypeLibTypeFlags.FHidden)]
	public sealed class _CustomConditionsGroupEvents_SinkHelper: EvviZa._CustomConditionsGroupEvents
	{
		// A cookie identifying this sink.  Used by this class when advising/unadvising the source.
		public int m_dwCookie;

		// Constructor: Initialize the delegates to null.
		internal _CustomConditionsGroupEvents_SinkHelper()
		{
			// Fields already default to zero and null, so these assignments restate the starting
			// state: no cookie is recorded, and every event is dropped until a handler is
			// assigned.
			m_dwCookie = 0;
			m_clickDelegate = null;
			m_helpDelegate = null;
			m_moveDelegate = null;
			m_keyUpDelegate = null;
			m_paintDelegate = null;
			m_keyDownDelegate = null;
			m_doubleClickDelegate = null;
			m_RequestResizeDelegate = null;
			m_layoutDelegate = null;
			m_RequestUpdateDelegate = null;
			m_mouseDownDelegate = null;
			m_mouseMoveDelegate = null;
			m_keyPressDelegate = null;
			m_resizeDelegate = null;
			m_mouseEnterDelegate = null;
			m_mouseLeaveDelegate = null;
			m_mouseWheelDelegate = null;
			m_mouseUpDelegate = null;
		}

		// Delegates holding the sinks.
		public _CustomConditionsGroupEvents_clickEventHandler m_clickDelegate;
		/// <summary>
		/// Each field holds one delegate value. Using += on a field builds a multicast delegate
		/// whose targets run in the order they were added, while assigning with = replaces any
		/// handler already there.
		/// </summary>
		public _CustomConditionsGroupEvents_helpEventHandler m_helpDelegate;
		public _CustomConditionsGroupEvents_moveEventHandler m_moveDelegate;
		public _CustomConditionsGroupEvents_keyUpEventHandler m_keyUpDelegate;
		public _CustomConditionsGroupEvents_paintEventHandler m_paintDelegate;
		public _CustomConditionsGroupEvents_keyDownEventHandler m_keyDownDelegate;
		public _CustomConditionsGroupEvents_doubleClickEventHandler m_doubleClickDelegate;
		public _CustomConditionsGroupEvents_RequestResizeEventHandler m_RequestResizeDelegate;
		public _CustomConditionsGroupEvents_layoutEventHandler m_layoutDelegate;
		public _CustomConditionsGroupEvents_RequestUpdateEventHandler m_RequestUpdateDelegate;
		public _CustomConditionsGroupEvents_mouseDownEventHandler m_mouseDownDelegate;
		public _CustomConditionsGroupEvents_mouseMoveEventHandler m_mouseMoveDelegate;
		public _CustomConditionsGroupEvents_keyPressEventHandler m_keyPressDelegate;
		public _CustomConditionsGroupEvents_resizeEventHandler m_resizeDelegate;
		public _CustomConditionsGroupEvents_mouseEnterEventHandler m_mouseEnterDelegate;
		public _CustomConditionsGroupEvents_mouseLeaveEventHandler m_mouseLeaveDelegate;
		public _CustomConditionsGroupEvents_mouseWheelEventHandler m_mouseWheelDelegate;
		public _CustomConditionsGroupEvents_mouseUpEventHandler m_mouseUpDelegate;

		// Handler for click.
		public void click(object a, object b)
		{
			// Because of the null check, an unhandled event returns quietly instead of throwing a
			// NullReferenceException back to the caller. The arguments are typed as object, so
			// their meaning is set by whoever raises the event, and they are passed through
			// without inspection.
			if (m_clickDelegate != null)
			{
				m_clickDelegate(a, b);
				return;
			}
		}

		// Handler for help.
		public void help(object a, object b)
		{
			// This method follows the same pattern as click: the help arguments reach the handler
			// exactly as received.
			if (m_helpDelegate != null)
			{
				m_helpDelegate(a, b);
				return;
			}
		}

		// Handler for move.
		public void move(object a, object b)
		{
			if (m_moveDelegate != null)
			{
				m_moveDelegate(a, b);
				return;
			}
		}

		// Handler for keyUp.
		public void keyUp(object a, object b)
		{
			if (m_keyUpDelegate != null)
			{
				m_keyUpDelegate(a, b);
				return;
			}
		}

		// Handler for paint.
		public void paint(object a, object b)
		{
			if (m_paintDelegate != null)
			{
				m_paintDelegate(a, b);
				return;
			}
		}

		// Handler for keyDown.
		public void keyDown(object a, object b)
		{
			if (m_keyDownDelegate != null)
			{
				m_keyDownDelegate(a, b);
				return;
			}
		}

		// Handler for doubleClick.
		public void doubleClick(object a, object b)
		{
			if (m_doubleClickDelegate != null)
			{
				m_doubleClickDelegate(a, b);
				return;
			}
		}

		// Handler for RequestResize.
		public void RequestResize(object a, object b)
		{
			// RequestResize and RequestUpdate forward in the same way. The methods return void, so
			// no result from the handler is returned to the source.
			if (m_RequestResizeDelegate != null)
			{
				m_RequestResizeDelegate(a, b);
				return;
			}
		}

		// Handler for layout.
		public void layout(object a, object b)
		{
			if (m_layoutDelegate != null)
			{
				m_layoutDelegate(a, b);
				return;
			}
		}

		// Handler for RequestUpdate.
		public void RequestUpdate(object a, object b)
		{
			if (m_RequestUpdateDelegate != null)
			{
				m_RequestUpdateDelegate(a, b);
				return;
			}
		}

		// Handler for mouseDown.
		public void mouseDown(object a, object b)
		{
			if (m_mouseDownDelegate != null)
			{
				m_mouseDownDelegate(a, b);
				return;
			}
		}

		// Handler for mouseMove.
		public void mouseMove(object a, object b)
		{
			// An exception thrown by a handler is not caught here and leaves this method to
			// whoever raised the event.
			if (m_mouseMoveDelegate != null)
			{
				m_mouseMoveDelegate(a, b);
				return;
			}
		}

		// Handler for keyPress.
		public void keyPress(object a, object b)
		{
			if (m_keyPressDelegate != null)
			{
				m_keyPressDelegate(a, b);
				return;
			}
		}

		// Handler for resize.
		public void resize(object a, object b)
		{
			if (m_resizeDelegate != null)
			{
				m_resizeDelegate(a, b);
				return;
			}
		}

		// Handler for mouseEnter.
		public void mouseEnter(object a, object b)
		{
			if (m_mouseEnterDelegate != null)
			{
				m_mouseEnterDelegate(a, b);
				return;
			}
		}

		// Handler for mouseLeave.
		public void mouseLeave(object a, object b)
		{
			if (m_mouseLeaveDelegate != null)
			{
				m_mouseLeaveDelegate(a, b);
				return;
			}
		}

		// Handler for mouseWheel.
		public void mouseWheel(object a, object b)
		{
			if (m_mouseWheelDelegate != null)
			{
				m_mouseWheelDelegate(a, b);
				return;
			}
		}

		// Handler for mouseUp.
		public void mouseUp(object a, object b)
		{
			if (m_mouseUpDelegate != null)
			{
				// If the delegate is multicast and one of its targets throws, the targets after it
				// are not called.
				m_mouseUpDelegate(a, b);
				return;
			}
		}
	}
}
