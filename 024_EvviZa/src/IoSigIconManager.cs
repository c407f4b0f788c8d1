/*
 * The coclass interface of IoSigIconManagerClass: it joins _IoSigIconManager and
 * _IoSigIconManagerEvents_Event, and through CoClass code can write new IoSigIconManager() to
 * create a IoSigIconManagerClass through COM.
 */
namespace EvviZa
{
    using System.Runtime.InteropServices;

    [ComImport, Guid("BFBDB6B0-9D48-4774-B204-5B20A9A06E32"), CoClass(typeof(IoSigIconManagerClass))]
    public interface IoSigIconManager : _IoSigIconManager, _IoSigIconManagerEvents_Event
    {
    }
}
