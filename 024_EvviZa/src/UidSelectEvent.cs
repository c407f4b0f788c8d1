/*
 * The coclass interface of UidSelectEventClass: it joins UidSelectEvent_Dispatch, and through
 * CoClass code can write new UidSelectEvent() to create a UidSelectEventClass through COM.
 */
namespace EvviZa
{
    using System.Runtime.InteropServices;

    [ComImport, Guid("B368C093-3238-40DE-A3AD-BB447774AA86"), CoClass(typeof(UidSelectEventClass))]
    public interface UidSelectEvent : UidSelectEvent_Dispatch
    {
    }
}
