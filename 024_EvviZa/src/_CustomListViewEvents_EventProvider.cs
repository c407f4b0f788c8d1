/*
 * Connects managed handlers to events raised by a COM object. Each added handler gets its own sink
 * helper, which is advised on one connection point found through the container given to the
 * constructor. Init creates the connection point and the helper list on the first add. A remove
 * that takes out the last helper releases them, and the next add looks the connection point up
 * again. The add/remove pairs differ only in which delegate field of the sink helper they set or
 * match. Every add and remove locks this instance, so the list, the connection point and the
 * cookies change under one lock.
 */
namespace EvviZa
{
	using System;

	using System.Threading;
	using System.Runtime.InteropServices;
	using System.Runtime.InteropServices.ComTypes;
	using System.Collections;

	internal sealed partial class _CustomListViewEvents_EventProvider : _CustomListViewEvents_Event, IDisposable
	{
		/// <summary>
		/// Source of the connection point. The constructor sets it once and it is kept for the
		/// object's lifetime, which lets Init run again after a full teardown.
		/// </summary>
		private IConnectionPointContainer m_ConnectionPointContainer;
		/// <summary>
		/// One sink helper per successful add, in add order. It is null before the first add and
		/// again after the last helper is removed; m_ConnectionPoint and this list are always both
		/// null or both set.
		/// </summary>
		private ArrayList m_aEventSinkHelpers;
		/// <summary>
		/// Connection point for the event interface. Null means no advise is active, so the next
		/// add must call Init first.
		/// </summary>
		private IConnectionPoint m_ConnectionPoint;

		/// <summary>
		/// Runs only under the lock and only while m_ConnectionPoint is null. It looks up the
		/// connection point and starts an empty helper list.
		/// </summary>
		private void Init()
		{
			IConnectionPoint tmpConnectionPoint;

			IConnectionPointContainer tmpConnectionPointContainer = m_ConnectionPointContainer;
			// Fixed interface ID of the event interface to connect to. The container is asked for
			// the connection point of exactly this interface.
			Guid tmpIID = new Guid(0x4fcfbbe2, 0xe03c, 0x41d3, 0xab, 0x6b, 0xe3, 0x9a, 0, 0xbe, 0xa7, 0xd1);
			// If the container does not support the interface, the COM failure surfaces as an
			// exception before the assignment below. m_ConnectionPoint then stays null, so a later
			// add retries the lookup.
			tmpConnectionPointContainer.FindConnectionPoint(ref tmpIID, out tmpConnectionPoint);
			m_ConnectionPoint = tmpConnectionPoint;
			// A fresh list is made each time the connection is rebuilt, because teardown sets the
			// old list to null.
			m_aEventSinkHelpers = new ArrayList();
		}


		/// <summary>
		/// Advises a new sink helper that carries h and records it. Adding the same handler twice
		/// yields two advised helpers with two cookies, so it takes two removes to drop both.
		/// </summary>
		public void add_click(_CustomListViewEvents_clickEventHandler h)
		{
			_CustomListViewEvents_SinkHelper tmpSinkHelper;
			int dwCookie;

			// Locks on the provider itself so that concurrent adds and removes of any event kind
			// see one consistent list and connection point. The finally block releases the lock
			// even when Init or Advise throws.
			Monitor.Enter(this);
			try
			{
				// True on the first add, or on the first add after a remove tore the connection
				// down.
				if (m_ConnectionPoint == null)
				{
					Init();
				}
				tmpSinkHelper = new _CustomListViewEvents_SinkHelper();
				// Advise runs before the helper is stored. If it throws, the helper never enters
				// the list.
				m_ConnectionPoint.Advise(tmpSinkHelper, out dwCookie);
				// The cookie identifies this helper's connection; the matching remove passes it
				// back to Unadvise.
				tmpSinkHelper.m_dwCookie = dwCookie;
				tmpSinkHelper.m_clickDelegate = h;
				// Only successfully advised helpers reach the list, so every entry holds a live
				// cookie.
				m_aEventSinkHelpers.Add(tmpSinkHelper);
			}
			finally
			{
				Monitor.Exit(this);
			}
		}


		/// <summary>
		/// Finds the first helper whose click delegate equals h, then unadvises it and drops it. If
		/// nothing matches, the call does nothing; this includes a null h and the case where no add
		/// has happened yet.
		/// </summary>
		public void remove_click(_CustomListViewEvents_clickEventHandler h)
		{
			int i;
			int cnt;
			_CustomListViewEvents_SinkHelper tmpSinkHelper;

			Monitor.Enter(this);
			try
			{
				// A null list means nothing is advised, either before any add or after teardown.
				if (this.m_aEventSinkHelpers != null)
				{
					// cnt is the count before removal, and it still holds that value at the
					// teardown check below.
					cnt = m_aEventSinkHelpers.Count;
					for (i = 0; i < cnt; i++)
					{
						tmpSinkHelper = (_CustomListViewEvents_SinkHelper)m_aEventSinkHelpers[i];
						// Each add method sets only one delegate field on its fresh helper, so
						// helpers made for other event kinds are skipped here.
						if (tmpSinkHelper.m_clickDelegate != null)
						{
							// Delegate equality compares target and method. A new delegate built
							// from the same method on the same object therefore removes a handler
							// added earlier.
							if (tmpSinkHelper.m_clickDelegate.Equals(h))
							{
								// The list entry goes before the connection is unadvised. The loop
								// breaks right after, so the index shift from RemoveAt never
								// affects iteration.
								m_aEventSinkHelpers.RemoveAt(i);
								m_ConnectionPoint.Unadvise(tmpSinkHelper.m_dwCookie);
								// cnt <= 1 means this helper was the only one, so the list is now
								// empty. Example: after add_click(A) and add_paint(B),
								// remove_click(A) sees cnt 2 and keeps the connection, then
								// remove_paint(B) sees cnt 1 and releases it.
								if (cnt <= 1)
								{
									// Releasing and nulling both fields together keeps the
									// both-null-or-both-set rule, so the next add runs Init and
									// looks the connection point up afresh.
									Marshal.ReleaseComObject(m_ConnectionPoint);
									m_ConnectionPoint = null;
									m_aEventSinkHelpers = null;
								}
								// Only one helper is removed per call, even if h was added several
								// times.
								break;
							}
						}
					}
				}
			}
			finally
			{
				Monitor.Exit(this);
			}
		}


