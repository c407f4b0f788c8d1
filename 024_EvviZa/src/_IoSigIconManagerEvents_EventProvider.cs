/*
 * Bridges events raised by a COM source object to .NET delegates through the COM connection-point
 * protocol. The constructor keeps the source as an IConnectionPointContainer, and the first add_
 * call runs Init, which looks up one connection point and creates the helper list. Every add_ call
 * creates its own sink helper, advises it separately and records the returned cookie, so each
 * subscribed delegate owns one COM connection. Each remove_ call unadvises the first helper
 * holding an equal delegate. When that helper was the only one left of any event kind, it releases
 * the connection point and resets both fields, so the next add_ starts over with Init.
 */
using System;
using System.Collections;
using System.Runtime.InteropServices;
using System.Runtime.InteropServices.ComTypes;
using IServiceProvider = System.IServiceProvider;
namespace EvviZa
{
	#region _IoSigIconManagerEvents_EventProvider
	

	/// <summary>
	///_IoSigIconManagerEvents_EventProvider 类对事件进行与源接口 _IoSigIconManagerEvents 关联的连接点的管理工作。
	/// </summary>
	internal sealed partial class _IoSigIconManagerEvents_EventProvider : _IoSigIconManagerEvents_Event, IDisposable
	{
	    /// <summary>
	    /// Set once by the constructor and never cleared; Init queries it again whenever the
	    /// connection point has been released and must be found anew.
	    /// </summary>
	    private IConnectionPointContainer m_ConnectionPointContainer;
	    /// <summary>
	    /// Holds one sink helper per subscribed delegate, across all event kinds; null before the
	    /// first add_ and again after the last remove_. Its total count, not a per-event count,
	    /// decides when the connection point is released.
	    /// </summary>
	    private ArrayList m_aEventSinkHelpers;
		/// <summary>
		/// Null until Init runs and again after the last helper is removed; every add_ tests it to
		/// decide whether Init is needed.
		/// </summary>
		private IConnectionPoint m_ConnectionPoint;

		/// <summary>
		/// Called only under the lock from an add_ method when m_ConnectionPoint is null. Replacing
		/// m_aEventSinkHelpers with an empty list here matches that state, because a null
		/// connection point means no helper is still advised.
		/// </summary>
		private void Init()
		{
			IConnectionPoint tmpConnectionPoint = null;
			// The IID passed to FindConnectionPoint, selecting which connection point the
			// container returns.
			Guid tmpIID = new Guid(new byte[] { 0x81, 0x5c, 0x5d, 0x40, 0x82, 0xe9, 0x8e, 0x48, 0x82, 0x05, 0x90, 0x1a, 0x3c, 0x20, 0xe5, 0xd4 });
			// The ComTypes signature turns a failing HRESULT into an exception, so if the
			// container has no point for this IID the call throws and m_ConnectionPoint stays
			// null; the next add_ tries Init again.
			m_ConnectionPointContainer.FindConnectionPoint(ref tmpIID, out tmpConnectionPoint); 
			this.m_ConnectionPoint = (IConnectionPoint)tmpConnectionPoint; 
			// Created only after the lookup succeeds, so a failed lookup leaves both fields null
			// together.
			this.m_aEventSinkHelpers = new ArrayList(); ; 
		}


		/// <summary>
		/// Gives the click handler its own sink helper and its own connection: two click handlers
		/// mean two Advise calls and two stored cookies. The handler is not checked for null or for
		/// duplicates, so adding the same delegate twice advises twice and needs two remove_click
		/// calls.
		/// </summary>
		public void add_click(_IoSigIconManagerEvents_clickEventHandler handler)
		{ 
			// Locks on the instance, so add_ and remove_ calls for every event kind are serialized
			// against each other; outside code locking this same object shares the lock.
			lock (this) 
			{ 
				// True on first use and after the last handler of any kind was removed.
				if (m_ConnectionPoint == null)  
				{ 
					Init(); 
				} 
				_IoSigIconManagerEvents_SinkHelper iEventSinkHelper = new _IoSigIconManagerEvents_SinkHelper(); 
				int tmpCookie = 0; 
				// Advise throws on failure, in which case the helper never reaches the list and
				// nothing needs undoing.
				m_ConnectionPoint.Advise(iEventSinkHelper,out tmpCookie); 
				// The cookie is the only handle Unadvise accepts, so it is stored on the helper
				// before the helper is listed.
				iEventSinkHelper.m_dwCookie = tmpCookie; 
				// Only the click field is assigned here; remove_click matches helpers by this
				// field alone.
				iEventSinkHelper.m_clickDelegate = handler; 
				m_aEventSinkHelpers.Add(iEventSinkHelper); 
			} 
		}

