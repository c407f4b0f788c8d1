/*
 * Receives the filter-condition control's events through the _FilterConditionEvents interface and
 * hands each one to a delegate stored in a public field. Every event method checks its own field
 * and, if a handler is set, calls it with the same two arguments; an event with no handler is
 * dropped without error. Code outside the class sets or clears these fields directly. The internal
 * constructor starts every handler at null and the cookie at 0.
 */
using System.Runtime.InteropServices;

namespace EvviZa
{
	/// <summary>
	/// ClassInterfaceType.None gives COM no class interface, so COM reaches this object only
	/// through _FilterConditionEvents; FHidden keeps the type out of type-library browsing.
	/// </summary>
	[ClassInterface(ClassInterfaceType.None)]
	[TypeLibType(TypeLibTypeFlags.FHidden)]
	public sealed class _FilterConditionEvents_SinkHelper : _FilterConditionEvents
	{
		/// <summary>
		/// Each m_*Delegate field holds the handler for one event. Assigning a field replaces the
		/// handler it held, and null switches forwarding for that event off.
		/// </summary>
		public _FilterConditionEvents_clickEventHandler m_clickDelegate;

		public _FilterConditionEvents_helpEventHandler m_helpDelegate;

		public _FilterConditionEvents_moveEventHandler m_moveDelegate;

		public _FilterConditionEvents_keyUpEventHandler m_keyUpDelegate;

		public _FilterConditionEvents_paintEventHandler m_paintDelegate;

		public _FilterConditionEvents_keyDownEventHandler m_keyDownDelegate;

		public _FilterConditionEvents_doubleClickEventHandler m_doubleClickDelegate;

		public _FilterConditionEvents_layoutEventHandler m_layoutDelegate;

		public _FilterConditionEvents_mouseDownEventHandler m_mouseDownDelegate;

		public _FilterConditionEvents_mouseMoveEventHandler m_mouseMoveDelegate;

		public _FilterConditionEvents_keyPressEventHandler m_keyPressDelegate;

		public _FilterConditionEvents_removeEventHandler m_removeDelegate;

		public _FilterConditionEvents_resizeEventHandler m_resizeDelegate;

		public _FilterConditionEvents_mouseEnterEventHandler m_mouseEnterDelegate;

		public _FilterConditionEvents_mouseLeaveEventHandler m_mouseLeaveDelegate;

		public _FilterConditionEvents_mouseWheelEventHandler m_mouseWheelDelegate;

		public _FilterConditionEvents_mouseUpEventHandler m_mouseUpDelegate;

		/// <summary>
		/// Starts at 0 in the constructor, and no method in this class changes it afterward.
		/// </summary>
		public int m_dwCookie;

		/// <summary>
		/// The null check means the control can raise click before any handler is set. Both
		/// arguments pass through without conversion or checks.
		/// </summary>
		public void click(object a, object b)
		{
			if (m_clickDelegate != null)
			{
				m_clickDelegate(a, b);
			}
		}

		public void help(object a, object b)
		{
			if (m_helpDelegate != null)
			{
				m_helpDelegate(a, b);
			}
		}

		public void move(object a, object b)
		{
			if (m_moveDelegate != null)
			{
				m_moveDelegate(a, b);
			}
		}

		public void keyUp(object a, object b)
		{
			if (m_keyUpDelegate != null)
			{
				m_keyUpDelegate(a, b);
			}
		}

		public void paint(object a, object b)
		{
			if (m_paintDelegate != null)
			{
				m_paintDelegate(a, b);
			}
		}

		public void keyDown(object a, object b)
		{
			if (m_keyDownDelegate != null)
			{
				m_keyDownDelegate(a, b);
			}
		}

		public void doubleClick(object a, object b)
		{
			if (m_doubleClickDelegate != null)
			{
				m_doubleClickDelegate(a, b);
			}
		}

		public void layout(object a, object b)
		{
			if (m_layoutDelegate != null)
			{
				m_layoutDelegate(a, b);
			}
		}

		public void mouseDown(object a, object b)
		{
			if (m_mouseDownDelegate != null)
			{
				m_mouseDownDelegate(a, b);
			}
		}

		public void mouseMove(object a, object b)
		{
			if (m_mouseMoveDelegate != null)
			{
				m_mouseMoveDelegate(a, b);
			}
		}

		public void keyPress(object a, object b)
		{
			if (m_keyPressDelegate != null)
			{
				m_keyPressDelegate(a, b);
			}
		}

		/// <summary>
		/// remove is one of the control's events, not a way to detach handlers, and it forwards the
		/// same way as the others.
		/// </summary>
		public void remove(object a, object b)
		{
			if (m_removeDelegate != null)
			{
				m_removeDelegate(a, b);
			}
		}

		public void resize(object a, object b)
		{
			if (m_resizeDelegate != null)
			{
				m_resizeDelegate(a, b);
			}
		}

		public void mouseEnter(object a, object b)
		{
			if (m_mouseEnterDelegate != null)
			{
				m_mouseEnterDelegate(a, b);
			}
		}

		public void mouseLeave(object a, object b)
		{
			if (m_mouseLeaveDelegate != null)
			{
				m_mouseLeaveDelegate(a, b);
			}
		}

		public void mouseWheel(object a, object b)
		{
			if (m_mouseWheelDelegate != null)
			{
				m_mouseWheelDelegate(a, b);
			}
		}

		public void mouseUp(object a, object b)
		{
			if (m_mouseUpDelegate != null)
			{
				m_mouseUpDelegate(a, b);
			}
		}

		/// <summary>
		/// Internal, so only code in this assembly can create a sink. The assignments below restate
		/// the defaults fields already get.
		/// </summary>
		internal _FilterConditionEvents_SinkHelper()
		{
			m_dwCookie = 0;
			m_clickDelegate = null;
			m_helpDelegate = null;
			m_moveDelegate = null;
			m_keyUpDelegate = null;
			m_paintDelegate = null;
			m_keyDownDelegate = null;
			m_doubleClickDelegate = null;
			m_layoutDelegate = null;
			m_mouseDownDelegate = null;
			m_mouseMoveDelegate = null;
			m_keyPressDelegate = null;
			m_removeDelegate = null;
			m_resizeDelegate = null;
			m_mouseEnterDelegate = null;
			m_mouseLeaveDelegate = null;
			m_mouseWheelDelegate = null;
			m_mouseUpDelegate = null;
		}
	}
}