		/// <summary>
		/// Same steps as add_click, but h goes into the help slot, so only remove_help can take it
		/// out again.
		/// </summary>
		public void add_help(_CustomListViewEvents_helpEventHandler h)
		{
			_CustomListViewEvents_SinkHelper tmpSinkHelper;
			int dwCookie;

			Monitor.Enter(this);
			try
			{
				if (m_ConnectionPoint == null)
				{
					Init();
				}
				tmpSinkHelper = new _CustomListViewEvents_SinkHelper();
				m_ConnectionPoint.Advise(tmpSinkHelper, out dwCookie);
				tmpSinkHelper.m_dwCookie = dwCookie;
				tmpSinkHelper.m_helpDelegate = h;
				m_aEventSinkHelpers.Add(tmpSinkHelper);
			}
			finally
			{
				Monitor.Exit(this);
			}
		}


		/// <summary>
		/// Inspects only help delegates; a handler added through another add method is never
		/// matched here, even if it is the same delegate object.
		/// </summary>
		public void remove_help(_CustomListViewEvents_helpEventHandler h)
		{
			int i;
			int cnt;
			_CustomListViewEvents_SinkHelper tmpSinkHelper;

			Monitor.Enter(this);
			try
			{
				if (this.m_aEventSinkHelpers != null)
				{
					cnt = m_aEventSinkHelpers.Count;
					for (i = 0; i < cnt; i++)
					{
						tmpSinkHelper = (_CustomListViewEvents_SinkHelper)m_aEventSinkHelpers[i];
						if (tmpSinkHelper.m_helpDelegate != null)
						{
							if (tmpSinkHelper.m_helpDelegate.Equals(h))
							{
								m_aEventSinkHelpers.RemoveAt(i);
								m_ConnectionPoint.Unadvise(tmpSinkHelper.m_dwCookie);
								// Teardown happens whichever event kind held the last helper,
								// because cnt counts helpers of all kinds.
								if (cnt <= 1)
								{
									Marshal.ReleaseComObject(m_ConnectionPoint);
									m_ConnectionPoint = null;
									m_aEventSinkHelpers = null;
								}
								break;
							}
						}
					}
				}
			}
			finally
			{
				Monitor.Exit(this);
			}
		}


		/// <summary>
		/// Each call costs one Advise and one helper, so frequent add/remove cycles for move each
		/// open and close a separate connection.
		/// </summary>
		public void add_move(_CustomListViewEvents_moveEventHandler h)
		{
			_CustomListViewEvents_SinkHelper tmpSinkHelper;
			int dwCookie;

			Monitor.Enter(this);
			try
			{
				if (m_ConnectionPoint == null)
				{
					Init();
				}
				tmpSinkHelper = new _CustomListViewEvents_SinkHelper();
				m_ConnectionPoint.Advise(tmpSinkHelper, out dwCookie);
				tmpSinkHelper.m_dwCookie = dwCookie;
				tmpSinkHelper.m_moveDelegate = h;
				m_aEventSinkHelpers.Add(tmpSinkHelper);
			}
			finally
			{
				Monitor.Exit(this);
			}
		}


		/// <summary>
		/// Removes one move subscription. It relies on m_ConnectionPoint being set whenever the
		/// list is non-null, which Init and the teardown branch together guarantee.
		/// </summary>
		public void remove_move(_CustomListViewEvents_moveEventHandler h)
		{
			int i;
			int cnt;
			_CustomListViewEvents_SinkHelper tmpSinkHelper;

			Monitor.Enter(this);
			try
			{
				if (this.m_aEventSinkHelpers != null)
				{
					cnt = m_aEventSinkHelpers.Count;
					for (i = 0; i < cnt; i++)
					{
						tmpSinkHelper = (_CustomListViewEvents_SinkHelper)m_aEventSinkHelpers[i];
						if (tmpSinkHelper.m_moveDelegate != null)
						{
							if (tmpSinkHelper.m_moveDelegate.Equals(h))
							{
								m_aEventSinkHelpers.RemoveAt(i);
								m_ConnectionPoint.Unadvise(tmpSinkHelper.m_dwCookie);
								if (cnt <= 1)
								{
									Marshal.ReleaseComObject(m_ConnectionPoint);
									m_ConnectionPoint = null;
									m_aEventSinkHelpers = null;
								}
								break;
							}
						}
					}
				}
			}
			finally
			{
				Monitor.Exit(this);
			}
		}


