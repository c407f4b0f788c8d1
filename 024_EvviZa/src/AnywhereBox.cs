/*
 * The coclass interface of AnywhereBoxClass: it joins _AnywhereBox and _AnywhereBoxEvents_Event,
 * and through CoClass code can write new AnywhereBox() to create a AnywhereBoxClass through COM.
 */
namespace EvviZa
{
    using System.Runtime.InteropServices;

    [ComImport, Guid("0A189B93-A963-481A-895D-E7DACD7B5AE1"), CoClass(typeof(AnywhereBoxClass))]
    public interface AnywhereBox : _AnywhereBox, _AnywhereBoxEvents_Event
    {
    }
}
