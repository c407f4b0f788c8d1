/*
 * Keeps COM connection-point subscriptions for one outgoing event interface so that .NET delegates
 * can be attached to and detached from each event separately. Each add_ method finds the
 * connection point on first use, creates a new sink helper, advises it to get a cookie, stores the
 * delegate and cookie on that helper and appends it to a shared list. Each remove_ method scans
 * the list for the first helper whose field for that event equals the given delegate, unadvises
 * its cookie and drops it. Removing the last helper of any kind releases the connection point and
 * clears the list, so the next add starts again through Init. Every add and remove holds a monitor
 * on the provider instance.
 */
using System;
using System.Runtime.InteropServices;
using System.Runtime.InteropServices.ComTypes;
// *************************************
namespace EvviZa
{
   internal sealed partial class _CustomConditionsGroupEvents_EventProvider:_CustomConditionsGroupEvents_Event,IDisposable
   {
      /// <summary>
      /// Set once in the constructor. Init asks it for the connection point each time the provider
      /// goes from no subscriptions to one.
      /// </summary>
      private IConnectionPointContainer m_ConnectionPointContainer;
      /// <summary>
      /// Holds one sink helper per active subscription, for any event kind, in the order they were
      /// added. It is null before the first add and again after the last remove.
      /// </summary>
      private System.Collections.ArrayList m_aEventSinkHelpers;
      /// <summary>
      /// Null means there is no connection yet, or none any more. Every add_ method tests it to
      /// decide whether Init must run, and the remove_ methods set it back to null once they have
      /// released it.
      /// </summary>
      private IConnectionPoint m_ConnectionPoint;
      /// <summary>
      /// The cast throws InvalidCastException here if the object does not implement
      /// IConnectionPointContainer, so a wrong container fails at construction rather than on the
      /// first subscription.
      /// </summary>
      public _CustomConditionsGroupEvents_EventProvider(Object container)
      {
         m_ConnectionPointContainer=
            (IConnectionPointContainer)container;
      }
      /// <summary>
      /// Called only from the add_ methods, with the monitor held, and only while m_ConnectionPoint
      /// is null. It finishes by replacing the helper list with an empty one.
      /// </summary>
      private void Init()
      {
         IConnectionPoint cp=null;
         // These 16 bytes form the interface identifier of the outgoing event interface, and
         // FindConnectionPoint selects the connection point by this value.
         Guid referenceToGuid=new Guid(
            new Byte[]
            {
     62,150,228,071,
     214,217,010,072,
     138,046,158,098,
     180,031,019,110,
            });
         // The ComTypes declaration turns a failing HRESULT into an exception, for example when
         // the container has no matching connection point. That exception leaves the add_ method
         // after its finally block has released the lock.
         m_ConnectionPointContainer.FindConnectionPoint(ref referenceToGuid,out cp);
         // Storing the result marks the provider as connected. The list is created only after the
         // lookup succeeds, so a failed lookup leaves both fields as they were, and the next add_
         // call tries again.
         m_ConnectionPoint=(IConnectionPoint)cp;
         // If the Advise call that follows Init throws, this list stays non-null but empty while
         // m_ConnectionPoint is set.
         m_aEventSinkHelpers=new System.Collections.ArrayList();
      }
      /// <summary>
      /// Event member :: click
      /// </summary>
      // *************************************
      public void add_click(_CustomConditionsGroupEvents_clickEventHandler d)
      {
         // Locking on the provider itself makes the null check, Init, Advise and the list insert
         // one step with respect to every other add_ and remove_ call on this instance.
         System.Threading.Monitor.Enter(this);
         try 
         {
           // True on the first subscription, and again after a remove_ call took away the last
           // helper and nulled this field.
           if(null==m_ConnectionPoint)
           {
              Init();
           }
           // Each subscription gets its own helper and its own Advise. Adding the same delegate
           // twice therefore creates two list entries with two different cookies, and each one
           // needs its own remove call.
           _CustomConditionsGroupEvents_SinkHelper  sinkHelper=new _CustomConditionsGroupEvents_SinkHelper();
           int cookie=0;
           // Advise hands the helper to the component and returns the cookie that Unadvise needs
           // later. If Advise throws, the helper is never stored and the finally block still
           // releases the lock.
           m_ConnectionPoint.Advise(sinkHelper, out cookie);
           // The cookie is kept on the helper because the remove_ methods find a subscription by
           // its delegate, then read the cookie back from the matched helper.
           sinkHelper.m_dwCookie=cookie;
           // Only this event's field is set, and the helper's other delegate fields stay null. The
           // remove_ methods for the other events rely on that null to skip this helper.
           sinkHelper.m_clickDelegate=d;
           m_aEventSinkHelpers.Add(sinkHelper);
         }
         finally
         {
            // Runs whether or not Init or Advise threw, so an exception never leaves the monitor
            // held.
            System.Threading.Monitor.Exit(this);
         }
      }
      // *************************************
      public void remove_click
      (
         _CustomConditionsGroupEvents_clickEventHandler d
      )
      {
         // Uses the same lock as the add_ methods, so a removal never sees a helper that is only
         // partly added.
         System.Threading.Monitor.Enter(this);
         try 
         {
            // The list is null when nothing was ever added, or after the last subscription was
            // removed, and the call then does nothing.
            if(null!=m_aEventSinkHelpers)
            {
               // n counts helpers of every event kind, not only click helpers. It is read once,
               // and that is enough because the loop stops right after its single removal.
               int n=m_aEventSinkHelpers.Count;
               int i=0;
               if(0<n)
               {
                  // The scan starts at index 0, so when a delegate was added more than once, its
                  // earliest subscription is the one removed.
                  do
                  {
                     _CustomConditionsGroupEvents_SinkHelper  sinkHelper=(_CustomConditionsGroupEvents_SinkHelper)m_aEventSinkHelpers[i];
                     // Delegate Equals compares target and method, so a new delegate built from
                     // the same instance method matches the stored one. A null argument never
                     // matches.
                     if(null!=sinkHelper.m_clickDelegate&&true==sinkHelper.m_clickDelegate.Equals(d))
                     {
                        // Index i is still valid here because nothing was removed earlier in this
                        // scan.
                        m_aEventSinkHelpers.RemoveAt(i);
                        m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                        // n is the count before the removal, so n>1 means other subscriptions
                        // remain. For example, with helpers [click A, paint B], removing A starts
                        // with n=2, so the loop breaks and B keeps the connection point.
                        if(n>1)
                        {
                           break;
                        }
                        // Reached only when the removed helper was the only one left of any kind
                        // (n was 1). The connection point is released and both fields are nulled,
                        // so the next add_ call runs Init again.
                        Marshal.ReleaseComObject(m_ConnectionPoint);
                        m_ConnectionPoint=null;
                        m_aEventSinkHelpers=null;
                        break;
                     }
                     // If no helper matches, i reaches n and the loop ends with the list and the
                     // connection unchanged.
                     i=i+1;
                  }
                  while(i<n);
               }
            }
         }
         finally
         {
            System.Threading.Monitor.Exit(this);
         }
      }
      /// <summary>
      /// Event member :: help
      /// </summary>
      // *************************************
      public void add_help(_CustomConditionsGroupEvents_helpEventHandler d)
      {
         System.Threading.Monitor.Enter(this);
         try 
         {
           // After an earlier remove_ call released the connection point, this test sends the help
           // subscription back through Init to look it up again.
           if(null==m_ConnectionPoint)
           {
              Init();
           }
           _CustomConditionsGroupEvents_SinkHelper  sinkHelper=new _CustomConditionsGroupEvents_SinkHelper();
           int cookie=0;
           m_ConnectionPoint.Advise(sinkHelper, out cookie);
           sinkHelper.m_dwCookie=cookie;
           // The help delegate goes into its own field, so this subscription can be found only by
           // remove_help, even though it shares the list with every other kind.
           sinkHelper.m_helpDelegate=d;
           m_aEventSinkHelpers.Add(sinkHelper);
         }
         finally
         {
            System.Threading.Monitor.Exit(this);
         }
      }
      // *************************************
      public void remove_help
      (
         _CustomConditionsGroupEvents_helpEventHandler d
      )
      {
         System.Threading.Monitor.Enter(this);
         try 
         {
            // A null list makes this a no-op, so calling remove_help more often than add_help is
            // harmless.
            if(null!=m_aEventSinkHelpers)
            {
               int n=m_aEventSinkHelpers.Count;
               int i=0;
               if(0<n)
               {
                  do
                  {
                     _CustomConditionsGroupEvents_SinkHelper  sinkHelper=(_CustomConditionsGroupEvents_SinkHelper)m_aEventSinkHelpers[i];
                     // For example, if H was added twice, the list is [H, H] and n=2. Index 0
                     // matches, is removed and unadvised, and the loop breaks with the second copy
                     // still connected.
                     if(null!=sinkHelper.m_helpDelegate&&true==sinkHelper.m_helpDelegate.Equals(d))
                     {
                        m_aEventSinkHelpers.RemoveAt(i);
                        m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                        if(n>1)
                        {
                           break;
                        }
                        Marshal.ReleaseComObject(m_ConnectionPoint);
                        m_ConnectionPoint=null;
                        m_aEventSinkHelpers=null;
                        break;
                     }
                     i=i+1;
                  }
                  while(i<n);
               }
            }
         }
         finally
         {
            System.Threading.Monitor.Exit(this);
         }
      }
      /// <summary>
      /// Event member :: move
      /// </summary>
      // *************************************
      public void add_move(_CustomConditionsGroupEvents_moveEventHandler d)
      {
         System.Threading.Monitor.Enter(this);
         try 
         {
           if(null==m_ConnectionPoint)
           {
              // If Init throws here, m_ConnectionPoint stays null and no helper is created, so the
              // provider remains unconnected.
              Init();
           }
           _CustomConditionsGroupEvents_SinkHelper  sinkHelper=new _CustomConditionsGroupEvents_SinkHelper();
           int cookie=0;
           m_ConnectionPoint.Advise(sinkHelper, out cookie);
           sinkHelper.m_dwCookie=cookie;
           // The helper's move field is the only one set, so its other fields stay null.
           sinkHelper.m_moveDelegate=d;
           m_aEventSinkHelpers.Add(sinkHelper);
         }
         finally
         {
            System.Threading.Monitor.Exit(this);
         }
      }
      // *************************************
      public void remove_move
      (
         _CustomConditionsGroupEvents_moveEventHandler d
      )
      {
         System.Threading.Monitor.Enter(this);
         try 
         {
            if(null!=m_aEventSinkHelpers)
            {
               int n=m_aEventSinkHelpers.Count;
               int i=0;
               if(0<n)
               {
                  do
                  {
                     _CustomConditionsGroupEvents_SinkHelper  sinkHelper=(_CustomConditionsGroupEvents_SinkHelper)m_aEventSinkHelpers[i];
                     // For a list [click C, move M] with d equal to M, index 0 is skipped because
                     // its move field is null. Index 1 then matches and is removed, and since n=2
                     // the connection point stays for C.
                     if(null!=sinkHelper.m_moveDelegate&&true==sinkHelper.m_moveDelegate.Equals(d))
                     {
                        m_aEventSinkHelpers.RemoveAt(i);
                        m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                        if(n>1)
                        {
                           break;
                        }
                        Marshal.ReleaseComObject(m_ConnectionPoint);
                        m_ConnectionPoint=null;
                        m_aEventSinkHelpers=null;
                        break;
                     }
                     i=i+1;
                  }
                  while(i<n);
               }
            }
         }
         finally
         {
            System.Threading.Monitor.Exit(this);
         }
      }
      /// <summary>
      /// Event member :: keyUp
      /// </summary>
      // *************************************
      public void add_keyUp(_CustomConditionsGroupEvents_keyUpEventHandler d)
      {
         System.Threading.Monitor.Enter(this);
         try 
         {
           if(null==m_ConnectionPoint)
           {
              Init();
           }
           _CustomConditionsGroupEvents_SinkHelper  sinkHelper=new _CustomConditionsGroupEvents_SinkHelper();
           int cookie=0;
           m_ConnectionPoint.Advise(sinkHelper, out cookie);
           sinkHelper.m_dwCookie=cookie;
           // A helper carries exactly one delegate, so keyUp and any other event subscribed by the
           // same caller get separate helpers and separate cookies.
           sinkHelper.m_keyUpDelegate=d;
           m_aEventSinkHelpers.Add(sinkHelper);
         }
         finally
         {
            System.Threading.Monitor.Exit(this);
         }
      }
      // *************************************
      public void remove_keyUp
      (
         _CustomConditionsGroupEvents_keyUpEventHandler d
      )
      {
         System.Threading.Monitor.Enter(this);
         try 
         {
            if(null!=m_aEventSinkHelpers)
            {
               int n=m_aEventSinkHelpers.Count;
               int i=0;
               if(0<n)
               {
                  do
                  {
                     _CustomConditionsGroupEvents_SinkHelper  sinkHelper=(_CustomConditionsGroupEvents_SinkHelper)m_aEventSinkHelpers[i];
                     // A handler attached through any other add_ method sits in another field, so
                     // this check never finds it and the call leaves it connected.
                     if(null!=sinkHelper.m_keyUpDelegate&&true==sinkHelper.m_keyUpDelegate.Equals(d))
                     {
                        m_aEventSinkHelpers.RemoveAt(i);
                        m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                        if(n>1)
                        {
                           break;
                        }
                        // The release happens only when this keyUp helper was the last
                        // subscription of any event kind. Remaining subscriptions to other events
                        // keep the connection alive.
                        Marshal.ReleaseComObject(m_ConnectionPoint);
                        m_ConnectionPoint=null;
                        m_aEventSinkHelpers=null;
                        break;
                     }
                     i=i+1;
                  }
                  while(i<n);
               }
            }
         }
         finally
         {
            System.Threading.Monitor.Exit(this);
         }
      }
      /// <summary>
      /// Event member :: paint
      /// </summary>
      // *************************************
      public void add_paint(_CustomConditionsGroupEvents_paintEventHandler d)
      {
         System.Threading.Monitor.Enter(this);
         try 
         {
           if(null==m_ConnectionPoint)
           {
              Init();
           }
           _CustomConditionsGroupEvents_SinkHelper  sinkHelper=new _CustomConditionsGroupEvents_SinkHelper();
           // The cookie starts at 0 and is overwritten through Advise's out parameter before it is
           // stored.
           int cookie=0;
           m_ConnectionPoint.Advise(sinkHelper, out cookie);
           sinkHelper.m_dwCookie=cookie;
           sinkHelper.m_paintDelegate=d;
           m_aEventSinkHelpers.Add(sinkHelper);
         }
         finally
         {
            System.Threading.Monitor.Exit(this);
         }
      }
      // *************************************
      public void remove_paint
      (
         _CustomConditionsGroupEvents_paintEventHandler d
      )
      {
         System.Threading.Monitor.Enter(this);
         try 
         {
            if(null!=m_aEventSinkHelpers)
            {
               int n=m_aEventSinkHelpers.Count;
               int i=0;
               if(0<n)
               {
                  do
                  {
                     _CustomConditionsGroupEvents_SinkHelper  sinkHelper=(_CustomConditionsGroupEvents_SinkHelper)m_aEventSinkHelpers[i];
                     if(null!=sinkHelper.m_paintDelegate&&true==sinkHelper.m_paintDelegate.Equals(d))
                     {
                        m_aEventSinkHelpers.RemoveAt(i);
                        // Unadvise uses the cookie recorded by add_paint for this exact helper, so
                        // only this paint subscription is disconnected.
                        m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                        if(n>1)
                        {
                           break;
                        }
                        Marshal.ReleaseComObject(m_ConnectionPoint);
                        m_ConnectionPoint=null;
                        m_aEventSinkHelpers=null;
                        break;
                     }
                     i=i+1;
                  }
                  while(i<n);
               }
            }
         }
         finally
         {
            System.Threading.Monitor.Exit(this);
         }
      }
      /// <summary>
      /// Event member :: keyDown
      /// </summary>
      // *************************************
      public void add_keyDown(_CustomConditionsGroupEvents_keyDownEventHandler d)
      {
         System.Threading.Monitor.Enter(this);
         try 
         {
           if(null==m_ConnectionPoint)
           {
              Init();
           }
           _CustomConditionsGroupEvents_SinkHelper  sinkHelper=new _CustomConditionsGroupEvents_SinkHelper();
           int cookie=0;
           m_ConnectionPoint.Advise(sinkHelper, out cookie);
           sinkHelper.m_dwCookie=cookie;
           // The delegate is stored after Advise has returned, and both happen under the lock, so
           // no remove_keyDown call can see this helper without its delegate.
           sinkHelper.m_keyDownDelegate=d;
           m_aEventSinkHelpers.Add(sinkHelper);
         }
         finally
         {
            System.Threading.Monitor.Exit(this);
         }
      }
      // *************************************
      public void remove_keyDown
      (
         _CustomConditionsGroupEvents_keyDownEventHandler d
      )
      {
         System.Threading.Monitor.Enter(this);
         try 
         {
            if(null!=m_aEventSinkHelpers)
            {
               int n=m_aEventSinkHelpers.Count;
               int i=0;
               if(0<n)
               {
                  do
                  {
                     _CustomConditionsGroupEvents_SinkHelper  sinkHelper=(_CustomConditionsGroupEvents_SinkHelper)m_aEventSinkHelpers[i];
                     if(null!=sinkHelper.m_keyDownDelegate&&true==sinkHelper.m_keyDownDelegate.Equals(d))
                     {
                        m_aEventSinkHelpers.RemoveAt(i);
                        m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                        // For example, with three helpers where the middle one matches, n=3.
                        // RemoveAt(1) leaves two, and the loop breaks without touching the
                        // connection point.
                        if(n>1)
                        {
                           break;
                        }
                        Marshal.ReleaseComObject(m_ConnectionPoint);
                        m_ConnectionPoint=null;
                        m_aEventSinkHelpers=null;
                        break;
                     }
                     i=i+1;
                  }
                  while(i<n);
               }
            }
         }
         finally
         {
            System.Threading.Monitor.Exit(this);
         }
      }
      /// <summary>
      /// Event member :: doubleClick
      /// </summary>
      // *************************************
      public void add_doubleClick(_CustomConditionsGroupEvents_doubleClickEventHandler d)
      {
         System.Threading.Monitor.Enter(this);
         try 
         {
           if(null==m_ConnectionPoint)
           {
              Init();
           }
           // A new helper is created on every call, even when earlier helpers exist, so
           // doubleClick subscriptions are never merged.
           _CustomConditionsGroupEvents_SinkHelper  sinkHelper=new _CustomConditionsGroupEvents_SinkHelper();
           int cookie=0;
           m_ConnectionPoint.Advise(sinkHelper, out cookie);
           sinkHelper.m_dwCookie=cookie;
           sinkHelper.m_doubleClickDelegate=d;
           m_aEventSinkHelpers.Add(sinkHelper);
         }
         finally
         {
            System.Threading.Monitor.Exit(this);
         }
      }
      // *************************************
      public void remove_doubleClick
      (
         _CustomConditionsGroupEvents_doubleClickEventHandler d
      )
      {
         System.Threading.Monitor.Enter(this);
         try 
         {
            if(null!=m_aEventSinkHelpers)
            {
               int n=m_aEventSinkHelpers.Count;
               int i=0;
               if(0<n)
               {
                  do
                  {
                     _CustomConditionsGroupEvents_SinkHelper  sinkHelper=(_CustomConditionsGroupEvents_SinkHelper)m_aEventSinkHelpers[i];
                     if(null!=sinkHelper.m_doubleClickDelegate&&true==sinkHelper.m_doubleClickDelegate.Equals(d))
                     {
                        m_aEventSinkHelpers.RemoveAt(i);
                        m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                        if(n>1)
                        {
                           break;
                        }
                        // ReleaseComObject decrements the runtime callable wrapper's reference
                        // count. The field is nulled right after, so later calls go through Init
                        // rather than using the released wrapper.
                        Marshal.ReleaseComObject(m_ConnectionPoint);
                        m_ConnectionPoint=null;
                        m_aEventSinkHelpers=null;
                        break;
                     }
                     i=i+1;
                  }
                  while(i<n);
               }
            }
         }
         finally
         {
            System.Threading.Monitor.Exit(this);
         }
      }
      /// <summary>
      /// Event member :: RequestResize
      /// </summary>
      // *************************************
      public void add_RequestResize(_CustomConditionsGroupEvents_RequestResizeEventHandler d)
      {
         System.Threading.Monitor.Enter(this);
         try 
         {
           // Also true right after construction, because the constructor stores only the
           // container.
           if(null==m_ConnectionPoint)
           {
              Init();
           }
           _CustomConditionsGroupEvents_SinkHelper  sinkHelper=new _CustomConditionsGroupEvents_SinkHelper();
           int cookie=0;
           m_ConnectionPoint.Advise(sinkHelper, out cookie);
           sinkHelper.m_dwCookie=cookie;
           sinkHelper.m_RequestResizeDelegate=d;
           m_aEventSinkHelpers.Add(sinkHelper);
         }
         finally
         {
            System.Threading.Monitor.Exit(this);
         }
      }
      // *************************************
      public void remove_RequestResize
      (
         _CustomConditionsGroupEvents_RequestResizeEventHandler d
      )
      {
         System.Threading.Monitor.Enter(this);
         try 
         {
            if(null!=m_aEventSinkHelpers)
            {
               int n=m_aEventSinkHelpers.Count;
               int i=0;
               // This guard keeps the do-while from reading index 0 of an empty list. That empty
               // list is the one Init leaves when the Advise right after it throws.
               if(0<n)
               {
                  do
                  {
                     _CustomConditionsGroupEvents_SinkHelper  sinkHelper=(_CustomConditionsGroupEvents_SinkHelper)m_aEventSinkHelpers[i];
                     if(null!=sinkHelper.m_RequestResizeDelegate&&true==sinkHelper.m_RequestResizeDelegate.Equals(d))
                     {
                        m_aEventSinkHelpers.RemoveAt(i);
                        m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                        // Only the list count decides whether the connection point is kept.
                        // RequestResize subscriptions get no special treatment here.
                        if(n>1)
                        {
                           break;
                        }
                        Marshal.ReleaseComObject(m_ConnectionPoint);
                        m_ConnectionPoint=null;
                        m_aEventSinkHelpers=null;
                        break;
                     }
                     i=i+1;
                  }
                  while(i<n);
               }
            }
         }
         finally
         {
            System.Threading.Monitor.Exit(this);
         }
      }
      /// <summary>
      /// Event member :: layout
      /// </summary>
      // *************************************
      public void add_layout(_CustomConditionsGroupEvents_layoutEventHandler d)
      {
         System.Threading.Monitor.Enter(this);
         try 
         {
           if(null==m_ConnectionPoint)
           {
              Init();
           }
           _CustomConditionsGroupEvents_SinkHelper  sinkHelper=new _CustomConditionsGroupEvents_SinkHelper();
           int cookie=0;
           // Each Advise registers a separate sink with the component, so several layout
           // subscriptions each hold their own cookie.
           m_ConnectionPoint.Advise(sinkHelper, out cookie);
           sinkHelper.m_dwCookie=cookie;
           sinkHelper.m_layoutDelegate=d;
           m_aEventSinkHelpers.Add(sinkHelper);
         }
         finally
         {
            System.Threading.Monitor.Exit(this);
         }
      }
      // *************************************
      public void remove_layout
      (
         _CustomConditionsGroupEvents_layoutEventHandler d
      )
      {
         System.Threading.Monitor.Enter(this);
         try 
         {
            if(null!=m_aEventSinkHelpers)
            {
               int n=m_aEventSinkHelpers.Count;
               int i=0;
               if(0<n)
               {
                  do
                  {
                     _CustomConditionsGroupEvents_SinkHelper  sinkHelper=(_CustomConditionsGroupEvents_SinkHelper)m_aEventSinkHelpers[i];
                     // The null check comes first so that Equals is never called on an unset field
                     // of a helper that belongs to another event.
                     if(null!=sinkHelper.m_layoutDelegate&&true==sinkHelper.m_layoutDelegate.Equals(d))
                     {
                        m_aEventSinkHelpers.RemoveAt(i);
                        m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                        if(n>1)
                        {
                           break;
                        }
                        Marshal.ReleaseComObject(m_ConnectionPoint);
                        m_ConnectionPoint=null;
                        // Nulling the list as well keeps both fields in step: the next add_ call
                        // finds m_ConnectionPoint null and Init builds a fresh list.
                        m_aEventSinkHelpers=null;
                        break;
                     }
                     i=i+1;
                  }
                  while(i<n);
               }
            }
         }
         finally
         {
            System.Threading.Monitor.Exit(this);
         }
      }
      /// <summary>
      /// Event member :: RequestUpdate
      /// </summary>
      // *************************************
      public void add_RequestUpdate(_CustomConditionsGroupEvents_RequestUpdateEventHandler d)
      {
         System.Threading.Monitor.Enter(this);
         try 
         {
           if(null==m_ConnectionPoint)
           {
              Init();
           }
           _CustomConditionsGroupEvents_SinkHelper  sinkHelper=new _CustomConditionsGroupEvents_SinkHelper();
           int cookie=0;
           m_ConnectionPoint.Advise(sinkHelper, out cookie);
           sinkHelper.m_dwCookie=cookie;
           // Storing the delegate in the RequestUpdate field is what lets remove_RequestUpdate
           // find this helper later.
           sinkHelper.m_RequestUpdateDelegate=d;
           m_aEventSinkHelpers.Add(sinkHelper);
         }
         finally
         {
            System.Threading.Monitor.Exit(this);
         }
      }
      // *************************************
      public void remove_RequestUpdate
      (
         _CustomConditionsGroupEvents_RequestUpdateEventHandler d
      )
      {
         System.Threading.Monitor.Enter(this);
         try 
         {
            if(null!=m_aEventSinkHelpers)
            {
               int n=m_aEventSinkHelpers.Count;
               int i=0;
               if(0<n)
               {
                  do
                  {
                     _CustomConditionsGroupEvents_SinkHelper  sinkHelper=(_CustomConditionsGroupEvents_SinkHelper)m_aEventSinkHelpers[i];
                     // Matching uses equality, not reference identity, so a caller may pass an
                     // equivalent new delegate rather than the original instance.
                     if(null!=sinkHelper.m_RequestUpdateDelegate&&true==sinkHelper.m_RequestUpdateDelegate.Equals(d))
                     {
                        m_aEventSinkHelpers.RemoveAt(i);
                        m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                        if(n>1)
                        {
                           break;
                        }
                        Marshal.ReleaseComObject(m_ConnectionPoint);
                        m_ConnectionPoint=null;
                        m_aEventSinkHelpers=null;
                        break;
                     }
                     i=i+1;
                  }
                  while(i<n);
               }
            }
         }
         finally
         {
            System.Threading.Monitor.Exit(this);
         }
      }
      /// <summary>
      /// Event member :: mouseDown
      /// </summary>
      // *************************************
      public void add_mouseDown(_CustomConditionsGroupEvents_mouseDownEventHandler d)
      {
         System.Threading.Monitor.Enter(this);
         try 
         {
           if(null==m_ConnectionPoint)
           {
              // The first mouseDown subscription can also be the first subscription of any kind,
              // and then it pays for the connection-point lookup.
              Init();
           }
           _CustomConditionsGroupEvents_SinkHelper  sinkHelper=new _CustomConditionsGroupEvents_SinkHelper();
           int cookie=0;
           m_ConnectionPoint.Advise(sinkHelper, out cookie);
           sinkHelper.m_dwCookie=cookie;
           sinkHelper.m_mouseDownDelegate=d;
           m_aEventSinkHelpers.Add(sinkHelper);
         }
         finally
         {
            System.Threading.Monitor.Exit(this);
         }
      }
      // *************************************
      public void remove_mouseDown
      (
         _CustomConditionsGroupEvents_mouseDownEventHandler d
      )
      {
         System.Threading.Monitor.Enter(this);
         try 
         {
            if(null!=m_aEventSinkHelpers)
            {
               int n=m_aEventSinkHelpers.Count;
               int i=0;
               if(0<n)
               {
                  do
                  {
                     _CustomConditionsGroupEvents_SinkHelper  sinkHelper=(_CustomConditionsGroupEvents_SinkHelper)m_aEventSinkHelpers[i];
                     if(null!=sinkHelper.m_mouseDownDelegate&&true==sinkHelper.m_mouseDownDelegate.Equals(d))
                     {
                        m_aEventSinkHelpers.RemoveAt(i);
                        m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                        // When other helpers remain, the method returns here with the connection
                        // point still held, even if none of the remaining helpers are for
                        // mouseDown.
                        if(n>1)
                        {
                           break;
                        }
                        Marshal.ReleaseComObject(m_ConnectionPoint);
                        m_ConnectionPoint=null;
                        m_aEventSinkHelpers=null;
                        break;
                     }
                     i=i+1;
                  }
                  while(i<n);
               }
            }
         }
         finally
         {
            System.Threading.Monitor.Exit(this);
         }
      }
      /// <summary>
      /// Event member :: mouseMove
      /// </summary>
      // *************************************
      public void add_mouseMove(_CustomConditionsGroupEvents_mouseMoveEventHandler d)
      {
         System.Threading.Monitor.Enter(this);
         try 
         {
           if(null==m_ConnectionPoint)
           {
              Init();
           }
           _CustomConditionsGroupEvents_SinkHelper  sinkHelper=new _CustomConditionsGroupEvents_SinkHelper();
           int cookie=0;
           m_ConnectionPoint.Advise(sinkHelper, out cookie);
           sinkHelper.m_dwCookie=cookie;
           // Only one field is filled, so this helper can never match in remove_mouseDown or any
           // other remove_ method except remove_mouseMove.
           sinkHelper.m_mouseMoveDelegate=d;
           m_aEventSinkHelpers.Add(sinkHelper);
         }
         finally
         {
            System.Threading.Monitor.Exit(this);
         }
      }
      // *************************************
      public void remove_mouseMove
      (
         _CustomConditionsGroupEvents_mouseMoveEventHandler d
      )
      {
         System.Threading.Monitor.Enter(this);
         try 
         {
            if(null!=m_aEventSinkHelpers)
            {
               int n=m_aEventSinkHelpers.Count;
               int i=0;
               if(0<n)
               {
                  do
                  {
                     _CustomConditionsGroupEvents_SinkHelper  sinkHelper=(_CustomConditionsGroupEvents_SinkHelper)m_aEventSinkHelpers[i];
                     // Only the first equal mouseMove delegate is removed on each call. Removing
                     // duplicates needs one call per copy.
                     if(null!=sinkHelper.m_mouseMoveDelegate&&true==sinkHelper.m_mouseMoveDelegate.Equals(d))
                     {
                        m_aEventSinkHelpers.RemoveAt(i);
                        m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                        if(n>1)
                        {
                           break;
                        }
                        Marshal.ReleaseComObject(m_ConnectionPoint);
                        m_ConnectionPoint=null;
                        m_aEventSinkHelpers=null;
                        break;
                     }
                     i=i+1;
                  }
                  while(i<n);
               }
            }
         }
         finally
         {
            System.Threading.Monitor.Exit(this);
         }
      }
      /// <summary>
      /// Event member :: keyPress
      /// </summary>
      // *************************************
      public void add_keyPress(_CustomConditionsGroupEvents_keyPressEventHandler d)
      {
         System.Threading.Monitor.Enter(this);
         try 
         {
           if(null==m_ConnectionPoint)
           {
              Init();
           }
           _CustomConditionsGroupEvents_SinkHelper  sinkHelper=new _CustomConditionsGroupEvents_SinkHelper();
           int cookie=0;
           m_ConnectionPoint.Advise(sinkHelper, out cookie);
           sinkHelper.m_dwCookie=cookie;
           // The helper is appended at the end of the list, after any earlier subscriptions.
           sinkHelper.m_keyPressDelegate=d;
           m_aEventSinkHelpers.Add(sinkHelper);
         }
         finally
         {
            System.Threading.Monitor.Exit(this);
         }
      }
      // *************************************
      public void remove_keyPress
      (
         _CustomConditionsGroupEvents_keyPressEventHandler d
      )
      {
         System.Threading.Monitor.Enter(this);
         try 
         {
            if(null!=m_aEventSinkHelpers)
            {
               int n=m_aEventSinkHelpers.Count;
               int i=0;
               if(0<n)
               {
                  do
                  {
                     _CustomConditionsGroupEvents_SinkHelper  sinkHelper=(_CustomConditionsGroupEvents_SinkHelper)m_aEventSinkHelpers[i];
                     // A keyPress delegate that was never added, or was already removed, matches
                     // nothing, and the list, the cookies and the connection point stay as they
                     // are.
                     if(null!=sinkHelper.m_keyPressDelegate&&true==sinkHelper.m_keyPressDelegate.Equals(d))
                     {
                        m_aEventSinkHelpers.RemoveAt(i);
                        m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                        if(n>1)
                        {
                           break;
                        }
                        Marshal.ReleaseComObject(m_ConnectionPoint);
                        m_ConnectionPoint=null;
                        m_aEventSinkHelpers=null;
                        break;
                     }
                     i=i+1;
                  }
                  while(i<n);
               }
            }
         }
         finally
         {
            System.Threading.Monitor.Exit(this);
         }
      }
      /// <summary>
      /// Event member :: resize
      /// </summary>
      // *************************************
      public void add_resize(_CustomConditionsGroupEvents_resizeEventHandler d)
      {
         System.Threading.Monitor.Enter(this);
         try 
         {
           if(null==m_ConnectionPoint)
           {
              // Init runs under the lock taken at the top of this method, so two concurrent first
              // subscriptions cannot both look up the connection point.
              Init();
           }
           _CustomConditionsGroupEvents_SinkHelper  sinkHelper=new _CustomConditionsGroupEvents_SinkHelper();
           int cookie=0;
           m_ConnectionPoint.Advise(sinkHelper, out cookie);
           sinkHelper.m_dwCookie=cookie;
           sinkHelper.m_resizeDelegate=d;
           m_aEventSinkHelpers.Add(sinkHelper);
         }
         finally
         {
            System.Threading.Monitor.Exit(this);
         }
      }
      // *************************************
      public void remove_resize
      (
         _CustomConditionsGroupEvents_resizeEventHandler d
      )
      {
         System.Threading.Monitor.Enter(this);
         try 
         {
            if(null!=m_aEventSinkHelpers)
            {
               int n=m_aEventSinkHelpers.Count;
               int i=0;
               if(0<n)
               {
                  do
                  {
                     _CustomConditionsGroupEvents_SinkHelper  sinkHelper=(_CustomConditionsGroupEvents_SinkHelper)m_aEventSinkHelpers[i];
                     // The index of this helper shifts as earlier helpers are removed, which is
                     // why removal finds it by delegate rather than by a stored position.
                     if(null!=sinkHelper.m_resizeDelegate&&true==sinkHelper.m_resizeDelegate.Equals(d))
                     {
                        m_aEventSinkHelpers.RemoveAt(i);
                        m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                        if(n>1)
                        {
                           break;
                        }
                        Marshal.ReleaseComObject(m_ConnectionPoint);
                        m_ConnectionPoint=null;
                        m_aEventSinkHelpers=null;
                        break;
                     }
                     i=i+1;
                  }
                  while(i<n);
               }
            }
         }
         finally
         {
            System.Threading.Monitor.Exit(this);
         }
      }
      /// <summary>
      /// Event member :: mouseEnter
      /// </summary>
      // *************************************
      public void add_mouseEnter(_CustomConditionsGroupEvents_mouseEnterEventHandler d)
      {
         System.Threading.Monitor.Enter(this);
         try 
         {
           if(null==m_ConnectionPoint)
           {
              Init();
           }
           _CustomConditionsGroupEvents_SinkHelper  sinkHelper=new _CustomConditionsGroupEvents_SinkHelper();
           int cookie=0;
           m_ConnectionPoint.Advise(sinkHelper, out cookie);
           sinkHelper.m_dwCookie=cookie;
           // The delegate reference is stored as given, with no copy or wrapping, and
           // remove_mouseEnter later compares against this stored value.
           sinkHelper.m_mouseEnterDelegate=d;
           m_aEventSinkHelpers.Add(sinkHelper);
         }
         finally
         {
            System.Threading.Monitor.Exit(this);
         }
      }
      // *************************************
      public void remove_mouseEnter
      (
         _CustomConditionsGroupEvents_mouseEnterEventHandler d
      )
      {
         System.Threading.Monitor.Enter(this);
         try 
         {
            if(null!=m_aEventSinkHelpers)
            {
               int n=m_aEventSinkHelpers.Count;
               int i=0;
               if(0<n)
               {
                  do
                  {
                     _CustomConditionsGroupEvents_SinkHelper  sinkHelper=(_CustomConditionsGroupEvents_SinkHelper)m_aEventSinkHelpers[i];
                     if(null!=sinkHelper.m_mouseEnterDelegate&&true==sinkHelper.m_mouseEnterDelegate.Equals(d))
                     {
                        m_aEventSinkHelpers.RemoveAt(i);
                        m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                        // For example, with only one mouseEnter helper left in the whole list,
                        // n=1. The test fails, and execution falls through to release the
                        // connection.
                        if(n>1)
                        {
                           break;
                        }
                        Marshal.ReleaseComObject(m_ConnectionPoint);
                        m_ConnectionPoint=null;
                        m_aEventSinkHelpers=null;
                        break;
                     }
                     i=i+1;
                  }
                  while(i<n);
               }
            }
         }
         finally
         {
            System.Threading.Monitor.Exit(this);
         }
      }
      /// <summary>
      /// Event member :: mouseLeave
      /// </summary>
      // *************************************
      public void add_mouseLeave(_CustomConditionsGroupEvents_mouseLeaveEventHandler d)
      {
         System.Threading.Monitor.Enter(this);
         try 
         {
           if(null==m_ConnectionPoint)
           {
              Init();
           }
           _CustomConditionsGroupEvents_SinkHelper  sinkHelper=new _CustomConditionsGroupEvents_SinkHelper();
           int cookie=0;
           m_ConnectionPoint.Advise(sinkHelper, out cookie);
           sinkHelper.m_dwCookie=cookie;
           // The order is Advise, then cookie, then delegate, then list. The helper enters the
           // list only after every earlier step has succeeded.
           sinkHelper.m_mouseLeaveDelegate=d;
           m_aEventSinkHelpers.Add(sinkHelper);
         }
         finally
         {
            System.Threading.Monitor.Exit(this);
         }
      }
      // *************************************
      public void remove_mouseLeave
      (
         _CustomConditionsGroupEvents_mouseLeaveEventHandler d
      )
      {
         System.Threading.Monitor.Enter(this);
         try 
         {
            if(null!=m_aEventSinkHelpers)
            {
               int n=m_aEventSinkHelpers.Count;
               int i=0;
               if(0<n)
               {
                  do
                  {
                     _CustomConditionsGroupEvents_SinkHelper  sinkHelper=(_CustomConditionsGroupEvents_SinkHelper)m_aEventSinkHelpers[i];
                     if(null!=sinkHelper.m_mouseLeaveDelegate&&true==sinkHelper.m_mouseLeaveDelegate.Equals(d))
                     {
                        m_aEventSinkHelpers.RemoveAt(i);
                        m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                        if(n>1)
                        {
                           break;
                        }
                        // After this line the provider is back in its constructed state apart from
                        // the container, which is kept for the next Init.
                        Marshal.ReleaseComObject(m_ConnectionPoint);
                        m_ConnectionPoint=null;
                        m_aEventSinkHelpers=null;
                        break;
                     }
                     i=i+1;
                  }
                  while(i<n);
               }
            }
         }
         finally
         {
            System.Threading.Monitor.Exit(this);
         }
      }
      /// <summary>
      /// Event member :: mouseWheel
      /// </summary>
      // *************************************
      public void add_mouseWheel(_CustomConditionsGroupEvents_mouseWheelEventHandler d)
      {
         System.Threading.Monitor.Enter(this);
         try 
         {
           if(null==m_ConnectionPoint)
           {
              Init();
           }
           _CustomConditionsGroupEvents_SinkHelper  sinkHelper=new _CustomConditionsGroupEvents_SinkHelper();
           int cookie=0;
           m_ConnectionPoint.Advise(sinkHelper, out cookie);
           sinkHelper.m_dwCookie=cookie;
           // As with the other events, this helper's mouseWheel field is the only delegate field
           // set.
           sinkHelper.m_mouseWheelDelegate=d;
           m_aEventSinkHelpers.Add(sinkHelper);
         }
         finally
         {
            System.Threading.Monitor.Exit(this);
         }
      }
      // *************************************
      public void remove_mouseWheel
      (
         _CustomConditionsGroupEvents_mouseWheelEventHandler d
      )
      {
         System.Threading.Monitor.Enter(this);
         try 
         {
            if(null!=m_aEventSinkHelpers)
            {
               int n=m_aEventSinkHelpers.Count;
               int i=0;
               if(0<n)
               {
                  do
                  {
                     _CustomConditionsGroupEvents_SinkHelper  sinkHelper=(_CustomConditionsGroupEvents_SinkHelper)m_aEventSinkHelpers[i];
                     // Helpers whose mouseWheel field is null belong to other events and are
                     // stepped over by incrementing i.
                     if(null!=sinkHelper.m_mouseWheelDelegate&&true==sinkHelper.m_mouseWheelDelegate.Equals(d))
                     {
                        m_aEventSinkHelpers.RemoveAt(i);
                        m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                        if(n>1)
                        {
                           break;
                        }
                        Marshal.ReleaseComObject(m_ConnectionPoint);
                        m_ConnectionPoint=null;
                        m_aEventSinkHelpers=null;
                        break;
                     }
                     i=i+1;
                  }
                  while(i<n);
               }
            }
         }
         finally
         {
            System.Threading.Monitor.Exit(this);
         }
      }
      /// <summary>
      /// Event member :: mouseUp
      /// </summary>
      // *************************************
      public void add_mouseUp(_CustomConditionsGroupEvents_mouseUpEventHandler d)
      {
         System.Threading.Monitor.Enter(this);
         try 
         {
           if(null==m_ConnectionPoint)
           {
              Init();
           }
           _CustomConditionsGroupEvents_SinkHelper  sinkHelper=new _CustomConditionsGroupEvents_SinkHelper();
           int cookie=0;
           m_ConnectionPoint.Advise(sinkHelper, out cookie);
           sinkHelper.m_dwCookie=cookie;
           // The mouseUp field is set here, and every other delegate field on the new helper is
           // left null.
           sinkHelper.m_mouseUpDelegate=d;
           m_aEventSinkHelpers.Add(sinkHelper);
         }
         finally
         {
            System.Threading.Monitor.Exit(this);
         }
      }
      // *************************************
      public void remove_mouseUp
      (
         _CustomConditionsGroupEvents_mouseUpEventHandler d
      )
      {
         System.Threading.Monitor.Enter(this);
         try 
         {
            if(null!=m_aEventSinkHelpers)
            {
               int n=m_aEventSinkHelpers.Count;
               int i=0;
               if(0<n)
               {
                  do
                  {
                     _CustomConditionsGroupEvents_SinkHelper  sinkHelper=(_CustomConditionsGroupEvents_SinkHelper)m_aEventSinkHelpers[i];
                     if(null!=sinkHelper.m_mouseUpDelegate&&true==sinkHelper.m_mouseUpDelegate.Equals(d))
                     {
                        m_aEventSinkHelpers.RemoveAt(i);
                        m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                        if(n>1)
                        {
                           break;
                        }
                        // Reached only when the matched mouseUp helper was the sole entry in the
                        // list. Any other count breaks out earlier.
                        Marshal.ReleaseComObject(m_ConnectionPoint);
                        m_ConnectionPoint=null;
                        m_aEventSinkHelpers=null;
                        break;
                     }
                     i=i+1;
                  }
                  while(i<n);
               }
            }
         }
         finally
         {
            // The monitor is released here on every path out of this method, including when no
            // helper matches.
            System.Threading.Monitor.Exit(this);
         }
      }
      // *************************************
      public void Dispose()
      {
         // Cleanup is called directly here. GC.SuppressFinalize then removes the object from the
         // finalization queue, so the runtime does not call it a second time.
         Cleanup();
         System.GC.SuppressFinalize(this);
      }
   } // end of class _CustomConditionsGroupEvents_EventProvider
} // end of namespace EvviZa
// ********************************