		/// <summary>
		/// Advises a helper for keyUp. If this is the first subscription of any kind, Init runs
		/// first and may throw, leaving the state unchanged.
		/// </summary>
		public void add_keyUp(_CustomListViewEvents_keyUpEventHandler h)
		{
			_CustomListViewEvents_SinkHelper tmpSinkHelper;
			int dwCookie;

			Monitor.Enter(this);
			try
			{
				if (m_ConnectionPoint == null)
				{
					Init();
				}
				tmpSinkHelper = new _CustomListViewEvents_SinkHelper();
				m_ConnectionPoint.Advise(tmpSinkHelper, out dwCookie);
				tmpSinkHelper.m_dwCookie = dwCookie;
				tmpSinkHelper.m_keyUpDelegate = h;
				m_aEventSinkHelpers.Add(tmpSinkHelper);
			}
			finally
			{
				Monitor.Exit(this);
			}
		}


		/// <summary>
		/// Scans helpers in add order, so with duplicates the oldest keyUp subscription for h is
		/// dropped first.
		/// </summary>
		public void remove_keyUp(_CustomListViewEvents_keyUpEventHandler h)
		{
			int i;
			int cnt;
			_CustomListViewEvents_SinkHelper tmpSinkHelper;

			Monitor.Enter(this);
			try
			{
				if (this.m_aEventSinkHelpers != null)
				{
					cnt = m_aEventSinkHelpers.Count;
					for (i = 0; i < cnt; i++)
					{
						tmpSinkHelper = (_CustomListViewEvents_SinkHelper)m_aEventSinkHelpers[i];
						if (tmpSinkHelper.m_keyUpDelegate != null)
						{
							if (tmpSinkHelper.m_keyUpDelegate.Equals(h))
							{
								m_aEventSinkHelpers.RemoveAt(i);
								m_ConnectionPoint.Unadvise(tmpSinkHelper.m_dwCookie);
								if (cnt <= 1)
								{
									Marshal.ReleaseComObject(m_ConnectionPoint);
									m_ConnectionPoint = null;
									m_aEventSinkHelpers = null;
								}
								break;
							}
						}
					}
				}
			}
			finally
			{
				Monitor.Exit(this);
			}
		}


		/// <summary>
		/// Stores h in the paint slot of a new helper. The connection point is shared with all
		/// other event kinds.
		/// </summary>
		public void add_paint(_CustomListViewEvents_paintEventHandler h)
		{
			_CustomListViewEvents_SinkHelper tmpSinkHelper;
			int dwCookie;

			Monitor.Enter(this);
			try
			{
				if (m_ConnectionPoint == null)
				{
					Init();
				}
				tmpSinkHelper = new _CustomListViewEvents_SinkHelper();
				m_ConnectionPoint.Advise(tmpSinkHelper, out dwCookie);
				tmpSinkHelper.m_dwCookie = dwCookie;
				tmpSinkHelper.m_paintDelegate = h;
				m_aEventSinkHelpers.Add(tmpSinkHelper);
			}
			finally
			{
				Monitor.Exit(this);
			}
		}


		/// <summary>
		/// Unsubscribes one paint handler. When it removes the last helper of any kind, the shared
		/// connection point is released for all of them.
		/// </summary>
		public void remove_paint(_CustomListViewEvents_paintEventHandler h)
		{
			int i;
			int cnt;
			_CustomListViewEvents_SinkHelper tmpSinkHelper;

			Monitor.Enter(this);
			try
			{
				if (this.m_aEventSinkHelpers != null)
				{
					cnt = m_aEventSinkHelpers.Count;
					for (i = 0; i < cnt; i++)
					{
						tmpSinkHelper = (_CustomListViewEvents_SinkHelper)m_aEventSinkHelpers[i];
						if (tmpSinkHelper.m_paintDelegate != null)
						{
							if (tmpSinkHelper.m_paintDelegate.Equals(h))
							{
								m_aEventSinkHelpers.RemoveAt(i);
								m_ConnectionPoint.Unadvise(tmpSinkHelper.m_dwCookie);
								if (cnt <= 1)
								{
									Marshal.ReleaseComObject(m_ConnectionPoint);
									m_ConnectionPoint = null;
									m_aEventSinkHelpers = null;
								}
								break;
							}
						}
					}
				}
			}
			finally
			{
				Monitor.Exit(this);
			}
		}


		/// <summary>
		/// Registers a keyDown handler under the same lock as every other add and remove.
		/// </summary>
		public void add_keyDown(_CustomListViewEvents_keyDownEventHandler h)
		{
			_CustomListViewEvents_SinkHelper tmpSinkHelper;
			int dwCookie;

			Monitor.Enter(this);
			try
			{
				if (m_ConnectionPoint == null)
				{
					Init();
				}
				tmpSinkHelper = new _CustomListViewEvents_SinkHelper();
				m_ConnectionPoint.Advise(tmpSinkHelper, out dwCookie);
				tmpSinkHelper.m_dwCookie = dwCookie;
				tmpSinkHelper.m_keyDownDelegate = h;
				m_aEventSinkHelpers.Add(tmpSinkHelper);
			}
			finally
			{
				Monitor.Exit(this);
			}
		}


