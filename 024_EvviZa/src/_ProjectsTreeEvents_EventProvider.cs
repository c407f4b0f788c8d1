/*
 * Lets managed code subscribe to a COM event source. Every add accessor creates a
 * _ProjectsTreeEvents_SinkHelper, advises it on one shared connection point and records it with
 * its cookie. Every remove accessor finds the matching record, unadvises it and drops it. All
 * event kinds share that connection point and one list, so the list can hold helpers for click,
 * paint, keyUp and others side by side, each carrying only its own delegate. Init looks up the
 * connection point on the first add, the last removal releases it, and every accessor locks on the
 * provider instance so that changes to this shared state are serialized.
 */
using System;
using System.Runtime.InteropServices;
using System.Collections;

namespace EvviZa 
{
	internal sealed partial class _ProjectsTreeEvents_EventProvider : _ProjectsTreeEvents_Event, IDisposable 
	{
		/// <summary>
		/// Source of connection points, set once by the constructor and never cleared. Init asks it
		/// for the event interface's connection point each time the provider goes from having no
		/// subscribers to having one.
		/// </summary>
		private System.Runtime.InteropServices.ComTypes.IConnectionPointContainer m_ConnectionPointContainer;

		/// <summary>
		/// Every live subscription across all event kinds, one _ProjectsTreeEvents_SinkHelper per
		/// add call. It is null until the first add and again after the last remove. It is created
		/// and cleared together with m_ConnectionPoint, so the two are either both null or both
		/// set.
		/// </summary>
		private ArrayList m_aEventSinkHelpers;

		/// <summary>
		/// Connection point that helpers are advised on and unadvised from. Null means no
		/// subscription is active, and the next add must call Init before using it.
		/// </summary>
		private System.Runtime.InteropServices.ComTypes.IConnectionPoint m_ConnectionPoint;

		/// <summary>
		/// Looks up the connection point for the event interface and starts an empty helper list.
		/// It is called only from add accessors, inside the lock and only when m_ConnectionPoint is
		/// null, so it never replaces a list that still holds subscriptions.
		/// </summary>
		private void Init()
		{
			System.Runtime.InteropServices.ComTypes.IConnectionPoint ppCP = null;
			// Builds the event interface id from sixteen bytes in the order that Guid's byte-array
			// constructor expects. Any other array length makes that constructor throw.
			Guid iid = new Guid(new byte[]
			{
				72, 
				75, 
				181, 
				155, 
				247, 
				37, 
				197, 
				70, 
				175, 
				83, 
				135, 
				151, 
				22, 
				137, 
				55, 
				92
			});
			// The interop declaration returns no status, so a failure reported by the container
			// surfaces here as an exception. That exception propagates out of the add accessor
			// before either field is assigned.
			m_ConnectionPointContainer.FindConnectionPoint(ref iid, out ppCP);
			// Assigned only after the lookup returns, so an Init that throws leaves the provider
			// in its empty state.
			m_ConnectionPoint = ppCP;
			// A fresh, empty list each time the provider is revived. The remove accessors set it
			// back to null when the last helper goes.
			m_aEventSinkHelpers = new ArrayList();
		}

		/// <summary>
		/// Each add registers a separate COM sink, so adding the same handler twice advises twice
		/// and yields two cookies, and each remove undoes one of them. Every event below follows
		/// these same steps and differs only in which delegate field of the helper it sets and
		/// matches.
		/// </summary>
		public event _ProjectsTreeEvents_clickEventHandler click
		{
			add
			{
				lock (this)
				{
					// Reached for the first subscriber of any kind, or the first one after the
					// last was removed. Init must run here because m_ConnectionPoint is
					// dereferenced on the next lines.
					if (m_ConnectionPoint == null)
					{
						Init();
					}
					// One helper per subscription rather than one shared sink, so each handler
					// gets its own cookie and can be unadvised on its own.
					_ProjectsTreeEvents_SinkHelper _ProjectsTreeEvents_SinkHelper = new _ProjectsTreeEvents_SinkHelper();
					int dwCookie;
					// Advise runs before the helper is recorded. If it throws, nothing is added to
					// the list, although a connection point that Init found just before stays held
					// with an empty list.
					m_ConnectionPoint.Advise(_ProjectsTreeEvents_SinkHelper, out dwCookie);
					// The cookie from Advise is the only key Unadvise accepts, so the helper keeps
					// it for the remove accessor.
					_ProjectsTreeEvents_SinkHelper.m_dwCookie = dwCookie;
					// This accessor sets only m_clickDelegate. Remove accessors for other events
					// test their own field for null, so they pass over a helper made here as long
					// as that field is unset.
					_ProjectsTreeEvents_SinkHelper.m_clickDelegate = value;
					// Recorded last, so the list holds only helpers whose Advise call returned.
					m_aEventSinkHelpers.Add(_ProjectsTreeEvents_SinkHelper);
				}
			}
			remove
			{
				lock (this)
				{
					// Null when nothing was ever added, or when the last subscription was already
					// removed. Removing in that state does nothing.
					if (m_aEventSinkHelpers != null)
					{
						// The count is read before any removal, and the loop breaks right after
						// one, so this cached bound stays valid. It also serves as the
						// last-subscriber test. With helpers [click A, paint B], count is 2, so
						// removing A keeps the connection open; removing B later sees a count of 1
						// and releases it.
						int count = m_aEventSinkHelpers.Count;
						for (int i = 0; i < count; i++)
						{
							_ProjectsTreeEvents_SinkHelper _ProjectsTreeEvents_SinkHelper = (_ProjectsTreeEvents_SinkHelper)m_aEventSinkHelpers[i];
							// The null check passes over helpers created for other events.
							// Delegate.Equals compares target and method, so a new delegate built
							// from the same object and method removes the earlier subscription. A
							// handler that was never added matches nothing, and the call returns
							// without effect.
							if (_ProjectsTreeEvents_SinkHelper.m_clickDelegate != null && _ProjectsTreeEvents_SinkHelper.m_clickDelegate.Equals(value))
							{
								// The helper leaves the list first, and its cookie, still read
								// from the local reference, is then handed to Unadvise so that the
								// source stops calling it.
								m_aEventSinkHelpers.RemoveAt(i);
								m_ConnectionPoint.Unadvise(_ProjectsTreeEvents_SinkHelper.m_dwCookie);
								// count is the size before this removal, so a value of 1 means the
								// list is now empty. In that case the connection point is released
								// and both fields are nulled, which returns the provider to the
								// state the constructor left it in, and the next add calls Init
								// again.
								if (count == 1)
								{
									Marshal.ReleaseComObject(m_ConnectionPoint);
									m_ConnectionPoint = null;
									m_aEventSinkHelpers = null;
								}
								// Only the first matching helper is removed, so a handler that was
								// added twice needs two removes. The break also stops the loop
								// before the index runs past the shortened list.
								break;
							}
						}
					}
				}
			}
		}