		/// <summary>
		/// Finds the first helper whose click delegate equals the handler by delegate equality
		/// (same target and method), unadvises it and drops it; later duplicates stay subscribed.
		/// An unknown handler, or a call while nothing is subscribed, does nothing.
		/// </summary>
		public void remove_click(_IoSigIconManagerEvents_clickEventHandler handler)
		{
			lock(this)
			{ 
				// Null before the first add_ and after teardown, which makes every remove_ a no-op
				// then.
				if (m_aEventSinkHelpers != null) 
				{ 
					// Taken before RemoveAt shrinks the list; the loop stays in range only because
					// it breaks right after the removal.
					int tmpCount = m_aEventSinkHelpers.Count;
					for(int i=0; i<tmpCount;i++)
					{ 
						_IoSigIconManagerEvents_SinkHelper iEventSinkHelper = (_IoSigIconManagerEvents_SinkHelper)m_aEventSinkHelpers[i]; 
						// The null test skips helpers created for other events, whose click field
						// is unset.
						if ((iEventSinkHelper.m_clickDelegate != null) && (iEventSinkHelper.m_clickDelegate.Equals(handler)))
						{
							// The helper leaves the list, then Unadvise with its stored cookie
							// ends that one COM connection.
							m_aEventSinkHelpers.RemoveAt(i); 
							m_ConnectionPoint.Unadvise(iEventSinkHelper.m_dwCookie); 
							// tmpCount counts helpers of all kinds before this removal, so 1 means
							// the list is now empty. Example: with one click and one help handler,
							// removing click sees 2 and keeps the point; removing help afterwards
							// sees 1 and tears down.
							if (tmpCount == 1) 
							{ 
								// Drops this wrapper's reference to the connection point; the
								// container is kept, so a later add_ can look the point up again.
								System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint); 
								this.m_ConnectionPoint = null; 
								// Nulling the list together with the point restores the state Init
								// expects.
								m_aEventSinkHelpers = null; 
							} 
							break; 
						} 
					} 
				} 
			}
		}

		/// <summary>
		/// Same sequence as add_click with the help field; a help handler and a click handler share
		/// the one connection point but each holds its own cookie.
		/// </summary>
		public void add_help(_IoSigIconManagerEvents_helpEventHandler handler)
		{ 
			lock (this) 
			{ 
				if (m_ConnectionPoint == null)  
				{ 
					Init(); 
				} 
				_IoSigIconManagerEvents_SinkHelper iEventSinkHelper = new _IoSigIconManagerEvents_SinkHelper(); 
				int tmpCookie = 0; 
				m_ConnectionPoint.Advise(iEventSinkHelper,out tmpCookie); 
				iEventSinkHelper.m_dwCookie = tmpCookie; 
				iEventSinkHelper.m_helpDelegate = handler; 
				m_aEventSinkHelpers.Add(iEventSinkHelper); 
			} 
		}