		/// <summary>
		/// Matches keyDown delegates only. The cookie is read from the helper itself, so the
		/// entry's index plays no part in Unadvise.
		/// </summary>
		public void remove_keyDown(_CustomListViewEvents_keyDownEventHandler h)
		{
			int i;
			int cnt;
			_CustomListViewEvents_SinkHelper tmpSinkHelper;

			Monitor.Enter(this);
			try
			{
				if (this.m_aEventSinkHelpers != null)
				{
					cnt = m_aEventSinkHelpers.Count;
					for (i = 0; i < cnt; i++)
					{
						tmpSinkHelper = (_CustomListViewEvents_SinkHelper)m_aEventSinkHelpers[i];
						if (tmpSinkHelper.m_keyDownDelegate != null)
						{
							if (tmpSinkHelper.m_keyDownDelegate.Equals(h))
							{
								m_aEventSinkHelpers.RemoveAt(i);
								m_ConnectionPoint.Unadvise(tmpSinkHelper.m_dwCookie);
								if (cnt <= 1)
								{
									Marshal.ReleaseComObject(m_ConnectionPoint);
									m_ConnectionPoint = null;
									m_aEventSinkHelpers = null;
								}
								break;
							}
						}
					}
				}
			}
			finally
			{
				Monitor.Exit(this);
			}
		}


		/// <summary>
		/// Adds a RightClick subscription. Its cookie and delegate are set only after Advise
		/// succeeds.
		/// </summary>
		public void add_RightClick(_CustomListViewEvents_RightClickEventHandler h)
		{
			_CustomListViewEvents_SinkHelper tmpSinkHelper;
			int dwCookie;

			Monitor.Enter(this);
			try
			{
				if (m_ConnectionPoint == null)
				{
					Init();
				}
				tmpSinkHelper = new _CustomListViewEvents_SinkHelper();
				m_ConnectionPoint.Advise(tmpSinkHelper, out dwCookie);
				tmpSinkHelper.m_dwCookie = dwCookie;
				tmpSinkHelper.m_RightClickDelegate = h;
				m_aEventSinkHelpers.Add(tmpSinkHelper);
			}
			finally
			{
				Monitor.Exit(this);
			}
		}


		/// <summary>
		/// Drops the first matching RightClick helper; an unknown h leaves both the list and the
		/// connection untouched.
		/// </summary>
		public void remove_RightClick(_CustomListViewEvents_RightClickEventHandler h)
		{
			int i;
			int cnt;
			_CustomListViewEvents_SinkHelper tmpSinkHelper;

			Monitor.Enter(this);
			try
			{
				if (this.m_aEventSinkHelpers != null)
				{
					cnt = m_aEventSinkHelpers.Count;
					for (i = 0; i < cnt; i++)
					{
						tmpSinkHelper = (_CustomListViewEvents_SinkHelper)m_aEventSinkHelpers[i];
						if (tmpSinkHelper.m_RightClickDelegate != null)
						{
							if (tmpSinkHelper.m_RightClickDelegate.Equals(h))
							{
								m_aEventSinkHelpers.RemoveAt(i);
								m_ConnectionPoint.Unadvise(tmpSinkHelper.m_dwCookie);
								if (cnt <= 1)
								{
									Marshal.ReleaseComObject(m_ConnectionPoint);
									m_ConnectionPoint = null;
									m_aEventSinkHelpers = null;
								}
								break;
							}
						}
					}
				}
			}
			finally
			{
				Monitor.Exit(this);
			}
		}


		/// <summary>
		/// Registers a doubleClick handler on a new helper. It is independent of any click handler,
		/// which sits in its own helper.
		/// </summary>
		public void add_doubleClick(_CustomListViewEvents_doubleClickEventHandler h)
		{
			_CustomListViewEvents_SinkHelper tmpSinkHelper;
			int dwCookie;

			Monitor.Enter(this);
			try
			{
				if (m_ConnectionPoint == null)
				{
					Init();
				}
				tmpSinkHelper = new _CustomListViewEvents_SinkHelper();
				m_ConnectionPoint.Advise(tmpSinkHelper, out dwCookie);
				tmpSinkHelper.m_dwCookie = dwCookie;
				tmpSinkHelper.m_doubleClickDelegate = h;
				m_aEventSinkHelpers.Add(tmpSinkHelper);
			}
			finally
			{
				Monitor.Exit(this);
			}
		}


		/// <summary>
		/// Removes one doubleClick subscription. Because cnt is taken before RemoveAt, a list of
		/// one triggers teardown after this removal.
		/// </summary>
		public void remove_doubleClick(_CustomListViewEvents_doubleClickEventHandler h)
		{
			int i;
			int cnt;
			_CustomListViewEvents_SinkHelper tmpSinkHelper;

			Monitor.Enter(this);
			try
			{
				if (this.m_aEventSinkHelpers != null)
				{
					cnt = m_aEventSinkHelpers.Count;
					for (i = 0; i < cnt; i++)
					{
						tmpSinkHelper = (_CustomListViewEvents_SinkHelper)m_aEventSinkHelpers[i];
						if (tmpSinkHelper.m_doubleClickDelegate != null)
						{
							if (tmpSinkHelper.m_doubleClickDelegate.Equals(h))
							{
								m_aEventSinkHelpers.RemoveAt(i);
								m_ConnectionPoint.Unadvise(tmpSinkHelper.m_dwCookie);
								if (cnt <= 1)
								{
									Marshal.ReleaseComObject(m_ConnectionPoint);
									m_ConnectionPoint = null;
									m_aEventSinkHelpers = null;
								}
								break;
							}
						}
					}
				}
			}
			finally
			{
				Monitor.Exit(this);
			}
		}