		/// <summary>
		/// Matches on m_BackDelegate. Back and click handlers share one connection point, so
		/// removing the only click handler while a Back handler remains keeps the connection open,
		/// because the count still exceeds 1.
		/// </summary>
		public event _ProjectsTreeEvents_BackEventHandler Back
		{
			add
			{
				lock (this)
				{
					if (m_ConnectionPoint == null)
					{
						Init();
					}
					_ProjectsTreeEvents_SinkHelper _ProjectsTreeEvents_SinkHelper = new _ProjectsTreeEvents_SinkHelper();
					int dwCookie;
					m_ConnectionPoint.Advise(_ProjectsTreeEvents_SinkHelper, out dwCookie);
					_ProjectsTreeEvents_SinkHelper.m_dwCookie = dwCookie;
					_ProjectsTreeEvents_SinkHelper.m_BackDelegate = value;
					m_aEventSinkHelpers.Add(_ProjectsTreeEvents_SinkHelper);
				}
			}
			remove
			{
				lock (this)
				{
					if (m_aEventSinkHelpers != null)
					{
						int count = m_aEventSinkHelpers.Count;
						for (int i = 0; i < count; i++)
						{
							_ProjectsTreeEvents_SinkHelper _ProjectsTreeEvents_SinkHelper = (_ProjectsTreeEvents_SinkHelper)m_aEventSinkHelpers[i];
							// A Back remove passes over a click helper only because that helper's
							// m_BackDelegate is unset. A helper holding two delegates would be
							// removed whole by either event's remove.
							if (_ProjectsTreeEvents_SinkHelper.m_BackDelegate != null && _ProjectsTreeEvents_SinkHelper.m_BackDelegate.Equals(value))
							{
								m_aEventSinkHelpers.RemoveAt(i);
								m_ConnectionPoint.Unadvise(_ProjectsTreeEvents_SinkHelper.m_dwCookie);
								if (count == 1)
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
		}

		/// <summary>
		/// Matches on m_helpDelegate. Adding a null handler still advises a helper whose delegate
		/// is null, and no remove can later match it because the null check rejects it before
		/// Equals runs.
		/// </summary>
		public event _ProjectsTreeEvents_helpEventHandler help
		{
			add
			{
				lock (this)
				{
					if (m_ConnectionPoint == null)
					{
						Init();
					}
					_ProjectsTreeEvents_SinkHelper _ProjectsTreeEvents_SinkHelper = new _ProjectsTreeEvents_SinkHelper();
					int dwCookie;
					m_ConnectionPoint.Advise(_ProjectsTreeEvents_SinkHelper, out dwCookie);
					_ProjectsTreeEvents_SinkHelper.m_dwCookie = dwCookie;
					_ProjectsTreeEvents_SinkHelper.m_helpDelegate = value;
					m_aEventSinkHelpers.Add(_ProjectsTreeEvents_SinkHelper);
				}
			}
			remove
			{
				lock (this)
				{
					if (m_aEventSinkHelpers != null)
					{
						int count = m_aEventSinkHelpers.Count;
						for (int i = 0; i < count; i++)
						{
							_ProjectsTreeEvents_SinkHelper _ProjectsTreeEvents_SinkHelper = (_ProjectsTreeEvents_SinkHelper)m_aEventSinkHelpers[i];
							if (_ProjectsTreeEvents_SinkHelper.m_helpDelegate != null && _ProjectsTreeEvents_SinkHelper.m_helpDelegate.Equals(value))
							{
								m_aEventSinkHelpers.RemoveAt(i);
								m_ConnectionPoint.Unadvise(_ProjectsTreeEvents_SinkHelper.m_dwCookie);
								if (count == 1)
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
		}

		/// <summary>
		/// Stores into m_moveDelegate. As with every add here, a move subscription calls Init when
		/// no subscription of any kind is active.
		/// </summary>
		public event _ProjectsTreeEvents_moveEventHandler move
		{
			add
			{
				lock (this)
				{
					if (m_ConnectionPoint == null)
					{
						Init();
					}
					_ProjectsTreeEvents_SinkHelper _ProjectsTreeEvents_SinkHelper = new _ProjectsTreeEvents_SinkHelper();
					int dwCookie;
					m_ConnectionPoint.Advise(_ProjectsTreeEvents_SinkHelper, out dwCookie);
					_ProjectsTreeEvents_SinkHelper.m_dwCookie = dwCookie;
					_ProjectsTreeEvents_SinkHelper.m_moveDelegate = value;
					m_aEventSinkHelpers.Add(_ProjectsTreeEvents_SinkHelper);
				}
			}
			remove
			{
				lock (this)
				{
					if (m_aEventSinkHelpers != null)
					{
						int count = m_aEventSinkHelpers.Count;
						for (int i = 0; i < count; i++)
						{
							_ProjectsTreeEvents_SinkHelper _ProjectsTreeEvents_SinkHelper = (_ProjectsTreeEvents_SinkHelper)m_aEventSinkHelpers[i];
							// Helpers are scanned in the order they were added, so when the same
							// move handler was added twice, the older registration is unadvised
							// first.
							if (_ProjectsTreeEvents_SinkHelper.m_moveDelegate != null && _ProjectsTreeEvents_SinkHelper.m_moveDelegate.Equals(value))
							{
								m_aEventSinkHelpers.RemoveAt(i);
								m_ConnectionPoint.Unadvise(_ProjectsTreeEvents_SinkHelper.m_dwCookie);
								if (count == 1)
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
		}

		/// <summary>
		/// Uses m_keyUpDelegate. A keyUp remove that arrives after the list was reset to null does
		/// nothing, so extra removes are harmless to the provider's state.
		/// </summary>
		public event _ProjectsTreeEvents_keyUpEventHandler keyUp
		{
			add
			{
				lock (this)
				{
					if (m_ConnectionPoint == null)
					{
						Init();
					}
					_ProjectsTreeEvents_SinkHelper _ProjectsTreeEvents_SinkHelper = new _ProjectsTreeEvents_SinkHelper();
					int dwCookie;
					m_ConnectionPoint.Advise(_ProjectsTreeEvents_SinkHelper, out dwCookie);
					_ProjectsTreeEvents_SinkHelper.m_dwCookie = dwCookie;
					_ProjectsTreeEvents_SinkHelper.m_keyUpDelegate = value;
					m_aEventSinkHelpers.Add(_ProjectsTreeEvents_SinkHelper);
				}
			}
			remove
			{
				lock (this)
				{
					if (m_aEventSinkHelpers != null)
					{
						int count = m_aEventSinkHelpers.Count;
						for (int i = 0; i < count; i++)
						{
							_ProjectsTreeEvents_SinkHelper _ProjectsTreeEvents_SinkHelper = (_ProjectsTreeEvents_SinkHelper)m_aEventSinkHelpers[i];
							if (_ProjectsTreeEvents_SinkHelper.m_keyUpDelegate != null && _ProjectsTreeEvents_SinkHelper.m_keyUpDelegate.Equals(value))
							{
								m_aEventSinkHelpers.RemoveAt(i);
								m_ConnectionPoint.Unadvise(_ProjectsTreeEvents_SinkHelper.m_dwCookie);
								if (count == 1)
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
		}

		/// <summary>
		/// Paint handlers go into m_paintDelegate. Each paint subscription costs its own Advise
		/// call on the shared connection point and adds one entry to the list.
		/// </summary>
		public event _ProjectsTreeEvents_paintEventHandler paint
		{
			add
			{
				lock (this)
				{
					if (m_ConnectionPoint == null)
					{
						Init();
					}
					_ProjectsTreeEvents_SinkHelper _ProjectsTreeEvents_SinkHelper = new _ProjectsTreeEvents_SinkHelper();
					int dwCookie;
					m_ConnectionPoint.Advise(_ProjectsTreeEvents_SinkHelper, out dwCookie);
					_ProjectsTreeEvents_SinkHelper.m_dwCookie = dwCookie;
					_ProjectsTreeEvents_SinkHelper.m_paintDelegate = value;
					m_aEventSinkHelpers.Add(_ProjectsTreeEvents_SinkHelper);
				}
			}
			remove
			{
				lock (this)
				{
					if (m_aEventSinkHelpers != null)
					{
						int count = m_aEventSinkHelpers.Count;
						for (int i = 0; i < count; i++)
						{
							_ProjectsTreeEvents_SinkHelper _ProjectsTreeEvents_SinkHelper = (_ProjectsTreeEvents_SinkHelper)m_aEventSinkHelpers[i];
							// Equality is per delegate, so a paint handler combined from two
							// methods is matched only by an equal combined delegate, not by either
							// method alone.
							if (_ProjectsTreeEvents_SinkHelper.m_paintDelegate != null && _ProjectsTreeEvents_SinkHelper.m_paintDelegate.Equals(value))
							{
								m_aEventSinkHelpers.RemoveAt(i);
								m_ConnectionPoint.Unadvise(_ProjectsTreeEvents_SinkHelper.m_dwCookie);
								if (count == 1)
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
		}

		/// <summary>
		/// Keeps its handler in m_UidSelectDelegate. Because the lock is the provider itself,
		/// adding a UidSelect handler waits for any add or remove of another event that is in
		/// progress.
		/// </summary>
		public event _ProjectsTreeEvents_UidSelectEventHandler UidSelect
		{
			add
			{
				lock (this)
				{
					if (m_ConnectionPoint == null)
					{
						Init();
					}
					_ProjectsTreeEvents_SinkHelper _ProjectsTreeEvents_SinkHelper = new _ProjectsTreeEvents_SinkHelper();
					int dwCookie;
					m_ConnectionPoint.Advise(_ProjectsTreeEvents_SinkHelper, out dwCookie);
					_ProjectsTreeEvents_SinkHelper.m_dwCookie = dwCookie;
					_ProjectsTreeEvents_SinkHelper.m_UidSelectDelegate = value;
					m_aEventSinkHelpers.Add(_ProjectsTreeEvents_SinkHelper);
				}
			}
			remove
			{
				lock (this)
				{
					if (m_aEventSinkHelpers != null)
					{
						int count = m_aEventSinkHelpers.Count;
						for (int i = 0; i < count; i++)
						{
							_ProjectsTreeEvents_SinkHelper _ProjectsTreeEvents_SinkHelper = (_ProjectsTreeEvents_SinkHelper)m_aEventSinkHelpers[i];
							// The cookie used below belongs to this helper alone, so unadvising
							// one UidSelect handler leaves any other UidSelect handlers connected.
							if (_ProjectsTreeEvents_SinkHelper.m_UidSelectDelegate != null && _ProjectsTreeEvents_SinkHelper.m_UidSelectDelegate.Equals(value))
							{
								m_aEventSinkHelpers.RemoveAt(i);
								m_ConnectionPoint.Unadvise(_ProjectsTreeEvents_SinkHelper.m_dwCookie);
								if (count == 1)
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
		}

		/// <summary>
		/// Stores into m_keyDownDelegate. keyDown and keyUp keep separate fields, so a delegate
		/// added to one event is never found by the other event's remove.
		/// </summary>
		public event _ProjectsTreeEvents_keyDownEventHandler keyDown
		{
			add
			{
				lock (this)
				{
					if (m_ConnectionPoint == null)
					{
						Init();
					}
					_ProjectsTreeEvents_SinkHelper _ProjectsTreeEvents_SinkHelper = new _ProjectsTreeEvents_SinkHelper();
					int dwCookie;
					m_ConnectionPoint.Advise(_ProjectsTreeEvents_SinkHelper, out dwCookie);
					_ProjectsTreeEvents_SinkHelper.m_dwCookie = dwCookie;
					_ProjectsTreeEvents_SinkHelper.m_keyDownDelegate = value;
					m_aEventSinkHelpers.Add(_ProjectsTreeEvents_SinkHelper);
				}
			}
			remove
			{
				lock (this)
				{
					if (m_aEventSinkHelpers != null)
					{
						int count = m_aEventSinkHelpers.Count;
						for (int i = 0; i < count; i++)
						{
							_ProjectsTreeEvents_SinkHelper _ProjectsTreeEvents_SinkHelper = (_ProjectsTreeEvents_SinkHelper)m_aEventSinkHelpers[i];
							if (_ProjectsTreeEvents_SinkHelper.m_keyDownDelegate != null && _ProjectsTreeEvents_SinkHelper.m_keyDownDelegate.Equals(value))
							{
								m_aEventSinkHelpers.RemoveAt(i);
								m_ConnectionPoint.Unadvise(_ProjectsTreeEvents_SinkHelper.m_dwCookie);
								if (count == 1)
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
		}

		/// <summary>
		/// Uses m_doubleClickDelegate, which is distinct from m_clickDelegate. Subscribing the same
		/// method to both click and doubleClick creates two helpers with two cookies.
		/// </summary>
		public event _ProjectsTreeEvents_doubleClickEventHandler doubleClick
		{
			add
			{
				lock (this)
				{
					if (m_ConnectionPoint == null)
					{
						Init();
					}
					_ProjectsTreeEvents_SinkHelper _ProjectsTreeEvents_SinkHelper = new _ProjectsTreeEvents_SinkHelper();
					int dwCookie;
					m_ConnectionPoint.Advise(_ProjectsTreeEvents_SinkHelper, out dwCookie);
					_ProjectsTreeEvents_SinkHelper.m_dwCookie = dwCookie;
					_ProjectsTreeEvents_SinkHelper.m_doubleClickDelegate = value;
					m_aEventSinkHelpers.Add(_ProjectsTreeEvents_SinkHelper);
				}
			}
			remove
			{
				lock (this)
				{
					if (m_aEventSinkHelpers != null)
					{
						int count = m_aEventSinkHelpers.Count;
						for (int i = 0; i < count; i++)
						{
							_ProjectsTreeEvents_SinkHelper _ProjectsTreeEvents_SinkHelper = (_ProjectsTreeEvents_SinkHelper)m_aEventSinkHelpers[i];
							if (_ProjectsTreeEvents_SinkHelper.m_doubleClickDelegate != null && _ProjectsTreeEvents_SinkHelper.m_doubleClickDelegate.Equals(value))
							{
								m_aEventSinkHelpers.RemoveAt(i);
								m_ConnectionPoint.Unadvise(_ProjectsTreeEvents_SinkHelper.m_dwCookie);
								if (count == 1)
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
		}

		/// <summary>
		/// Matches on m_layoutDelegate. Like every accessor here, the add re-enters Init only
		/// through the null test on m_ConnectionPoint.
		/// </summary>
		public event _ProjectsTreeEvents_layoutEventHandler layout
		{
			add
			{
				lock (this)
				{
					if (m_ConnectionPoint == null)
					{
						Init();
					}
					_ProjectsTreeEvents_SinkHelper _ProjectsTreeEvents_SinkHelper = new _ProjectsTreeEvents_SinkHelper();
					int dwCookie;
					m_ConnectionPoint.Advise(_ProjectsTreeEvents_SinkHelper, out dwCookie);
					_ProjectsTreeEvents_SinkHelper.m_dwCookie = dwCookie;
					_ProjectsTreeEvents_SinkHelper.m_layoutDelegate = value;
					m_aEventSinkHelpers.Add(_ProjectsTreeEvents_SinkHelper);
				}
			}
			remove
			{
				lock (this)
				{
					if (m_aEventSinkHelpers != null)
					{
						int count = m_aEventSinkHelpers.Count;
						for (int i = 0; i < count; i++)
						{
							_ProjectsTreeEvents_SinkHelper _ProjectsTreeEvents_SinkHelper = (_ProjectsTreeEvents_SinkHelper)m_aEventSinkHelpers[i];
							// If a layout helper is the only entry, this match leads to the
							// release branch. The connection point is dropped even though other
							// event kinds could subscribe again later through Init.
							if (_ProjectsTreeEvents_SinkHelper.m_layoutDelegate != null && _ProjectsTreeEvents_SinkHelper.m_layoutDelegate.Equals(value))
							{
								m_aEventSinkHelpers.RemoveAt(i);
								m_ConnectionPoint.Unadvise(_ProjectsTreeEvents_SinkHelper.m_dwCookie);
								if (count == 1)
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
		}

		/// <summary>
		/// Holds its handler in m_FinalSelectDelegate. The steps are the same as for UidSelect and
		/// select, but each of the three keeps a separate field.
		/// </summary>
		public event _ProjectsTreeEvents_FinalSelectEventHandler FinalSelect
		{
			add
			{
				lock (this)
				{
					if (m_ConnectionPoint == null)
					{
						Init();
					}
					_ProjectsTreeEvents_SinkHelper _ProjectsTreeEvents_SinkHelper = new _ProjectsTreeEvents_SinkHelper();
					int dwCookie;
					m_ConnectionPoint.Advise(_ProjectsTreeEvents_SinkHelper, out dwCookie);
					_ProjectsTreeEvents_SinkHelper.m_dwCookie = dwCookie;
					_ProjectsTreeEvents_SinkHelper.m_FinalSelectDelegate = value;
					m_aEventSinkHelpers.Add(_ProjectsTreeEvents_SinkHelper);
				}
			}
			remove
			{
				lock (this)
				{
					if (m_aEventSinkHelpers != null)
					{
						int count = m_aEventSinkHelpers.Count;
						for (int i = 0; i < count; i++)
						{
							_ProjectsTreeEvents_SinkHelper _ProjectsTreeEvents_SinkHelper = (_ProjectsTreeEvents_SinkHelper)m_aEventSinkHelpers[i];
							if (_ProjectsTreeEvents_SinkHelper.m_FinalSelectDelegate != null && _ProjectsTreeEvents_SinkHelper.m_FinalSelectDelegate.Equals(value))
							{
								m_aEventSinkHelpers.RemoveAt(i);
								m_ConnectionPoint.Unadvise(_ProjectsTreeEvents_SinkHelper.m_dwCookie);
								if (count == 1)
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
		}

		/// <summary>
		/// Uses m_mouseDownDelegate. A handler added here stays advised until an equal delegate is
		/// removed from mouseDown specifically.
		/// </summary>
		public event _ProjectsTreeEvents_mouseDownEventHandler mouseDown
		{
			add
			{
				lock (this)
				{
					if (m_ConnectionPoint == null)
					{
						Init();
					}
					_ProjectsTreeEvents_SinkHelper _ProjectsTreeEvents_SinkHelper = new _ProjectsTreeEvents_SinkHelper();
					int dwCookie;
					m_ConnectionPoint.Advise(_ProjectsTreeEvents_SinkHelper, out dwCookie);
					_ProjectsTreeEvents_SinkHelper.m_dwCookie = dwCookie;
					_ProjectsTreeEvents_SinkHelper.m_mouseDownDelegate = value;
					m_aEventSinkHelpers.Add(_ProjectsTreeEvents_SinkHelper);
				}
			}
			remove
			{
				lock (this)
				{
					if (m_aEventSinkHelpers != null)
					{
						int count = m_aEventSinkHelpers.Count;
						for (int i = 0; i < count; i++)
						{
							_ProjectsTreeEvents_SinkHelper _ProjectsTreeEvents_SinkHelper = (_ProjectsTreeEvents_SinkHelper)m_aEventSinkHelpers[i];
							if (_ProjectsTreeEvents_SinkHelper.m_mouseDownDelegate != null && _ProjectsTreeEvents_SinkHelper.m_mouseDownDelegate.Equals(value))
							{
								m_aEventSinkHelpers.RemoveAt(i);
								m_ConnectionPoint.Unadvise(_ProjectsTreeEvents_SinkHelper.m_dwCookie);
								if (count == 1)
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
		}

		/// <summary>
		/// Stores into m_mouseMoveDelegate. Every add, however frequent the event, adds one list
		/// entry that stays until a matching remove.
		/// </summary>
		public event _ProjectsTreeEvents_mouseMoveEventHandler mouseMove
		{
			add
			{
				lock (this)
				{
					if (m_ConnectionPoint == null)
					{
						Init();
					}
					_ProjectsTreeEvents_SinkHelper _ProjectsTreeEvents_SinkHelper = new _ProjectsTreeEvents_SinkHelper();
					int dwCookie;
					m_ConnectionPoint.Advise(_ProjectsTreeEvents_SinkHelper, out dwCookie);
					_ProjectsTreeEvents_SinkHelper.m_dwCookie = dwCookie;
					_ProjectsTreeEvents_SinkHelper.m_mouseMoveDelegate = value;
					m_aEventSinkHelpers.Add(_ProjectsTreeEvents_SinkHelper);
				}
			}
			remove
			{
				lock (this)
				{
					if (m_aEventSinkHelpers != null)
					{
						int count = m_aEventSinkHelpers.Count;
						for (int i = 0; i < count; i++)
						{
							_ProjectsTreeEvents_SinkHelper _ProjectsTreeEvents_SinkHelper = (_ProjectsTreeEvents_SinkHelper)m_aEventSinkHelpers[i];
							if (_ProjectsTreeEvents_SinkHelper.m_mouseMoveDelegate != null && _ProjectsTreeEvents_SinkHelper.m_mouseMoveDelegate.Equals(value))
							{
								m_aEventSinkHelpers.RemoveAt(i);
								m_ConnectionPoint.Unadvise(_ProjectsTreeEvents_SinkHelper.m_dwCookie);
								if (count == 1)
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
		}

		/// <summary>
		/// Uses m_keyPressDelegate, separate from the keyDown and keyUp fields.
		/// </summary>
		public event _ProjectsTreeEvents_keyPressEventHandler keyPress
		{
			add
			{
				lock (this)
				{
					if (m_ConnectionPoint == null)
					{
						Init();
					}
					_ProjectsTreeEvents_SinkHelper _ProjectsTreeEvents_SinkHelper = new _ProjectsTreeEvents_SinkHelper();
					int dwCookie;
					m_ConnectionPoint.Advise(_ProjectsTreeEvents_SinkHelper, out dwCookie);
					_ProjectsTreeEvents_SinkHelper.m_dwCookie = dwCookie;
					_ProjectsTreeEvents_SinkHelper.m_keyPressDelegate = value;
					m_aEventSinkHelpers.Add(_ProjectsTreeEvents_SinkHelper);
				}
			}
			remove
			{
				lock (this)
				{
					if (m_aEventSinkHelpers != null)
					{
						int count = m_aEventSinkHelpers.Count;
						for (int i = 0; i < count; i++)
						{
							_ProjectsTreeEvents_SinkHelper _ProjectsTreeEvents_SinkHelper = (_ProjectsTreeEvents_SinkHelper)m_aEventSinkHelpers[i];
							if (_ProjectsTreeEvents_SinkHelper.m_keyPressDelegate != null && _ProjectsTreeEvents_SinkHelper.m_keyPressDelegate.Equals(value))
							{
								m_aEventSinkHelpers.RemoveAt(i);
								m_ConnectionPoint.Unadvise(_ProjectsTreeEvents_SinkHelper.m_dwCookie);
								if (count == 1)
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
		}

		/// <summary>
		/// Holds its handler in m_resizeDelegate. A resize add made after the provider was emptied
		/// finds m_ConnectionPoint null and looks the connection point up again.
		/// </summary>
		public event _ProjectsTreeEvents_resizeEventHandler resize
		{
			add
			{
				lock (this)
				{
					if (m_ConnectionPoint == null)
					{
						Init();
					}
					_ProjectsTreeEvents_SinkHelper _ProjectsTreeEvents_SinkHelper = new _ProjectsTreeEvents_SinkHelper();
					int dwCookie;
					m_ConnectionPoint.Advise(_ProjectsTreeEvents_SinkHelper, out dwCookie);
					_ProjectsTreeEvents_SinkHelper.m_dwCookie = dwCookie;
					_ProjectsTreeEvents_SinkHelper.m_resizeDelegate = value;
					m_aEventSinkHelpers.Add(_ProjectsTreeEvents_SinkHelper);
				}
			}
			remove
			{
				lock (this)
				{
					if (m_aEventSinkHelpers != null)
					{
						int count = m_aEventSinkHelpers.Count;
						for (int i = 0; i < count; i++)
						{
							_ProjectsTreeEvents_SinkHelper _ProjectsTreeEvents_SinkHelper = (_ProjectsTreeEvents_SinkHelper)m_aEventSinkHelpers[i];
							if (_ProjectsTreeEvents_SinkHelper.m_resizeDelegate != null && _ProjectsTreeEvents_SinkHelper.m_resizeDelegate.Equals(value))
							{
								m_aEventSinkHelpers.RemoveAt(i);
								m_ConnectionPoint.Unadvise(_ProjectsTreeEvents_SinkHelper.m_dwCookie);
								if (count == 1)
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
		}

		/// <summary>
		/// Uses m_mouseEnterDelegate. Its remove follows the same order as the others: out of the
		/// list, then Unadvise, then release if the list was down to one entry.
		/// </summary>
		public event _ProjectsTreeEvents_mouseEnterEventHandler mouseEnter
		{
			add
			{
				lock (this)
				{
					if (m_ConnectionPoint == null)
					{
						Init();
					}
					_ProjectsTreeEvents_SinkHelper _ProjectsTreeEvents_SinkHelper = new _ProjectsTreeEvents_SinkHelper();
					int dwCookie;
					m_ConnectionPoint.Advise(_ProjectsTreeEvents_SinkHelper, out dwCookie);
					_ProjectsTreeEvents_SinkHelper.m_dwCookie = dwCookie;
					_ProjectsTreeEvents_SinkHelper.m_mouseEnterDelegate = value;
					m_aEventSinkHelpers.Add(_ProjectsTreeEvents_SinkHelper);
				}
			}
			remove
			{
				lock (this)
				{
					if (m_aEventSinkHelpers != null)
					{
						int count = m_aEventSinkHelpers.Count;
						for (int i = 0; i < count; i++)
						{
							_ProjectsTreeEvents_SinkHelper _ProjectsTreeEvents_SinkHelper = (_ProjectsTreeEvents_SinkHelper)m_aEventSinkHelpers[i];
							if (_ProjectsTreeEvents_SinkHelper.m_mouseEnterDelegate != null && _ProjectsTreeEvents_SinkHelper.m_mouseEnterDelegate.Equals(value))
							{
								m_aEventSinkHelpers.RemoveAt(i);
								m_ConnectionPoint.Unadvise(_ProjectsTreeEvents_SinkHelper.m_dwCookie);
								if (count == 1)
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
		}

		/// <summary>
		/// Stores into m_mouseLeaveDelegate. This field is independent of mouseEnter's, so the two
		/// subscriptions are added and removed separately.
		/// </summary>
		public event _ProjectsTreeEvents_mouseLeaveEventHandler mouseLeave
		{
			add
			{
				lock (this)
				{
					if (m_ConnectionPoint == null)
					{
						Init();
					}
					_ProjectsTreeEvents_SinkHelper _ProjectsTreeEvents_SinkHelper = new _ProjectsTreeEvents_SinkHelper();
					int dwCookie;
					m_ConnectionPoint.Advise(_ProjectsTreeEvents_SinkHelper, out dwCookie);
					_ProjectsTreeEvents_SinkHelper.m_dwCookie = dwCookie;
					_ProjectsTreeEvents_SinkHelper.m_mouseLeaveDelegate = value;
					m_aEventSinkHelpers.Add(_ProjectsTreeEvents_SinkHelper);
				}
			}
			remove
			{
				lock (this)
				{
					if (m_aEventSinkHelpers != null)
					{
						int count = m_aEventSinkHelpers.Count;
						for (int i = 0; i < count; i++)
						{
							_ProjectsTreeEvents_SinkHelper _ProjectsTreeEvents_SinkHelper = (_ProjectsTreeEvents_SinkHelper)m_aEventSinkHelpers[i];
							if (_ProjectsTreeEvents_SinkHelper.m_mouseLeaveDelegate != null && _ProjectsTreeEvents_SinkHelper.m_mouseLeaveDelegate.Equals(value))
							{
								m_aEventSinkHelpers.RemoveAt(i);
								m_ConnectionPoint.Unadvise(_ProjectsTreeEvents_SinkHelper.m_dwCookie);
								if (count == 1)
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
		}

		/// <summary>
		/// Uses m_mouseWheelDelegate. Both its add and its remove run entirely inside the provider
		/// lock.
		/// </summary>
		public event _ProjectsTreeEvents_mouseWheelEventHandler mouseWheel
		{
			add
			{
				lock (this)
				{
					if (m_ConnectionPoint == null)
					{
						Init();
					}
					_ProjectsTreeEvents_SinkHelper _ProjectsTreeEvents_SinkHelper = new _ProjectsTreeEvents_SinkHelper();
					int dwCookie;
					m_ConnectionPoint.Advise(_ProjectsTreeEvents_SinkHelper, out dwCookie);
					_ProjectsTreeEvents_SinkHelper.m_dwCookie = dwCookie;
					_ProjectsTreeEvents_SinkHelper.m_mouseWheelDelegate = value;
					m_aEventSinkHelpers.Add(_ProjectsTreeEvents_SinkHelper);
				}
			}
			remove
			{
				lock (this)
				{
					if (m_aEventSinkHelpers != null)
					{
						int count = m_aEventSinkHelpers.Count;
						for (int i = 0; i < count; i++)
						{
							_ProjectsTreeEvents_SinkHelper _ProjectsTreeEvents_SinkHelper = (_ProjectsTreeEvents_SinkHelper)m_aEventSinkHelpers[i];
							if (_ProjectsTreeEvents_SinkHelper.m_mouseWheelDelegate != null && _ProjectsTreeEvents_SinkHelper.m_mouseWheelDelegate.Equals(value))
							{
								m_aEventSinkHelpers.RemoveAt(i);
								m_ConnectionPoint.Unadvise(_ProjectsTreeEvents_SinkHelper.m_dwCookie);
								if (count == 1)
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
		}

		/// <summary>
		/// Holds its handler in m_selectDelegate, distinct from both the UidSelect and FinalSelect
		/// fields.
		/// </summary>
		public event _ProjectsTreeEvents_selectEventHandler select
		{
			add
			{
				lock (this)
				{
					if (m_ConnectionPoint == null)
					{
						Init();
					}
					_ProjectsTreeEvents_SinkHelper _ProjectsTreeEvents_SinkHelper = new _ProjectsTreeEvents_SinkHelper();
					int dwCookie;
					m_ConnectionPoint.Advise(_ProjectsTreeEvents_SinkHelper, out dwCookie);
					_ProjectsTreeEvents_SinkHelper.m_dwCookie = dwCookie;
					_ProjectsTreeEvents_SinkHelper.m_selectDelegate = value;
					m_aEventSinkHelpers.Add(_ProjectsTreeEvents_SinkHelper);
				}
			}
			remove
			{
				lock (this)
				{
					if (m_aEventSinkHelpers != null)
					{
						int count = m_aEventSinkHelpers.Count;
						for (int i = 0; i < count; i++)
						{
							_ProjectsTreeEvents_SinkHelper _ProjectsTreeEvents_SinkHelper = (_ProjectsTreeEvents_SinkHelper)m_aEventSinkHelpers[i];
							if (_ProjectsTreeEvents_SinkHelper.m_selectDelegate != null && _ProjectsTreeEvents_SinkHelper.m_selectDelegate.Equals(value))
							{
								m_aEventSinkHelpers.RemoveAt(i);
								m_ConnectionPoint.Unadvise(_ProjectsTreeEvents_SinkHelper.m_dwCookie);
								if (count == 1)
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
		}

		/// <summary>
		/// Uses m_mouseUpDelegate. This is the last of the identical accessor pairs, and its remove
		/// likewise releases the shared connection point only when it removes the sole remaining
		/// helper.
		/// </summary>
		public event _ProjectsTreeEvents_mouseUpEventHandler mouseUp
		{
			add
			{
				lock (this)
				{
					if (m_ConnectionPoint == null)
					{
						Init();
					}
					_ProjectsTreeEvents_SinkHelper _ProjectsTreeEvents_SinkHelper = new _ProjectsTreeEvents_SinkHelper();
					int dwCookie;
					m_ConnectionPoint.Advise(_ProjectsTreeEvents_SinkHelper, out dwCookie);
					_ProjectsTreeEvents_SinkHelper.m_dwCookie = dwCookie;
					_ProjectsTreeEvents_SinkHelper.m_mouseUpDelegate = value;
					m_aEventSinkHelpers.Add(_ProjectsTreeEvents_SinkHelper);
				}
			}
			remove
			{
				lock (this)
				{
					if (m_aEventSinkHelpers != null)
					{
						int count = m_aEventSinkHelpers.Count;
						for (int i = 0; i < count; i++)
						{
							_ProjectsTreeEvents_SinkHelper _ProjectsTreeEvents_SinkHelper = (_ProjectsTreeEvents_SinkHelper)m_aEventSinkHelpers[i];
							if (_ProjectsTreeEvents_SinkHelper.m_mouseUpDelegate != null && _ProjectsTreeEvents_SinkHelper.m_mouseUpDelegate.Equals(value))
							{
								m_aEventSinkHelpers.RemoveAt(i);
								m_ConnectionPoint.Unadvise(_ProjectsTreeEvents_SinkHelper.m_dwCookie);
								if (count == 1)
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
		}

		/// <summary>
		/// Only stores the container; no connection point is looked up until the first add. The
		/// cast throws InvalidCastException if pContainer does not implement
		/// IConnectionPointContainer. A null pContainer is accepted here but makes the first add's
		/// Init throw.
		/// </summary>
		public _ProjectsTreeEvents_EventProvider(object pContainer)
		{
			m_ConnectionPointContainer = (System.Runtime.InteropServices.ComTypes.IConnectionPointContainer)pContainer;
		}

		/// <summary>
		/// Runs the class's Cleanup cleanup directly and then tells the garbage collector not to
		/// run it again, so disposing an instance does not clean up twice.
		/// </summary>
		public void Dispose()
		{
			Cleanup();
			GC.SuppressFinalize(this);
		}
	}
}