		/// <summary>
		/// Compares only the help field, so a delegate subscribed under another event is never
		/// unadvised here.
		/// </summary>
		public void remove_help(_IoSigIconManagerEvents_helpEventHandler handler)
		{
			lock(this)
			{ 
				if (m_aEventSinkHelpers != null) 
				{ 
					int tmpCount = m_aEventSinkHelpers.Count;
					for(int i=0; i<tmpCount;i++)
					{ 
						_IoSigIconManagerEvents_SinkHelper iEventSinkHelper = (_IoSigIconManagerEvents_SinkHelper)m_aEventSinkHelpers[i]; 
						if ((iEventSinkHelper.m_helpDelegate != null) && (iEventSinkHelper.m_helpDelegate.Equals(handler)))
						{
							m_aEventSinkHelpers.RemoveAt(i); 
							m_ConnectionPoint.Unadvise(iEventSinkHelper.m_dwCookie); 
							if (tmpCount == 1) 
							{ 
								System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint); 
								this.m_ConnectionPoint = null; 
								m_aEventSinkHelpers = null; 
							} 
							break; 
						} 
					} 
				} 
			}
		}

		/// <summary>
		/// If move is the first event subscribed, this call runs Init before advising.
		/// </summary>
		public void add_move(_IoSigIconManagerEvents_moveEventHandler handler)
		{ 
			lock (this) 
			{ 
				if (m_ConnectionPoint == null)  
				{ 
					Init(); 
				} 
				_IoSigIconManagerEvents_SinkHelper iEventSinkHelper = new _IoSigIconManagerEvents_SinkHelper(); 
				int tmpCookie = 0; 
				m_ConnectionPoint.Advise(iEventSinkHelper,out tmpCookie); 
				iEventSinkHelper.m_dwCookie = tmpCookie; 
				iEventSinkHelper.m_moveDelegate = handler; 
				m_aEventSinkHelpers.Add(iEventSinkHelper); 
			} 
		}

		/// <summary>
		/// With no other handlers and two equal move delegates, one call removes only the earlier
		/// helper; tmpCount is 2, so the point stays until the second call.
		/// </summary>
		public void remove_move(_IoSigIconManagerEvents_moveEventHandler handler)
		{
			lock(this)
			{ 
				if (m_aEventSinkHelpers != null) 
				{ 
					int tmpCount = m_aEventSinkHelpers.Count;
					for(int i=0; i<tmpCount;i++)
					{ 
						_IoSigIconManagerEvents_SinkHelper iEventSinkHelper = (_IoSigIconManagerEvents_SinkHelper)m_aEventSinkHelpers[i]; 
						if ((iEventSinkHelper.m_moveDelegate != null) && (iEventSinkHelper.m_moveDelegate.Equals(handler)))
						{
							m_aEventSinkHelpers.RemoveAt(i); 
							m_ConnectionPoint.Unadvise(iEventSinkHelper.m_dwCookie); 
							if (tmpCount == 1) 
							{ 
								System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint); 
								this.m_ConnectionPoint = null; 
								m_aEventSinkHelpers = null; 
							} 
							break; 
						} 
					} 
				} 
			}
		}

		/// <summary>
		/// Three key-up handlers mean three Advise calls on the same connection point and three
		/// cookies.
		/// </summary>
		public void add_keyUp(_IoSigIconManagerEvents_keyUpEventHandler handler)
		{ 
			lock (this) 
			{ 
				if (m_ConnectionPoint == null)  
				{ 
					Init(); 
				} 
				_IoSigIconManagerEvents_SinkHelper iEventSinkHelper = new _IoSigIconManagerEvents_SinkHelper(); 
				int tmpCookie = 0; 
				m_ConnectionPoint.Advise(iEventSinkHelper,out tmpCookie); 
				iEventSinkHelper.m_dwCookie = tmpCookie; 
				iEventSinkHelper.m_keyUpDelegate = handler; 
				m_aEventSinkHelpers.Add(iEventSinkHelper); 
			} 
		}

		/// <summary>
		/// Unadvise uses the cookie recorded for this exact helper, so other key-up handlers keep
		/// their connections.
		/// </summary>
		public void remove_keyUp(_IoSigIconManagerEvents_keyUpEventHandler handler)
		{
			lock(this)
			{ 
				if (m_aEventSinkHelpers != null) 
				{ 
					int tmpCount = m_aEventSinkHelpers.Count;
					for(int i=0; i<tmpCount;i++)
					{ 
						_IoSigIconManagerEvents_SinkHelper iEventSinkHelper = (_IoSigIconManagerEvents_SinkHelper)m_aEventSinkHelpers[i]; 
						if ((iEventSinkHelper.m_keyUpDelegate != null) && (iEventSinkHelper.m_keyUpDelegate.Equals(handler)))
						{
							m_aEventSinkHelpers.RemoveAt(i); 
							m_ConnectionPoint.Unadvise(iEventSinkHelper.m_dwCookie); 
							if (tmpCount == 1) 
							{ 
								System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint); 
								this.m_ConnectionPoint = null; 
								m_aEventSinkHelpers = null; 
							} 
							break; 
						} 
					} 
				} 
			}
		}

		/// <summary>
		/// The lock is held across Init and Advise, so a concurrent remove_ cannot release the
		/// point between them.
		/// </summary>
		public void add_paint(_IoSigIconManagerEvents_paintEventHandler handler)
		{ 
			lock (this) 
			{ 
				if (m_ConnectionPoint == null)  
				{ 
					Init(); 
				} 
				_IoSigIconManagerEvents_SinkHelper iEventSinkHelper = new _IoSigIconManagerEvents_SinkHelper(); 
				int tmpCookie = 0; 
				m_ConnectionPoint.Advise(iEventSinkHelper,out tmpCookie); 
				iEventSinkHelper.m_dwCookie = tmpCookie; 
				iEventSinkHelper.m_paintDelegate = handler; 
				m_aEventSinkHelpers.Add(iEventSinkHelper); 
			} 
		}

		/// <summary>
		/// The scan runs from the oldest helper over helpers of every kind, so its cost grows with
		/// all subscriptions, not only paint ones.
		/// </summary>
		public void remove_paint(_IoSigIconManagerEvents_paintEventHandler handler)
		{
			lock(this)
			{ 
				if (m_aEventSinkHelpers != null) 
				{ 
					int tmpCount = m_aEventSinkHelpers.Count;
					for(int i=0; i<tmpCount;i++)
					{ 
						_IoSigIconManagerEvents_SinkHelper iEventSinkHelper = (_IoSigIconManagerEvents_SinkHelper)m_aEventSinkHelpers[i]; 
						if ((iEventSinkHelper.m_paintDelegate != null) && (iEventSinkHelper.m_paintDelegate.Equals(handler)))
						{
							m_aEventSinkHelpers.RemoveAt(i); 
							m_ConnectionPoint.Unadvise(iEventSinkHelper.m_dwCookie); 
							if (tmpCount == 1) 
							{ 
								System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint); 
								this.m_ConnectionPoint = null; 
								m_aEventSinkHelpers = null; 
							} 
							break; 
						} 
					} 
				} 
			}
		}

		/// <summary>
		/// After a teardown, subscribing a key-down handler calls Init again, which builds a fresh
		/// list and finds the connection point anew.
		/// </summary>
		public void add_keyDown(_IoSigIconManagerEvents_keyDownEventHandler handler)
		{ 
			lock (this) 
			{ 
				if (m_ConnectionPoint == null)  
				{ 
					Init(); 
				} 
				_IoSigIconManagerEvents_SinkHelper iEventSinkHelper = new _IoSigIconManagerEvents_SinkHelper(); 
				int tmpCookie = 0; 
				m_ConnectionPoint.Advise(iEventSinkHelper,out tmpCookie); 
				iEventSinkHelper.m_dwCookie = tmpCookie; 
				iEventSinkHelper.m_keyDownDelegate = handler; 
				m_aEventSinkHelpers.Add(iEventSinkHelper); 
			} 
		}

		/// <summary>
		/// Equality is by delegate value: a new delegate built from the same method and target
		/// removes the helper added with an earlier instance.
		/// </summary>
		public void remove_keyDown(_IoSigIconManagerEvents_keyDownEventHandler handler)
		{
			lock(this)
			{ 
				if (m_aEventSinkHelpers != null) 
				{ 
					int tmpCount = m_aEventSinkHelpers.Count;
					for(int i=0; i<tmpCount;i++)
					{ 
						_IoSigIconManagerEvents_SinkHelper iEventSinkHelper = (_IoSigIconManagerEvents_SinkHelper)m_aEventSinkHelpers[i]; 
						if ((iEventSinkHelper.m_keyDownDelegate != null) && (iEventSinkHelper.m_keyDownDelegate.Equals(handler)))
						{
							m_aEventSinkHelpers.RemoveAt(i); 
							m_ConnectionPoint.Unadvise(iEventSinkHelper.m_dwCookie); 
							if (tmpCount == 1) 
							{ 
								System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint); 
								this.m_ConnectionPoint = null; 
								m_aEventSinkHelpers = null; 
							} 
							break; 
						} 
					} 
				} 
			}
		}

		/// <summary>
		/// A double-click handler is advised independently of any click handler; subscribing both
		/// yields two helpers and two cookies.
		/// </summary>
		public void add_doubleClick(_IoSigIconManagerEvents_doubleClickEventHandler handler)
		{ 
			lock (this) 
			{ 
				if (m_ConnectionPoint == null)  
				{ 
					Init(); 
				} 
				_IoSigIconManagerEvents_SinkHelper iEventSinkHelper = new _IoSigIconManagerEvents_SinkHelper(); 
				int tmpCookie = 0; 
				m_ConnectionPoint.Advise(iEventSinkHelper,out tmpCookie); 
				iEventSinkHelper.m_dwCookie = tmpCookie; 
				iEventSinkHelper.m_doubleClickDelegate = handler; 
				m_aEventSinkHelpers.Add(iEventSinkHelper); 
			} 
		}

		/// <summary>
		/// Returns silently when no helper's doubleClick field equals the handler; nothing signals
		/// the miss.
		/// </summary>
		public void remove_doubleClick(_IoSigIconManagerEvents_doubleClickEventHandler handler)
		{
			lock(this)
			{ 
				if (m_aEventSinkHelpers != null) 
				{ 
					int tmpCount = m_aEventSinkHelpers.Count;
					for(int i=0; i<tmpCount;i++)
					{ 
						_IoSigIconManagerEvents_SinkHelper iEventSinkHelper = (_IoSigIconManagerEvents_SinkHelper)m_aEventSinkHelpers[i]; 
						if ((iEventSinkHelper.m_doubleClickDelegate != null) && (iEventSinkHelper.m_doubleClickDelegate.Equals(handler)))
						{
							m_aEventSinkHelpers.RemoveAt(i); 
							m_ConnectionPoint.Unadvise(iEventSinkHelper.m_dwCookie); 
							if (tmpCount == 1) 
							{ 
								System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint); 
								this.m_ConnectionPoint = null; 
								m_aEventSinkHelpers = null; 
							} 
							break; 
						} 
					} 
				} 
			}
		}

		/// <summary>
		/// Appends to the shared list, so among equal layout delegates the earliest subscribed is
		/// the first one removed.
		/// </summary>
		public void add_layout(_IoSigIconManagerEvents_layoutEventHandler handler)
		{ 
			lock (this) 
			{ 
				if (m_ConnectionPoint == null)  
				{ 
					Init(); 
				} 
				_IoSigIconManagerEvents_SinkHelper iEventSinkHelper = new _IoSigIconManagerEvents_SinkHelper(); 
				int tmpCookie = 0; 
				m_ConnectionPoint.Advise(iEventSinkHelper,out tmpCookie); 
				iEventSinkHelper.m_dwCookie = tmpCookie; 
				iEventSinkHelper.m_layoutDelegate = handler; 
				m_aEventSinkHelpers.Add(iEventSinkHelper); 
			} 
		}

		/// <summary>
		/// When this removes the final helper, the release runs after Unadvise, so the last
		/// connection is closed before the reference to the point is dropped.
		/// </summary>
		public void remove_layout(_IoSigIconManagerEvents_layoutEventHandler handler)
		{
			lock(this)
			{ 
				if (m_aEventSinkHelpers != null) 
				{ 
					int tmpCount = m_aEventSinkHelpers.Count;
					for(int i=0; i<tmpCount;i++)
					{ 
						_IoSigIconManagerEvents_SinkHelper iEventSinkHelper = (_IoSigIconManagerEvents_SinkHelper)m_aEventSinkHelpers[i]; 
						if ((iEventSinkHelper.m_layoutDelegate != null) && (iEventSinkHelper.m_layoutDelegate.Equals(handler)))
						{
							m_aEventSinkHelpers.RemoveAt(i); 
							m_ConnectionPoint.Unadvise(iEventSinkHelper.m_dwCookie); 
							if (tmpCount == 1) 
							{ 
								System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint); 
								this.m_ConnectionPoint = null; 
								m_aEventSinkHelpers = null; 
							} 
							break; 
						} 
					} 
				} 
			}
		}

		/// <summary>
		/// Stores the handler in the mouseDown field; each mouse event has its own field and one
		/// helper per subscription.
		/// </summary>
		public void add_mouseDown(_IoSigIconManagerEvents_mouseDownEventHandler handler)
		{ 
			lock (this) 
			{ 
				if (m_ConnectionPoint == null)  
				{ 
					Init(); 
				} 
				_IoSigIconManagerEvents_SinkHelper iEventSinkHelper = new _IoSigIconManagerEvents_SinkHelper(); 
				int tmpCookie = 0; 
				m_ConnectionPoint.Advise(iEventSinkHelper,out tmpCookie); 
				iEventSinkHelper.m_dwCookie = tmpCookie; 
				iEventSinkHelper.m_mouseDownDelegate = handler; 
				m_aEventSinkHelpers.Add(iEventSinkHelper); 
			} 
		}

		/// <summary>
		/// Example: list [click A, mouseDown B, mouseDown C], handler C. The scan passes A (null
		/// field) and B (not equal) and removes index 2; tmpCount was 3, so the point stays.
		/// </summary>
		public void remove_mouseDown(_IoSigIconManagerEvents_mouseDownEventHandler handler)
		{
			lock(this)
			{ 
				if (m_aEventSinkHelpers != null) 
				{ 
					int tmpCount = m_aEventSinkHelpers.Count;
					for(int i=0; i<tmpCount;i++)
					{ 
						_IoSigIconManagerEvents_SinkHelper iEventSinkHelper = (_IoSigIconManagerEvents_SinkHelper)m_aEventSinkHelpers[i]; 
						if ((iEventSinkHelper.m_mouseDownDelegate != null) && (iEventSinkHelper.m_mouseDownDelegate.Equals(handler)))
						{
							m_aEventSinkHelpers.RemoveAt(i); 
							m_ConnectionPoint.Unadvise(iEventSinkHelper.m_dwCookie); 
							if (tmpCount == 1) 
							{ 
								System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint); 
								this.m_ConnectionPoint = null; 
								m_aEventSinkHelpers = null; 
							} 
							break; 
						} 
					} 
				} 
			}
		}

		/// <summary>
		/// A throwing Init or Advise leaves the list unchanged, so calling this again later is
		/// possible.
		/// </summary>
		public void add_mouseMove(_IoSigIconManagerEvents_mouseMoveEventHandler handler)
		{ 
			lock (this) 
			{ 
				if (m_ConnectionPoint == null)  
				{ 
					Init(); 
				} 
				_IoSigIconManagerEvents_SinkHelper iEventSinkHelper = new _IoSigIconManagerEvents_SinkHelper(); 
				int tmpCookie = 0; 
				m_ConnectionPoint.Advise(iEventSinkHelper,out tmpCookie); 
				iEventSinkHelper.m_dwCookie = tmpCookie; 
				iEventSinkHelper.m_mouseMoveDelegate = handler; 
				m_aEventSinkHelpers.Add(iEventSinkHelper); 
			} 
		}

		/// <summary>
		/// Breaks after the first match; a handler added n times needs n calls to be fully
		/// unsubscribed.
		/// </summary>
		public void remove_mouseMove(_IoSigIconManagerEvents_mouseMoveEventHandler handler)
		{
			lock(this)
			{ 
				if (m_aEventSinkHelpers != null) 
				{ 
					int tmpCount = m_aEventSinkHelpers.Count;
					for(int i=0; i<tmpCount;i++)
					{ 
						_IoSigIconManagerEvents_SinkHelper iEventSinkHelper = (_IoSigIconManagerEvents_SinkHelper)m_aEventSinkHelpers[i]; 
						if ((iEventSinkHelper.m_mouseMoveDelegate != null) && (iEventSinkHelper.m_mouseMoveDelegate.Equals(handler)))
						{
							m_aEventSinkHelpers.RemoveAt(i); 
							m_ConnectionPoint.Unadvise(iEventSinkHelper.m_dwCookie); 
							if (tmpCount == 1) 
							{ 
								System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint); 
								this.m_ConnectionPoint = null; 
								m_aEventSinkHelpers = null; 
							} 
							break; 
						} 
					} 
				} 
			}
		}

		/// <summary>
		/// Same registration as the key-up and key-down methods, writing only the keyPress field.
		/// </summary>
		public void add_keyPress(_IoSigIconManagerEvents_keyPressEventHandler handler)
		{ 
			lock (this) 
			{ 
				if (m_ConnectionPoint == null)  
				{ 
					Init(); 
				} 
				_IoSigIconManagerEvents_SinkHelper iEventSinkHelper = new _IoSigIconManagerEvents_SinkHelper(); 
				int tmpCookie = 0; 
				m_ConnectionPoint.Advise(iEventSinkHelper,out tmpCookie); 
				iEventSinkHelper.m_dwCookie = tmpCookie; 
				iEventSinkHelper.m_keyPressDelegate = handler; 
				m_aEventSinkHelpers.Add(iEventSinkHelper); 
			} 
		}

		/// <summary>
		/// A null handler never matches, because Equals on a stored delegate returns false for
		/// null.
		/// </summary>
		public void remove_keyPress(_IoSigIconManagerEvents_keyPressEventHandler handler)
		{
			lock(this)
			{ 
				if (m_aEventSinkHelpers != null) 
				{ 
					int tmpCount = m_aEventSinkHelpers.Count;
					for(int i=0; i<tmpCount;i++)
					{ 
						_IoSigIconManagerEvents_SinkHelper iEventSinkHelper = (_IoSigIconManagerEvents_SinkHelper)m_aEventSinkHelpers[i]; 
						if ((iEventSinkHelper.m_keyPressDelegate != null) && (iEventSinkHelper.m_keyPressDelegate.Equals(handler)))
						{
							m_aEventSinkHelpers.RemoveAt(i); 
							m_ConnectionPoint.Unadvise(iEventSinkHelper.m_dwCookie); 
							if (tmpCount == 1) 
							{ 
								System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint); 
								this.m_ConnectionPoint = null; 
								m_aEventSinkHelpers = null; 
							} 
							break; 
						} 
					} 
				} 
			}
		}

		/// <summary>
		/// Each resize subscription adds one helper to the list whose size later decides teardown.
		/// </summary>
		public void add_resize(_IoSigIconManagerEvents_resizeEventHandler handler)
		{ 
			lock (this) 
			{ 
				if (m_ConnectionPoint == null)  
				{ 
					Init(); 
				} 
				_IoSigIconManagerEvents_SinkHelper iEventSinkHelper = new _IoSigIconManagerEvents_SinkHelper(); 
				int tmpCookie = 0; 
				m_ConnectionPoint.Advise(iEventSinkHelper,out tmpCookie); 
				iEventSinkHelper.m_dwCookie = tmpCookie; 
				iEventSinkHelper.m_resizeDelegate = handler; 
				m_aEventSinkHelpers.Add(iEventSinkHelper); 
			} 
		}

		/// <summary>
		/// Scans from the start, so of several equal resize delegates the one advised first is
		/// unadvised first.
		/// </summary>
		public void remove_resize(_IoSigIconManagerEvents_resizeEventHandler handler)
		{
			lock(this)
			{ 
				if (m_aEventSinkHelpers != null) 
				{ 
					int tmpCount = m_aEventSinkHelpers.Count;
					for(int i=0; i<tmpCount;i++)
					{ 
						_IoSigIconManagerEvents_SinkHelper iEventSinkHelper = (_IoSigIconManagerEvents_SinkHelper)m_aEventSinkHelpers[i]; 
						if ((iEventSinkHelper.m_resizeDelegate != null) && (iEventSinkHelper.m_resizeDelegate.Equals(handler)))
						{
							m_aEventSinkHelpers.RemoveAt(i); 
							m_ConnectionPoint.Unadvise(iEventSinkHelper.m_dwCookie); 
							if (tmpCount == 1) 
							{ 
								System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint); 
								this.m_ConnectionPoint = null; 
								m_aEventSinkHelpers = null; 
							} 
							break; 
						} 
					} 
				} 
			}
		}

		/// <summary>
		/// Subscribing mouseEnter before any other event triggers Init just as add_click would.
		/// </summary>
		public void add_mouseEnter(_IoSigIconManagerEvents_mouseEnterEventHandler handler)
		{ 
			lock (this) 
			{ 
				if (m_ConnectionPoint == null)  
				{ 
					Init(); 
				} 
				_IoSigIconManagerEvents_SinkHelper iEventSinkHelper = new _IoSigIconManagerEvents_SinkHelper(); 
				int tmpCookie = 0; 
				m_ConnectionPoint.Advise(iEventSinkHelper,out tmpCookie); 
				iEventSinkHelper.m_dwCookie = tmpCookie; 
				iEventSinkHelper.m_mouseEnterDelegate = handler; 
				m_aEventSinkHelpers.Add(iEventSinkHelper); 
			} 
		}

		/// <summary>
		/// Does nothing after teardown because the list is null then, even though m_ConnectionPoint
		/// is null too.
		/// </summary>
		public void remove_mouseEnter(_IoSigIconManagerEvents_mouseEnterEventHandler handler)
		{
			lock(this)
			{ 
				if (m_aEventSinkHelpers != null) 
				{ 
					int tmpCount = m_aEventSinkHelpers.Count;
					for(int i=0; i<tmpCount;i++)
					{ 
						_IoSigIconManagerEvents_SinkHelper iEventSinkHelper = (_IoSigIconManagerEvents_SinkHelper)m_aEventSinkHelpers[i]; 
						if ((iEventSinkHelper.m_mouseEnterDelegate != null) && (iEventSinkHelper.m_mouseEnterDelegate.Equals(handler)))
						{
							m_aEventSinkHelpers.RemoveAt(i); 
							m_ConnectionPoint.Unadvise(iEventSinkHelper.m_dwCookie); 
							if (tmpCount == 1) 
							{ 
								System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint); 
								this.m_ConnectionPoint = null; 
								m_aEventSinkHelpers = null; 
							} 
							break; 
						} 
					} 
				} 
			}
		}

		/// <summary>
		/// Stores the cookie before listing the helper, the same order every add_ keeps.
		/// </summary>
		public void add_mouseLeave(_IoSigIconManagerEvents_mouseLeaveEventHandler handler)
		{ 
			lock (this) 
			{ 
				if (m_ConnectionPoint == null)  
				{ 
					Init(); 
				} 
				_IoSigIconManagerEvents_SinkHelper iEventSinkHelper = new _IoSigIconManagerEvents_SinkHelper(); 
				int tmpCookie = 0; 
				m_ConnectionPoint.Advise(iEventSinkHelper,out tmpCookie); 
				iEventSinkHelper.m_dwCookie = tmpCookie; 
				iEventSinkHelper.m_mouseLeaveDelegate = handler; 
				m_aEventSinkHelpers.Add(iEventSinkHelper); 
			} 
		}

		/// <summary>
		/// Only a helper whose mouseLeave field holds an equal delegate is touched; helpers of
		/// every other kind are passed over.
		/// </summary>
		public void remove_mouseLeave(_IoSigIconManagerEvents_mouseLeaveEventHandler handler)
		{
			lock(this)
			{ 
				if (m_aEventSinkHelpers != null) 
				{ 
					int tmpCount = m_aEventSinkHelpers.Count;
					for(int i=0; i<tmpCount;i++)
					{ 
						_IoSigIconManagerEvents_SinkHelper iEventSinkHelper = (_IoSigIconManagerEvents_SinkHelper)m_aEventSinkHelpers[i]; 
						if ((iEventSinkHelper.m_mouseLeaveDelegate != null) && (iEventSinkHelper.m_mouseLeaveDelegate.Equals(handler)))
						{
							m_aEventSinkHelpers.RemoveAt(i); 
							m_ConnectionPoint.Unadvise(iEventSinkHelper.m_dwCookie); 
							if (tmpCount == 1) 
							{ 
								System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint); 
								this.m_ConnectionPoint = null; 
								m_aEventSinkHelpers = null; 
							} 
							break; 
						} 
					} 
				} 
			}
		}

		/// <summary>
		/// Each wheel handler gets a new helper and owns one connection on the shared point.
		/// </summary>
		public void add_mouseWheel(_IoSigIconManagerEvents_mouseWheelEventHandler handler)
		{ 
			lock (this) 
			{ 
				if (m_ConnectionPoint == null)  
				{ 
					Init(); 
				} 
				_IoSigIconManagerEvents_SinkHelper iEventSinkHelper = new _IoSigIconManagerEvents_SinkHelper(); 
				int tmpCookie = 0; 
				m_ConnectionPoint.Advise(iEventSinkHelper,out tmpCookie); 
				iEventSinkHelper.m_dwCookie = tmpCookie; 
				iEventSinkHelper.m_mouseWheelDelegate = handler; 
				m_aEventSinkHelpers.Add(iEventSinkHelper); 
			} 
		}

		/// <summary>
		/// Releases the point only if this wheel helper was the sole entry in the list, whatever
		/// kinds were subscribed before.
		/// </summary>
		public void remove_mouseWheel(_IoSigIconManagerEvents_mouseWheelEventHandler handler)
		{
			lock(this)
			{ 
				if (m_aEventSinkHelpers != null) 
				{ 
					int tmpCount = m_aEventSinkHelpers.Count;
					for(int i=0; i<tmpCount;i++)
					{ 
						_IoSigIconManagerEvents_SinkHelper iEventSinkHelper = (_IoSigIconManagerEvents_SinkHelper)m_aEventSinkHelpers[i]; 
						if ((iEventSinkHelper.m_mouseWheelDelegate != null) && (iEventSinkHelper.m_mouseWheelDelegate.Equals(handler)))
						{
							m_aEventSinkHelpers.RemoveAt(i); 
							m_ConnectionPoint.Unadvise(iEventSinkHelper.m_dwCookie); 
							if (tmpCount == 1) 
							{ 
								System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint); 
								this.m_ConnectionPoint = null; 
								m_aEventSinkHelpers = null; 
							} 
							break; 
						} 
					} 
				} 
			}
		}

		/// <summary>
		/// All sixteen add_ methods follow the same lock, Init, Advise, record, list sequence; this
		/// one writes the mouseUp field.
		/// </summary>
		public void add_mouseUp(_IoSigIconManagerEvents_mouseUpEventHandler handler)
		{ 
			lock (this) 
			{ 
				if (m_ConnectionPoint == null)  
				{ 
					Init(); 
				} 
				_IoSigIconManagerEvents_SinkHelper iEventSinkHelper = new _IoSigIconManagerEvents_SinkHelper(); 
				int tmpCookie = 0; 
				m_ConnectionPoint.Advise(iEventSinkHelper,out tmpCookie); 
				iEventSinkHelper.m_dwCookie = tmpCookie; 
				iEventSinkHelper.m_mouseUpDelegate = handler; 
				m_aEventSinkHelpers.Add(iEventSinkHelper); 
			} 
		}

		/// <summary>
		/// After this removes the only helper, m_ConnectionPoint and m_aEventSinkHelpers are both
		/// null, the same state as before the first add_.
		/// </summary>
		public void remove_mouseUp(_IoSigIconManagerEvents_mouseUpEventHandler handler)
		{
			lock(this)
			{ 
				if (m_aEventSinkHelpers != null) 
				{ 
					int tmpCount = m_aEventSinkHelpers.Count;
					for(int i=0; i<tmpCount;i++)
					{ 
						_IoSigIconManagerEvents_SinkHelper iEventSinkHelper = (_IoSigIconManagerEvents_SinkHelper)m_aEventSinkHelpers[i]; 
						if ((iEventSinkHelper.m_mouseUpDelegate != null) && (iEventSinkHelper.m_mouseUpDelegate.Equals(handler)))
						{
							m_aEventSinkHelpers.RemoveAt(i); 
							m_ConnectionPoint.Unadvise(iEventSinkHelper.m_dwCookie); 
							if (tmpCount == 1) 
							{ 
								System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint); 
								this.m_ConnectionPoint = null; 
								m_aEventSinkHelpers = null; 
							} 
							break; 
						} 
					} 
				} 
			}
		}


		/// <summary>
		/// Only stores the source; no COM call happens until the first add_. The cast throws
		/// InvalidCastException if the object does not implement IConnectionPointContainer.
		/// </summary>
		public _IoSigIconManagerEvents_EventProvider(object objSourceObject)
		{
			m_ConnectionPointContainer = (IConnectionPointContainer)objSourceObject;
		}


		/// <summary>
		/// Invokes through reflection the non-public instance method named Finalize that resolves
		/// on this type, then suppresses finalization so the garbage collector does not run it
		/// again.
		/// </summary>
		public void Dispose()
		{
			typeof(_IoSigIconManagerEvents_EventProvider)
				.GetMethod("Finalize", System.Reflection.BindingFlags.Instance | System.Reflection.BindingFlags.NonPublic)
				.Invoke(this, null);

			// Comes after the Finalize call, so that cleanup runs here once rather than a second
			// time at collection.
			System.GC.SuppressFinalize(this);
		} 
	} 
	#endregion 
	
}