		/// <summary>
		/// Advises a layout helper, lazily creating the connection if no other subscription exists.
		/// </summary>
		public void add_layout(_CustomListViewEvents_layoutEventHandler h)
		{
			_CustomListViewEvents_SinkHelper tmpSinkHelper;
			int dwCookie;

			Monitor.Enter(this);
			try
			{
				if (m_ConnectionPoint == null)
				{
					Init();
				}
				tmpSinkHelper = new _CustomListViewEvents_SinkHelper();
				m_ConnectionPoint.Advise(tmpSinkHelper, out dwCookie);
				tmpSinkHelper.m_dwCookie = dwCookie;
				tmpSinkHelper.m_layoutDelegate = h;
				m_aEventSinkHelpers.Add(tmpSinkHelper);
			}
			finally
			{
				Monitor.Exit(this);
			}
		}


		/// <summary>
		/// Unsubscribes layout. RemoveAt comes before Unadvise, so if Unadvise throws the entry is
		/// already gone from the list and the connection point is kept.
		/// </summary>
		public void remove_layout(_CustomListViewEvents_layoutEventHandler h)
		{
			int i;
			int cnt;
			_CustomListViewEvents_SinkHelper tmpSinkHelper;

			Monitor.Enter(this);
			try
			{
				if (this.m_aEventSinkHelpers != null)
				{
					cnt = m_aEventSinkHelpers.Count;
					for (i = 0; i < cnt; i++)
					{
						tmpSinkHelper = (_CustomListViewEvents_SinkHelper)m_aEventSinkHelpers[i];
						if (tmpSinkHelper.m_layoutDelegate != null)
						{
							if (tmpSinkHelper.m_layoutDelegate.Equals(h))
							{
								m_aEventSinkHelpers.RemoveAt(i);
								m_ConnectionPoint.Unadvise(tmpSinkHelper.m_dwCookie);
								if (cnt <= 1)
								{
									Marshal.ReleaseComObject(m_ConnectionPoint);
									m_ConnectionPoint = null;
									m_aEventSinkHelpers = null;
								}
								break;
							}
						}
					}
				}
			}
			finally
			{
				Monitor.Exit(this);
			}
		}


		/// <summary>
		/// Adds a mouseDown subscription under the shared lock.
		/// </summary>
		public void add_mouseDown(_CustomListViewEvents_mouseDownEventHandler h)
		{
			_CustomListViewEvents_SinkHelper tmpSinkHelper;
			int dwCookie;

			Monitor.Enter(this);
			try
			{
				if (m_ConnectionPoint == null)
				{
					Init();
				}
				tmpSinkHelper = new _CustomListViewEvents_SinkHelper();
				m_ConnectionPoint.Advise(tmpSinkHelper, out dwCookie);
				tmpSinkHelper.m_dwCookie = dwCookie;
				tmpSinkHelper.m_mouseDownDelegate = h;
				m_aEventSinkHelpers.Add(tmpSinkHelper);
			}
			finally
			{
				Monitor.Exit(this);
			}
		}


		/// <summary>
		/// Finds the first mouseDown helper equal to h. The break after the match means at most one
		/// Unadvise per call.
		/// </summary>
		public void remove_mouseDown(_CustomListViewEvents_mouseDownEventHandler h)
		{
			int i;
			int cnt;
			_CustomListViewEvents_SinkHelper tmpSinkHelper;

			Monitor.Enter(this);
			try
			{
				if (this.m_aEventSinkHelpers != null)
				{
					cnt = m_aEventSinkHelpers.Count;
					for (i = 0; i < cnt; i++)
					{
						tmpSinkHelper = (_CustomListViewEvents_SinkHelper)m_aEventSinkHelpers[i];
						if (tmpSinkHelper.m_mouseDownDelegate != null)
						{
							if (tmpSinkHelper.m_mouseDownDelegate.Equals(h))
							{
								m_aEventSinkHelpers.RemoveAt(i);
								m_ConnectionPoint.Unadvise(tmpSinkHelper.m_dwCookie);
								if (cnt <= 1)
								{
									Marshal.ReleaseComObject(m_ConnectionPoint);
									m_ConnectionPoint = null;
									m_aEventSinkHelpers = null;
								}
								break;
							}
						}
					}
				}
			}
			finally
			{
				Monitor.Exit(this);
			}
		}


		/// <summary>
		/// Adds one helper per mouseMove handler, each with its own connection cookie.
		/// </summary>
		public void add_mouseMove(_CustomListViewEvents_mouseMoveEventHandler h)
		{
			_CustomListViewEvents_SinkHelper tmpSinkHelper;
			int dwCookie;

			Monitor.Enter(this);
			try
			{
				if (m_ConnectionPoint == null)
				{
					Init();
				}
				tmpSinkHelper = new _CustomListViewEvents_SinkHelper();
				m_ConnectionPoint.Advise(tmpSinkHelper, out dwCookie);
				tmpSinkHelper.m_dwCookie = dwCookie;
				tmpSinkHelper.m_mouseMoveDelegate = h;
				m_aEventSinkHelpers.Add(tmpSinkHelper);
			}
			finally
			{
				Monitor.Exit(this);
			}
		}


