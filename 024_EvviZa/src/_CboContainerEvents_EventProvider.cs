/*
 * Exposes the combo-box container's COM events as .NET add and remove accessors by managing
 * connection-point subscriptions on the object passed to the constructor. The constructor only
 * stores that container. The first add call runs Init, which looks up the event connection point
 * and creates the helper list. Every add creates its own sink helper, advises it and keeps it with
 * its cookie, so each handler is a separate COM connection. Remove finds the matching helper and
 * unadvises its cookie. Once the list is empty it releases the connection point, so the next add
 * starts over. All access is serialized by locking the provider instance.
 */
using System;
using System.Runtime.InteropServices;
using System.Runtime.InteropServices.ComTypes;
using System.Collections;
namespace EvviZa
{
        internal sealed partial class _CboContainerEvents_EventProvider : 
        _CboContainerEvents_Event,
        IDisposable
        {
/// <summary>
/// Container handed to the constructor; it is kept so Init can look up the connection point again
/// after the last handler has released it.
/// </summary>
private IConnectionPointContainer m_ConnectionPointContainer;
/// <summary>
/// Holds one sink helper per add call, in subscription order. It is null before the first add and
/// again after the last remove, and it is always set or cleared together with m_ConnectionPoint.
/// </summary>
private ArrayList m_aEventSinkHelpers;
/// <summary>
/// Connection point for the event interface. It is null until the first add and after the last
/// remove, and that null is what tells the add methods to run Init.
/// </summary>
private IConnectionPoint m_ConnectionPoint;

/// <summary>
/// Resolves the event connection point from the stored container and starts an empty helper list.
/// It is only called from the add methods, under the lock, when m_ConnectionPoint is null. At that
/// point any helpers from an earlier connection have already been unadvised and dropped.
/// </summary>
private void Init()
{
IConnectionPoint pCP = null;
// Identifier of the event interface, built from its 16 raw bytes; it must match the outgoing
// interface the container exposes for the lookup to find a connection point.
Guid clsid = new Guid(new byte[] { 0x6e, 0x84, 0x29, 0x53, 0xcb, 0xca, 0x6a, 0x44, 0x9e, 0xb, 0xa, 0xed, 0x80, 0x7c, 0xdd, 0x18 });

m_ConnectionPointContainer.FindConnectionPoint(ref clsid, out pCP);
m_ConnectionPoint = (IConnectionPoint)pCP;
// A fresh list here pairs with the nulling in the remove methods, so the list and the connection
// point always start and end together.
m_aEventSinkHelpers = new ArrayList();
}

/// <summary>
/// Subscribes a click handler. Each call advises a new sink helper, even for a handler already
/// added. Adding the same delegate twice therefore gives two connections and two callbacks per
/// click until it is removed twice.
/// </summary>
public void add_click(_CboContainerEvents_clickEventHandler handler)
        {
// Locking the instance serializes all add and remove calls, so the list, the connection point and
// the lazy Init stay consistent across threads; the finally block releases the lock even if Init
// or Advise throws.
System.Threading.Monitor.Enter(this);
try
{
// Null on first use, or after the last handler of any event was removed.
if (m_ConnectionPoint == null)
{
Init();
}
_CboContainerEvents_SinkHelper helper = new _CboContainerEvents_SinkHelper();
int dwCookie;
// Advise hands the helper to the COM source and returns the cookie for this connection. If Advise
// throws, the helper is never stored, so no list entry exists without a cookie.
m_ConnectionPoint.Advise(helper, out dwCookie);
// The cookie is kept on the helper because Unadvise needs it when this handler is removed.
helper.m_dwCookie = dwCookie;
// Only this event's delegate field is set and the helper's other event fields stay null, which is
// how the remove methods tell helpers for different events apart.
helper.m_clickDelegate = handler;
m_aEventSinkHelpers.Add(helper);
}
finally
{
System.Threading.Monitor.Exit(this);
}
}
/// <summary>
/// Unsubscribes one click handler by scanning the list from the front for the first helper whose
/// click delegate equals the given one; an unknown handler, or a call with nothing subscribed,
/// changes nothing. Example: with a click helper and a paint helper listed, removing the click one
/// sees intCnt 2, unadvises its cookie and keeps the connection point. Removing the paint one next
/// sees intCnt 1 and also releases the connection point.
/// </summary>
public void remove_click(_CboContainerEvents_clickEventHandler handler)
        {
System.Threading.Monitor.Enter(this);
try
{
// Null means no subscriptions exist, so there is nothing to unadvise.
if (m_aEventSinkHelpers != null)
{
int intIndex = 0;
// Count is read before any removal, so an intCnt of 1 below means the matched helper was the only
// one and the list is now empty.
int intCnt = m_aEventSinkHelpers.Count;
if (intIndex < intCnt)
{
do
{
_CboContainerEvents_SinkHelper helper = (_CboContainerEvents_SinkHelper)m_aEventSinkHelpers[intIndex];
// Helpers registered for other events have a null click field and are skipped. Delegate equality
// compares type, target and method, so an equal but separately created delegate also matches.
if (helper.m_clickDelegate != null && helper.m_clickDelegate.Equals(handler))
{
m_aEventSinkHelpers.RemoveAt(intIndex);
// Unadvise with the stored cookie ends only this helper's connection; the other helpers stay
// advised on the same connection point.
m_ConnectionPoint.Unadvise(helper.m_dwCookie);
if (intCnt <= 1) //if last one remove the COM object
{
// Releasing the runtime wrapper and clearing both fields returns the provider to its unsubscribed
// state, so the next add of any event runs Init again.
Marshal.ReleaseComObject(m_ConnectionPoint);
m_ConnectionPoint = null;
m_aEventSinkHelpers = null;
}
// Stopping at the first match removes a single subscription per call and keeps the loop from
// indexing the shortened list with the old count.
break;
}
intIndex++;
}
while (intIndex < intCnt);
}
}
}
finally
{
System.Threading.Monitor.Exit(this);
}
}

/// <summary>
/// Subscribes a help handler the same way, with its own sink helper and cookie and only the help
/// delegate set.
/// </summary>
public void add_help(_CboContainerEvents_helpEventHandler handler)
        {
System.Threading.Monitor.Enter(this);
try
{
if (m_ConnectionPoint == null)
{
Init();
}
_CboContainerEvents_SinkHelper helper = new _CboContainerEvents_SinkHelper();
int dwCookie;
m_ConnectionPoint.Advise(helper, out dwCookie);
helper.m_dwCookie = dwCookie;
helper.m_helpDelegate = handler;
m_aEventSinkHelpers.Add(helper);
}
finally
{
System.Threading.Monitor.Exit(this);
}
}
/// <summary>
/// Removes the first helper whose help delegate equals the handler, and releases the connection
/// point when that was the last subscription of any event.
/// </summary>
public void remove_help(_CboContainerEvents_helpEventHandler handler)
        {
System.Threading.Monitor.Enter(this);
try
{
if (m_aEventSinkHelpers != null)
{
int intIndex = 0;
int intCnt = m_aEventSinkHelpers.Count;
if (intIndex < intCnt)
{
do
{
_CboContainerEvents_SinkHelper helper = (_CboContainerEvents_SinkHelper)m_aEventSinkHelpers[intIndex];
// A null help field marks a helper added for a different event.
if (helper.m_helpDelegate != null && helper.m_helpDelegate.Equals(handler))
{
m_aEventSinkHelpers.RemoveAt(intIndex);
m_ConnectionPoint.Unadvise(helper.m_dwCookie);
if (intCnt <= 1) //if last one remove the COM object
{
Marshal.ReleaseComObject(m_ConnectionPoint);
m_ConnectionPoint = null;
m_aEventSinkHelpers = null;
}
break;
}
intIndex++;
}
while (intIndex < intCnt);
}
}
}
finally
{
System.Threading.Monitor.Exit(this);
}
}

/// <summary>
/// Subscribes a move handler through its own sink helper and cookie; repeated adds create repeated
/// connections.
/// </summary>
public void add_move(_CboContainerEvents_moveEventHandler handler)
        {
System.Threading.Monitor.Enter(this);
try
{
if (m_ConnectionPoint == null)
{
Init();
}
_CboContainerEvents_SinkHelper helper = new _CboContainerEvents_SinkHelper();
int dwCookie;
m_ConnectionPoint.Advise(helper, out dwCookie);
helper.m_dwCookie = dwCookie;
helper.m_moveDelegate = handler;
m_aEventSinkHelpers.Add(helper);
}
finally
{
System.Threading.Monitor.Exit(this);
}
}
/// <summary>
/// Removes one move subscription; other events' helpers are passed over because their move field is
/// null.
/// </summary>
public void remove_move(_CboContainerEvents_moveEventHandler handler)
        {
System.Threading.Monitor.Enter(this);
try
{
if (m_aEventSinkHelpers != null)
{
int intIndex = 0;
int intCnt = m_aEventSinkHelpers.Count;
if (intIndex < intCnt)
{
do
{
_CboContainerEvents_SinkHelper helper = (_CboContainerEvents_SinkHelper)m_aEventSinkHelpers[intIndex];
if (helper.m_moveDelegate != null && helper.m_moveDelegate.Equals(handler))
{
m_aEventSinkHelpers.RemoveAt(intIndex);
m_ConnectionPoint.Unadvise(helper.m_dwCookie);
if (intCnt <= 1) //if last one remove the COM object
{
Marshal.ReleaseComObject(m_ConnectionPoint);
m_ConnectionPoint = null;
m_aEventSinkHelpers = null;
}
break;
}
intIndex++;
}
while (intIndex < intCnt);
}
}
}
finally
{
System.Threading.Monitor.Exit(this);
}
}

/// <summary>
/// Subscribes a keyUp handler on a newly advised sink helper.
/// </summary>
public void add_keyUp(_CboContainerEvents_keyUpEventHandler handler)
        {
System.Threading.Monitor.Enter(this);
try
{
if (m_ConnectionPoint == null)
{
Init();
}
_CboContainerEvents_SinkHelper helper = new _CboContainerEvents_SinkHelper();
int dwCookie;
m_ConnectionPoint.Advise(helper, out dwCookie);
helper.m_dwCookie = dwCookie;
helper.m_keyUpDelegate = handler;
m_aEventSinkHelpers.Add(helper);
}
finally
{
System.Threading.Monitor.Exit(this);
}
}
/// <summary>
/// Removes the first matching keyUp helper; the connection point survives while any other helper
/// remains.
/// </summary>
public void remove_keyUp(_CboContainerEvents_keyUpEventHandler handler)
        {
System.Threading.Monitor.Enter(this);
try
{
if (m_aEventSinkHelpers != null)
{
int intIndex = 0;
int intCnt = m_aEventSinkHelpers.Count;
if (intIndex < intCnt)
{
do
{
_CboContainerEvents_SinkHelper helper = (_CboContainerEvents_SinkHelper)m_aEventSinkHelpers[intIndex];
if (helper.m_keyUpDelegate != null && helper.m_keyUpDelegate.Equals(handler))
{
m_aEventSinkHelpers.RemoveAt(intIndex);
m_ConnectionPoint.Unadvise(helper.m_dwCookie);
if (intCnt <= 1) //if last one remove the COM object
{
Marshal.ReleaseComObject(m_ConnectionPoint);
m_ConnectionPoint = null;
m_aEventSinkHelpers = null;
}
break;
}
intIndex++;
}
while (intIndex < intCnt);
}
}
}
finally
{
System.Threading.Monitor.Exit(this);
}
}

/// <summary>
/// Subscribes a paint handler; the shared connection point is created here only when none exists.
/// </summary>
public void add_paint(_CboContainerEvents_paintEventHandler handler)
        {
System.Threading.Monitor.Enter(this);
try
{
if (m_ConnectionPoint == null)
{
Init();
}
_CboContainerEvents_SinkHelper helper = new _CboContainerEvents_SinkHelper();
int dwCookie;
m_ConnectionPoint.Advise(helper, out dwCookie);
helper.m_dwCookie = dwCookie;
helper.m_paintDelegate = handler;
m_aEventSinkHelpers.Add(helper);
}
finally
{
System.Threading.Monitor.Exit(this);
}
}
/// <summary>
/// Removes one paint subscription, unadvising only that helper's cookie.
/// </summary>
public void remove_paint(_CboContainerEvents_paintEventHandler handler)
        {
System.Threading.Monitor.Enter(this);
try
{
if (m_aEventSinkHelpers != null)
{
int intIndex = 0;
int intCnt = m_aEventSinkHelpers.Count;
if (intIndex < intCnt)
{
do
{
_CboContainerEvents_SinkHelper helper = (_CboContainerEvents_SinkHelper)m_aEventSinkHelpers[intIndex];
if (helper.m_paintDelegate != null && helper.m_paintDelegate.Equals(handler))
{
m_aEventSinkHelpers.RemoveAt(intIndex);
m_ConnectionPoint.Unadvise(helper.m_dwCookie);
if (intCnt <= 1) //if last one remove the COM object
{
Marshal.ReleaseComObject(m_ConnectionPoint);
m_ConnectionPoint = null;
m_aEventSinkHelpers = null;
}
break;
}
intIndex++;
}
while (intIndex < intCnt);
}
}
}
finally
{
System.Threading.Monitor.Exit(this);
}
}

/// <summary>
/// Subscribes a keyDown handler with a separate advise and cookie.
/// </summary>
public void add_keyDown(_CboContainerEvents_keyDownEventHandler handler)
        {
System.Threading.Monitor.Enter(this);
try
{
if (m_ConnectionPoint == null)
{
Init();
}
_CboContainerEvents_SinkHelper helper = new _CboContainerEvents_SinkHelper();
int dwCookie;
m_ConnectionPoint.Advise(helper, out dwCookie);
helper.m_dwCookie = dwCookie;
helper.m_keyDownDelegate = handler;
m_aEventSinkHelpers.Add(helper);
}
finally
{
System.Threading.Monitor.Exit(this);
}
}
/// <summary>
/// Removes the first keyDown helper whose delegate equals the handler; a handler that was never
/// added leaves the list untouched.
/// </summary>
public void remove_keyDown(_CboContainerEvents_keyDownEventHandler handler)
        {
System.Threading.Monitor.Enter(this);
try
{
if (m_aEventSinkHelpers != null)
{
int intIndex = 0;
int intCnt = m_aEventSinkHelpers.Count;
if (intIndex < intCnt)
{
do
{
_CboContainerEvents_SinkHelper helper = (_CboContainerEvents_SinkHelper)m_aEventSinkHelpers[intIndex];
if (helper.m_keyDownDelegate != null && helper.m_keyDownDelegate.Equals(handler))
{
m_aEventSinkHelpers.RemoveAt(intIndex);
m_ConnectionPoint.Unadvise(helper.m_dwCookie);
if (intCnt <= 1) //if last one remove the COM object
{
Marshal.ReleaseComObject(m_ConnectionPoint);
m_ConnectionPoint = null;
m_aEventSinkHelpers = null;
}
break;
}
intIndex++;
}
while (intIndex < intCnt);
}
}
}
finally
{
System.Threading.Monitor.Exit(this);
}
}

/// <summary>
/// Subscribes a doubleClick handler, independent of any click subscription, since each uses its own
/// helper.
/// </summary>
public void add_doubleClick(_CboContainerEvents_doubleClickEventHandler handler)
        {
System.Threading.Monitor.Enter(this);
try
{
if (m_ConnectionPoint == null)
{
Init();
}
_CboContainerEvents_SinkHelper helper = new _CboContainerEvents_SinkHelper();
int dwCookie;
m_ConnectionPoint.Advise(helper, out dwCookie);
helper.m_dwCookie = dwCookie;
helper.m_doubleClickDelegate = handler;
m_aEventSinkHelpers.Add(helper);
}
finally
{
System.Threading.Monitor.Exit(this);
}
}
/// <summary>
/// Removes one doubleClick subscription and, if the list had a single entry, releases the
/// connection point.
/// </summary>
public void remove_doubleClick(_CboContainerEvents_doubleClickEventHandler handler)
        {
System.Threading.Monitor.Enter(this);
try
{
if (m_aEventSinkHelpers != null)
{
int intIndex = 0;
int intCnt = m_aEventSinkHelpers.Count;
if (intIndex < intCnt)
{
do
{
_CboContainerEvents_SinkHelper helper = (_CboContainerEvents_SinkHelper)m_aEventSinkHelpers[intIndex];
if (helper.m_doubleClickDelegate != null && helper.m_doubleClickDelegate.Equals(handler))
{
m_aEventSinkHelpers.RemoveAt(intIndex);
m_ConnectionPoint.Unadvise(helper.m_dwCookie);
if (intCnt <= 1) //if last one remove the COM object
{
Marshal.ReleaseComObject(m_ConnectionPoint);
m_ConnectionPoint = null;
m_aEventSinkHelpers = null;
}
break;
}
intIndex++;
}
while (intIndex < intCnt);
}
}
}
finally
{
System.Threading.Monitor.Exit(this);
}
}

/// <summary>
/// Subscribes a layout handler through a new sink helper.
/// </summary>
public void add_layout(_CboContainerEvents_layoutEventHandler handler)
        {
System.Threading.Monitor.Enter(this);
try
{
if (m_ConnectionPoint == null)
{
Init();
}
_CboContainerEvents_SinkHelper helper = new _CboContainerEvents_SinkHelper();
int dwCookie;
m_ConnectionPoint.Advise(helper, out dwCookie);
helper.m_dwCookie = dwCookie;
helper.m_layoutDelegate = handler;
m_aEventSinkHelpers.Add(helper);
}
finally
{
System.Threading.Monitor.Exit(this);
}
}
/// <summary>
/// Removes the first matching layout helper.
/// </summary>
public void remove_layout(_CboContainerEvents_layoutEventHandler handler)
        {
System.Threading.Monitor.Enter(this);
try
{
if (m_aEventSinkHelpers != null)
{
int intIndex = 0;
int intCnt = m_aEventSinkHelpers.Count;
if (intIndex < intCnt)
{
do
{
_CboContainerEvents_SinkHelper helper = (_CboContainerEvents_SinkHelper)m_aEventSinkHelpers[intIndex];
// The count read before removal decides below whether this was the last subscription.
if (helper.m_layoutDelegate != null && helper.m_layoutDelegate.Equals(handler))
{
m_aEventSinkHelpers.RemoveAt(intIndex);
m_ConnectionPoint.Unadvise(helper.m_dwCookie);
if (intCnt <= 1) //if last one remove the COM object
{
Marshal.ReleaseComObject(m_ConnectionPoint);
m_ConnectionPoint = null;
m_aEventSinkHelpers = null;
}
break;
}
intIndex++;
}
while (intIndex < intCnt);
}
}
}
finally
{
System.Threading.Monitor.Exit(this);
}
}

/// <summary>
/// Subscribes a mouseDown handler on its own advised connection.
/// </summary>
public void add_mouseDown(_CboContainerEvents_mouseDownEventHandler handler)
        {
System.Threading.Monitor.Enter(this);
try
{
if (m_ConnectionPoint == null)
{
Init();
}
_CboContainerEvents_SinkHelper helper = new _CboContainerEvents_SinkHelper();
int dwCookie;
m_ConnectionPoint.Advise(helper, out dwCookie);
helper.m_dwCookie = dwCookie;
helper.m_mouseDownDelegate = handler;
m_aEventSinkHelpers.Add(helper);
}
finally
{
System.Threading.Monitor.Exit(this);
}
}
/// <summary>
/// Removes one mouseDown subscription; duplicates added earlier stay until removed one per call.
/// </summary>
public void remove_mouseDown(_CboContainerEvents_mouseDownEventHandler handler)
        {
System.Threading.Monitor.Enter(this);
try
{
if (m_aEventSinkHelpers != null)
{
int intIndex = 0;
int intCnt = m_aEventSinkHelpers.Count;
if (intIndex < intCnt)
{
do
{
_CboContainerEvents_SinkHelper helper = (_CboContainerEvents_SinkHelper)m_aEventSinkHelpers[intIndex];
if (helper.m_mouseDownDelegate != null && helper.m_mouseDownDelegate.Equals(handler))
{
m_aEventSinkHelpers.RemoveAt(intIndex);
m_ConnectionPoint.Unadvise(helper.m_dwCookie);
if (intCnt <= 1) //if last one remove the COM object
{
Marshal.ReleaseComObject(m_ConnectionPoint);
m_ConnectionPoint = null;
m_aEventSinkHelpers = null;
}
break;
}
intIndex++;
}
while (intIndex < intCnt);
}
}
}
finally
{
System.Threading.Monitor.Exit(this);
}
}

/// <summary>
/// Subscribes a mouseMove handler with its own cookie.
/// </summary>
public void add_mouseMove(_CboContainerEvents_mouseMoveEventHandler handler)
        {
System.Threading.Monitor.Enter(this);
try
{
if (m_ConnectionPoint == null)
{
Init();
}
_CboContainerEvents_SinkHelper helper = new _CboContainerEvents_SinkHelper();
int dwCookie;
m_ConnectionPoint.Advise(helper, out dwCookie);
helper.m_dwCookie = dwCookie;
helper.m_mouseMoveDelegate = handler;
m_aEventSinkHelpers.Add(helper);
}
finally
{
System.Threading.Monitor.Exit(this);
}
}
/// <summary>
/// Removes the first mouseMove helper matching the handler.
/// </summary>
public void remove_mouseMove(_CboContainerEvents_mouseMoveEventHandler handler)
        {
System.Threading.Monitor.Enter(this);
try
{
if (m_aEventSinkHelpers != null)
{
int intIndex = 0;
int intCnt = m_aEventSinkHelpers.Count;
if (intIndex < intCnt)
{
do
{
_CboContainerEvents_SinkHelper helper = (_CboContainerEvents_SinkHelper)m_aEventSinkHelpers[intIndex];
if (helper.m_mouseMoveDelegate != null && helper.m_mouseMoveDelegate.Equals(handler))
{
m_aEventSinkHelpers.RemoveAt(intIndex);
m_ConnectionPoint.Unadvise(helper.m_dwCookie);
if (intCnt <= 1) //if last one remove the COM object
{
Marshal.ReleaseComObject(m_ConnectionPoint);
m_ConnectionPoint = null;
m_aEventSinkHelpers = null;
}
break;
}
intIndex++;
}
while (intIndex < intCnt);
}
}
}
finally
{
System.Threading.Monitor.Exit(this);
}
}

/// <summary>
/// Subscribes a keyPress handler through a new sink helper.
/// </summary>
public void add_keyPress(_CboContainerEvents_keyPressEventHandler handler)
        {
System.Threading.Monitor.Enter(this);
try
{
if (m_ConnectionPoint == null)
{
Init();
}
_CboContainerEvents_SinkHelper helper = new _CboContainerEvents_SinkHelper();
int dwCookie;
m_ConnectionPoint.Advise(helper, out dwCookie);
helper.m_dwCookie = dwCookie;
helper.m_keyPressDelegate = handler;
m_aEventSinkHelpers.Add(helper);
}
finally
{
System.Threading.Monitor.Exit(this);
}
}
/// <summary>
/// Removes one keyPress subscription, releasing the connection point once nothing is left.
/// </summary>
public void remove_keyPress(_CboContainerEvents_keyPressEventHandler handler)
        {
System.Threading.Monitor.Enter(this);
try
{
if (m_aEventSinkHelpers != null)
{
int intIndex = 0;
int intCnt = m_aEventSinkHelpers.Count;
if (intIndex < intCnt)
{
do
{
_CboContainerEvents_SinkHelper helper = (_CboContainerEvents_SinkHelper)m_aEventSinkHelpers[intIndex];
if (helper.m_keyPressDelegate != null && helper.m_keyPressDelegate.Equals(handler))
{
m_aEventSinkHelpers.RemoveAt(intIndex);
m_ConnectionPoint.Unadvise(helper.m_dwCookie);
if (intCnt <= 1) //if last one remove the COM object
{
Marshal.ReleaseComObject(m_ConnectionPoint);
m_ConnectionPoint = null;
m_aEventSinkHelpers = null;
}
break;
}
intIndex++;
}
while (intIndex < intCnt);
}
}
}
finally
{
System.Threading.Monitor.Exit(this);
}
}

/// <summary>
/// Subscribes a resize handler, calling Init first when no connection point is held.
/// </summary>
public void add_resize(_CboContainerEvents_resizeEventHandler handler)
        {
System.Threading.Monitor.Enter(this);
try
{
if (m_ConnectionPoint == null)
{
Init();
}
_CboContainerEvents_SinkHelper helper = new _CboContainerEvents_SinkHelper();
int dwCookie;
m_ConnectionPoint.Advise(helper, out dwCookie);
helper.m_dwCookie = dwCookie;
helper.m_resizeDelegate = handler;
m_aEventSinkHelpers.Add(helper);
}
finally
{
System.Threading.Monitor.Exit(this);
}
}
/// <summary>
/// Removes the first matching resize helper.
/// </summary>
public void remove_resize(_CboContainerEvents_resizeEventHandler handler)
        {
System.Threading.Monitor.Enter(this);
try
{
if (m_aEventSinkHelpers != null)
{
int intIndex = 0;
int intCnt = m_aEventSinkHelpers.Count;
if (intIndex < intCnt)
{
do
{
_CboContainerEvents_SinkHelper helper = (_CboContainerEvents_SinkHelper)m_aEventSinkHelpers[intIndex];
if (helper.m_resizeDelegate != null && helper.m_resizeDelegate.Equals(handler))
{
m_aEventSinkHelpers.RemoveAt(intIndex);
m_ConnectionPoint.Unadvise(helper.m_dwCookie);
if (intCnt <= 1) //if last one remove the COM object
{
Marshal.ReleaseComObject(m_ConnectionPoint);
m_ConnectionPoint = null;
m_aEventSinkHelpers = null;
}
break;
}
intIndex++;
}
while (intIndex < intCnt);
}
}
}
finally
{
System.Threading.Monitor.Exit(this);
}
}

/// <summary>
/// Subscribes a mouseEnter handler on a separately advised helper.
/// </summary>
public void add_mouseEnter(_CboContainerEvents_mouseEnterEventHandler handler)
        {
System.Threading.Monitor.Enter(this);
try
{
if (m_ConnectionPoint == null)
{
Init();
}
_CboContainerEvents_SinkHelper helper = new _CboContainerEvents_SinkHelper();
int dwCookie;
m_ConnectionPoint.Advise(helper, out dwCookie);
helper.m_dwCookie = dwCookie;
helper.m_mouseEnterDelegate = handler;
m_aEventSinkHelpers.Add(helper);
}
finally
{
System.Threading.Monitor.Exit(this);
}
}
/// <summary>
/// Removes one mouseEnter subscription; other helpers keep their connections.
/// </summary>
public void remove_mouseEnter(_CboContainerEvents_mouseEnterEventHandler handler)
        {
System.Threading.Monitor.Enter(this);
try
{
if (m_aEventSinkHelpers != null)
{
int intIndex = 0;
int intCnt = m_aEventSinkHelpers.Count;
if (intIndex < intCnt)
{
do
{
_CboContainerEvents_SinkHelper helper = (_CboContainerEvents_SinkHelper)m_aEventSinkHelpers[intIndex];
if (helper.m_mouseEnterDelegate != null && helper.m_mouseEnterDelegate.Equals(handler))
{
m_aEventSinkHelpers.RemoveAt(intIndex);
m_ConnectionPoint.Unadvise(helper.m_dwCookie);
if (intCnt <= 1) //if last one remove the COM object
{
Marshal.ReleaseComObject(m_ConnectionPoint);
m_ConnectionPoint = null;
m_aEventSinkHelpers = null;
}
break;
}
intIndex++;
}
while (intIndex < intCnt);
}
}
}
finally
{
System.Threading.Monitor.Exit(this);
}
}

/// <summary>
/// Subscribes a mouseLeave handler with its own cookie.
/// </summary>
public void add_mouseLeave(_CboContainerEvents_mouseLeaveEventHandler handler)
        {
System.Threading.Monitor.Enter(this);
try
{
if (m_ConnectionPoint == null)
{
Init();
}
_CboContainerEvents_SinkHelper helper = new _CboContainerEvents_SinkHelper();
int dwCookie;
m_ConnectionPoint.Advise(helper, out dwCookie);
helper.m_dwCookie = dwCookie;
helper.m_mouseLeaveDelegate = handler;
m_aEventSinkHelpers.Add(helper);
}
finally
{
System.Threading.Monitor.Exit(this);
}
}
/// <summary>
/// Removes the first mouseLeave helper whose delegate equals the handler.
/// </summary>
public void remove_mouseLeave(_CboContainerEvents_mouseLeaveEventHandler handler)
        {
System.Threading.Monitor.Enter(this);
try
{
if (m_aEventSinkHelpers != null)
{
int intIndex = 0;
int intCnt = m_aEventSinkHelpers.Count;
if (intIndex < intCnt)
{
do
{
_CboContainerEvents_SinkHelper helper = (_CboContainerEvents_SinkHelper)m_aEventSinkHelpers[intIndex];
if (helper.m_mouseLeaveDelegate != null && helper.m_mouseLeaveDelegate.Equals(handler))
{
m_aEventSinkHelpers.RemoveAt(intIndex);
m_ConnectionPoint.Unadvise(helper.m_dwCookie);
if (intCnt <= 1) //if last one remove the COM object
{
Marshal.ReleaseComObject(m_ConnectionPoint);
m_ConnectionPoint = null;
m_aEventSinkHelpers = null;
}
break;
}
intIndex++;
}
while (intIndex < intCnt);
}
}
}
finally
{
System.Threading.Monitor.Exit(this);
}
}

/// <summary>
/// Subscribes a mouseWheel handler through a new sink helper.
/// </summary>
public void add_mouseWheel(_CboContainerEvents_mouseWheelEventHandler handler)
        {
System.Threading.Monitor.Enter(this);
try
{
if (m_ConnectionPoint == null)
{
Init();
}
_CboContainerEvents_SinkHelper helper = new _CboContainerEvents_SinkHelper();
int dwCookie;
m_ConnectionPoint.Advise(helper, out dwCookie);
helper.m_dwCookie = dwCookie;
helper.m_mouseWheelDelegate = handler;
m_aEventSinkHelpers.Add(helper);
}
finally
{
System.Threading.Monitor.Exit(this);
}
}
/// <summary>
/// Removes one mouseWheel subscription and drops the connection point if it was the last one.
/// </summary>
public void remove_mouseWheel(_CboContainerEvents_mouseWheelEventHandler handler)
        {
System.Threading.Monitor.Enter(this);
try
{
if (m_aEventSinkHelpers != null)
{
int intIndex = 0;
int intCnt = m_aEventSinkHelpers.Count;
if (intIndex < intCnt)
{
do
{
_CboContainerEvents_SinkHelper helper = (_CboContainerEvents_SinkHelper)m_aEventSinkHelpers[intIndex];
if (helper.m_mouseWheelDelegate != null && helper.m_mouseWheelDelegate.Equals(handler))
{
m_aEventSinkHelpers.RemoveAt(intIndex);
m_ConnectionPoint.Unadvise(helper.m_dwCookie);
if (intCnt <= 1) //if last one remove the COM object
{
Marshal.ReleaseComObject(m_ConnectionPoint);
m_ConnectionPoint = null;
m_aEventSinkHelpers = null;
}
break;
}
intIndex++;
}
while (intIndex < intCnt);
}
}
}
finally
{
System.Threading.Monitor.Exit(this);
}
}

/// <summary>
/// Subscribes a mouseUp handler; like every add, it holds the instance lock for the whole setup.
/// </summary>
public void add_mouseUp(_CboContainerEvents_mouseUpEventHandler handler)
        {
System.Threading.Monitor.Enter(this);
try
{
if (m_ConnectionPoint == null)
{
Init();
}
_CboContainerEvents_SinkHelper helper = new _CboContainerEvents_SinkHelper();
int dwCookie;
m_ConnectionPoint.Advise(helper, out dwCookie);
helper.m_dwCookie = dwCookie;
helper.m_mouseUpDelegate = handler;
m_aEventSinkHelpers.Add(helper);
}
finally
{
System.Threading.Monitor.Exit(this);
}
}
/// <summary>
/// Removes the first matching mouseUp helper, with the same last-one release as the other remove
/// methods.
/// </summary>
public void remove_mouseUp(_CboContainerEvents_mouseUpEventHandler handler)
        {
System.Threading.Monitor.Enter(this);
try
{
if (m_aEventSinkHelpers != null)
{
int intIndex = 0;
int intCnt = m_aEventSinkHelpers.Count;
if (intIndex < intCnt)
{
do
{
_CboContainerEvents_SinkHelper helper = (_CboContainerEvents_SinkHelper)m_aEventSinkHelpers[intIndex];
if (helper.m_mouseUpDelegate != null && helper.m_mouseUpDelegate.Equals(handler))
{
m_aEventSinkHelpers.RemoveAt(intIndex);
m_ConnectionPoint.Unadvise(helper.m_dwCookie);
if (intCnt <= 1) //if last one remove the COM object
{
Marshal.ReleaseComObject(m_ConnectionPoint);
m_ConnectionPoint = null;
m_aEventSinkHelpers = null;
}
break;
}
intIndex++;
}
while (intIndex < intCnt);
}
}
}
finally
{
System.Threading.Monitor.Exit(this);
}
}

        /// <summary>
        /// Stores the container without touching COM, so no connection exists until a handler is
        /// added. The cast throws InvalidCastException if the object does not implement
        /// IConnectionPointContainer.
        /// </summary>
        public _CboContainerEvents_EventProvider(object container)
        {
m_ConnectionPointContainer = (IConnectionPointContainer)container;
}

        /// <summary>
        /// Runs the class's Cleanup method directly; GC.SuppressFinalize then stops the runtime
        /// from finalizing the object again later.
        /// </summary>
        public void Dispose()
        {
Cleanup();
GC.SuppressFinalize(this);
}

}
}