		/// <summary>
		/// Removes a mouseMove subscription. Other kinds' helpers are skipped by the null check on
		/// this slot.
		/// </summary>
		public void remove_mouseMove(_CustomListViewEvents_mouseMoveEventHandler h)
		{
			int i;
			int cnt;
			_CustomListViewEvents_SinkHelper tmpSinkHelper;

			Monitor.Enter(this);
			try
			{
				if (this.m_aEventSinkHelpers != null)
				{
					cnt = m_aEventSinkHelpers.Count;
					for (i = 0; i < cnt; i++)
					{
						tmpSinkHelper = (_CustomListViewEvents_SinkHelper)m_aEventSinkHelpers[i];
						if (tmpSinkHelper.m_mouseMoveDelegate != null)
						{
							if (tmpSinkHelper.m_mouseMoveDelegate.Equals(h))
							{
								m_aEventSinkHelpers.RemoveAt(i);
								m_ConnectionPoint.Unadvise(tmpSinkHelper.m_dwCookie);
								if (cnt <= 1)
								{
									Marshal.ReleaseComObject(m_ConnectionPoint);
									m_ConnectionPoint = null;
									m_aEventSinkHelpers = null;
								}
								break;
							}
						}
					}
				}
			}
			finally
			{
				Monitor.Exit(this);
			}
		}


		/// <summary>
		/// Registers keyPress in the same way as keyDown and keyUp, each in its own slot and
		/// helper.
		/// </summary>
		public void add_keyPress(_CustomListViewEvents_keyPressEventHandler h)
		{
			_CustomListViewEvents_SinkHelper tmpSinkHelper;
			int dwCookie;

			Monitor.Enter(this);
			try
			{
				if (m_ConnectionPoint == null)
				{
					Init();
				}
				tmpSinkHelper = new _CustomListViewEvents_SinkHelper();
				m_ConnectionPoint.Advise(tmpSinkHelper, out dwCookie);
				tmpSinkHelper.m_dwCookie = dwCookie;
				tmpSinkHelper.m_keyPressDelegate = h;
				m_aEventSinkHelpers.Add(tmpSinkHelper);
			}
			finally
			{
				Monitor.Exit(this);
			}
		}


		/// <summary>
		/// Unsubscribes one keyPress handler, tearing down the shared connection when it was the
		/// last helper.
		/// </summary>
		public void remove_keyPress(_CustomListViewEvents_keyPressEventHandler h)
		{
			int i;
			int cnt;
			_CustomListViewEvents_SinkHelper tmpSinkHelper;

			Monitor.Enter(this);
			try
			{
				if (this.m_aEventSinkHelpers != null)
				{
					cnt = m_aEventSinkHelpers.Count;
					for (i = 0; i < cnt; i++)
					{
						tmpSinkHelper = (_CustomListViewEvents_SinkHelper)m_aEventSinkHelpers[i];
						if (tmpSinkHelper.m_keyPressDelegate != null)
						{
							if (tmpSinkHelper.m_keyPressDelegate.Equals(h))
							{
								m_aEventSinkHelpers.RemoveAt(i);
								m_ConnectionPoint.Unadvise(tmpSinkHelper.m_dwCookie);
								if (cnt <= 1)
								{
									Marshal.ReleaseComObject(m_ConnectionPoint);
									m_ConnectionPoint = null;
									m_aEventSinkHelpers = null;
								}
								break;
							}
						}
					}
				}
			}
			finally
			{
				Monitor.Exit(this);
			}
		}


		/// <summary>
		/// Advises a helper for resize, reusing the connection point if one is already open.
		/// </summary>
		public void add_resize(_CustomListViewEvents_resizeEventHandler h)
		{
			_CustomListViewEvents_SinkHelper tmpSinkHelper;
			int dwCookie;

			Monitor.Enter(this);
			try
			{
				if (m_ConnectionPoint == null)
				{
					Init();
				}
				tmpSinkHelper = new _CustomListViewEvents_SinkHelper();
				m_ConnectionPoint.Advise(tmpSinkHelper, out dwCookie);
				tmpSinkHelper.m_dwCookie = dwCookie;
				tmpSinkHelper.m_resizeDelegate = h;
				m_aEventSinkHelpers.Add(tmpSinkHelper);
			}
			finally
			{
				Monitor.Exit(this);
			}
		}


		/// <summary>
		/// Removes one resize subscription. A remove before any add returns at the null-list check.
		/// </summary>
		public void remove_resize(_CustomListViewEvents_resizeEventHandler h)
		{
			int i;
			int cnt;
			_CustomListViewEvents_SinkHelper tmpSinkHelper;

			Monitor.Enter(this);
			try
			{
				if (this.m_aEventSinkHelpers != null)
				{
					cnt = m_aEventSinkHelpers.Count;
					for (i = 0; i < cnt; i++)
					{
						tmpSinkHelper = (_CustomListViewEvents_SinkHelper)m_aEventSinkHelpers[i];
						if (tmpSinkHelper.m_resizeDelegate != null)
						{
							if (tmpSinkHelper.m_resizeDelegate.Equals(h))
							{
								m_aEventSinkHelpers.RemoveAt(i);
								m_ConnectionPoint.Unadvise(tmpSinkHelper.m_dwCookie);
								if (cnt <= 1)
								{
									Marshal.ReleaseComObject(m_ConnectionPoint);
									m_ConnectionPoint = null;
									m_aEventSinkHelpers = null;
								}
								break;
							}
						}
					}
				}
			}
			finally
			{
				Monitor.Exit(this);
			}
		}


		/// <summary>
		/// Adds a mouseEnter handler; mouseLeave handlers are tracked separately.
		/// </summary>
		public void add_mouseEnter(_CustomListViewEvents_mouseEnterEventHandler h)
		{
			_CustomListViewEvents_SinkHelper tmpSinkHelper;
			int dwCookie;

			Monitor.Enter(this);
			try
			{
				if (m_ConnectionPoint == null)
				{
					Init();
				}
				tmpSinkHelper = new _CustomListViewEvents_SinkHelper();
				m_ConnectionPoint.Advise(tmpSinkHelper, out dwCookie);
				tmpSinkHelper.m_dwCookie = dwCookie;
				tmpSinkHelper.m_mouseEnterDelegate = h;
				m_aEventSinkHelpers.Add(tmpSinkHelper);
			}
			finally
			{
				Monitor.Exit(this);
			}
		}


		/// <summary>
		/// Unsubscribes mouseEnter by delegate equality, scanning from the front of the list.
		/// </summary>
		public void remove_mouseEnter(_CustomListViewEvents_mouseEnterEventHandler h)
		{
			int i;
			int cnt;
			_CustomListViewEvents_SinkHelper tmpSinkHelper;

			Monitor.Enter(this);
			try
			{
				if (this.m_aEventSinkHelpers != null)
				{
					cnt = m_aEventSinkHelpers.Count;
					for (i = 0; i < cnt; i++)
					{
						tmpSinkHelper = (_CustomListViewEvents_SinkHelper)m_aEventSinkHelpers[i];
						if (tmpSinkHelper.m_mouseEnterDelegate != null)
						{
							if (tmpSinkHelper.m_mouseEnterDelegate.Equals(h))
							{
								m_aEventSinkHelpers.RemoveAt(i);
								m_ConnectionPoint.Unadvise(tmpSinkHelper.m_dwCookie);
								if (cnt <= 1)
								{
									Marshal.ReleaseComObject(m_ConnectionPoint);
									m_ConnectionPoint = null;
									m_aEventSinkHelpers = null;
								}
								break;
							}
						}
					}
				}
			}
			finally
			{
				Monitor.Exit(this);
			}
		}


		/// <summary>
		/// Adds a mouseLeave handler on its own helper and cookie.
		/// </summary>
		public void add_mouseLeave(_CustomListViewEvents_mouseLeaveEventHandler h)
		{
			_CustomListViewEvents_SinkHelper tmpSinkHelper;
			int dwCookie;

			Monitor.Enter(this);
			try
			{
				if (m_ConnectionPoint == null)
				{
					Init();
				}
				tmpSinkHelper = new _CustomListViewEvents_SinkHelper();
				m_ConnectionPoint.Advise(tmpSinkHelper, out dwCookie);
				tmpSinkHelper.m_dwCookie = dwCookie;
				tmpSinkHelper.m_mouseLeaveDelegate = h;
				m_aEventSinkHelpers.Add(tmpSinkHelper);
			}
			finally
			{
				Monitor.Exit(this);
			}
		}


		/// <summary>
		/// Removes the first matching mouseLeave helper, releasing the connection point if the list
		/// had only that helper.
		/// </summary>
		public void remove_mouseLeave(_CustomListViewEvents_mouseLeaveEventHandler h)
		{
			int i;
			int cnt;
			_CustomListViewEvents_SinkHelper tmpSinkHelper;

			Monitor.Enter(this);
			try
			{
				if (this.m_aEventSinkHelpers != null)
				{
					cnt = m_aEventSinkHelpers.Count;
					for (i = 0; i < cnt; i++)
					{
						tmpSinkHelper = (_CustomListViewEvents_SinkHelper)m_aEventSinkHelpers[i];
						if (tmpSinkHelper.m_mouseLeaveDelegate != null)
						{
							if (tmpSinkHelper.m_mouseLeaveDelegate.Equals(h))
							{
								m_aEventSinkHelpers.RemoveAt(i);
								m_ConnectionPoint.Unadvise(tmpSinkHelper.m_dwCookie);
								if (cnt <= 1)
								{
									Marshal.ReleaseComObject(m_ConnectionPoint);
									m_ConnectionPoint = null;
									m_aEventSinkHelpers = null;
								}
								break;
							}
						}
					}
				}
			}
			finally
			{
				Monitor.Exit(this);
			}
		}


		/// <summary>
		/// Adds a mouseWheel subscription. Init runs only while the connection point is null.
		/// </summary>
		public void add_mouseWheel(_CustomListViewEvents_mouseWheelEventHandler h)
		{
			_CustomListViewEvents_SinkHelper tmpSinkHelper;
			int dwCookie;

			Monitor.Enter(this);
			try
			{
				if (m_ConnectionPoint == null)
				{
					Init();
				}
				tmpSinkHelper = new _CustomListViewEvents_SinkHelper();
				m_ConnectionPoint.Advise(tmpSinkHelper, out dwCookie);
				tmpSinkHelper.m_dwCookie = dwCookie;
				tmpSinkHelper.m_mouseWheelDelegate = h;
				m_aEventSinkHelpers.Add(tmpSinkHelper);
			}
			finally
			{
				Monitor.Exit(this);
			}
		}


		/// <summary>
		/// Removes one mouseWheel subscription. Exceptions from Unadvise or the release propagate
		/// to the caller after the lock is released.
		/// </summary>
		public void remove_mouseWheel(_CustomListViewEvents_mouseWheelEventHandler h)
		{
			int i;
			int cnt;
			_CustomListViewEvents_SinkHelper tmpSinkHelper;

			Monitor.Enter(this);
			try
			{
				if (this.m_aEventSinkHelpers != null)
				{
					cnt = m_aEventSinkHelpers.Count;
					for (i = 0; i < cnt; i++)
					{
						tmpSinkHelper = (_CustomListViewEvents_SinkHelper)m_aEventSinkHelpers[i];
						if (tmpSinkHelper.m_mouseWheelDelegate != null)
						{
							if (tmpSinkHelper.m_mouseWheelDelegate.Equals(h))
							{
								m_aEventSinkHelpers.RemoveAt(i);
								m_ConnectionPoint.Unadvise(tmpSinkHelper.m_dwCookie);
								if (cnt <= 1)
								{
									Marshal.ReleaseComObject(m_ConnectionPoint);
									m_ConnectionPoint = null;
									m_aEventSinkHelpers = null;
								}
								break;
							}
						}
					}
				}
			}
			finally
			{
				Monitor.Exit(this);
			}
		}


		/// <summary>
		/// Registers a SelectItem handler on a new advised helper.
		/// </summary>
		public void add_SelectItem(_CustomListViewEvents_SelectItemEventHandler h)
		{
			_CustomListViewEvents_SinkHelper tmpSinkHelper;
			int dwCookie;

			Monitor.Enter(this);
			try
			{
				if (m_ConnectionPoint == null)
				{
					Init();
				}
				tmpSinkHelper = new _CustomListViewEvents_SinkHelper();
				m_ConnectionPoint.Advise(tmpSinkHelper, out dwCookie);
				tmpSinkHelper.m_dwCookie = dwCookie;
				tmpSinkHelper.m_SelectItemDelegate = h;
				m_aEventSinkHelpers.Add(tmpSinkHelper);
			}
			finally
			{
				Monitor.Exit(this);
			}
		}


		/// <summary>
		/// Unsubscribes SelectItem, matching only helpers whose SelectItem slot is set.
		/// </summary>
		public void remove_SelectItem(_CustomListViewEvents_SelectItemEventHandler h)
		{
			int i;
			int cnt;
			_CustomListViewEvents_SinkHelper tmpSinkHelper;

			Monitor.Enter(this);
			try
			{
				if (this.m_aEventSinkHelpers != null)
				{
					cnt = m_aEventSinkHelpers.Count;
					for (i = 0; i < cnt; i++)
					{
						tmpSinkHelper = (_CustomListViewEvents_SinkHelper)m_aEventSinkHelpers[i];
						if (tmpSinkHelper.m_SelectItemDelegate != null)
						{
							if (tmpSinkHelper.m_SelectItemDelegate.Equals(h))
							{
								m_aEventSinkHelpers.RemoveAt(i);
								m_ConnectionPoint.Unadvise(tmpSinkHelper.m_dwCookie);
								if (cnt <= 1)
								{
									Marshal.ReleaseComObject(m_ConnectionPoint);
									m_ConnectionPoint = null;
									m_aEventSinkHelpers = null;
								}
								break;
							}
						}
					}
				}
			}
			finally
			{
				Monitor.Exit(this);
			}
		}


		/// <summary>
		/// Adds a mouseUp subscription, the last of the event kinds handled here.
		/// </summary>
		public void add_mouseUp(_CustomListViewEvents_mouseUpEventHandler h)
		{
			_CustomListViewEvents_SinkHelper tmpSinkHelper;
			int dwCookie;

			Monitor.Enter(this);
			try
			{
				if (m_ConnectionPoint == null)
				{
					Init();
				}
				tmpSinkHelper = new _CustomListViewEvents_SinkHelper();
				m_ConnectionPoint.Advise(tmpSinkHelper, out dwCookie);
				tmpSinkHelper.m_dwCookie = dwCookie;
				tmpSinkHelper.m_mouseUpDelegate = h;
				m_aEventSinkHelpers.Add(tmpSinkHelper);
			}
			finally
			{
				Monitor.Exit(this);
			}
		}


		/// <summary>
		/// Removes one mouseUp subscription. Like every remove, it releases the connection point
		/// only when it takes out the final helper.
		/// </summary>
		public void remove_mouseUp(_CustomListViewEvents_mouseUpEventHandler h)
		{
			int i;
			int cnt;
			_CustomListViewEvents_SinkHelper tmpSinkHelper;

			Monitor.Enter(this);
			try
			{
				if (this.m_aEventSinkHelpers != null)
				{
					cnt = m_aEventSinkHelpers.Count;
					for (i = 0; i < cnt; i++)
					{
						tmpSinkHelper = (_CustomListViewEvents_SinkHelper)m_aEventSinkHelpers[i];
						if (tmpSinkHelper.m_mouseUpDelegate != null)
						{
							if (tmpSinkHelper.m_mouseUpDelegate.Equals(h))
							{
								m_aEventSinkHelpers.RemoveAt(i);
								m_ConnectionPoint.Unadvise(tmpSinkHelper.m_dwCookie);
								if (cnt <= 1)
								{
									Marshal.ReleaseComObject(m_ConnectionPoint);
									m_ConnectionPoint = null;
									m_aEventSinkHelpers = null;
								}
								break;
							}
						}
					}
				}
			}
			finally
			{
				Monitor.Exit(this);
			}
		}




		/// <summary>
		/// Casting a COM object queries it for IConnectionPointContainer and throws
		/// InvalidCastException if that interface is not supported. No connection is made until the
		/// first add.
		/// </summary>
		public _CustomListViewEvents_EventProvider(object container)
		{
			m_ConnectionPointContainer = (IConnectionPointContainer)container;
		}

		public void Dispose()
		{
			// Cleanup runs directly here, and the next call stops the garbage collector from
			// running this object's finalizer later.
			Cleanup();
			GC.SuppressFinalize(this);
		}
	}
}
