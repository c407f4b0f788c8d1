/*
 * The coclass interface of IoSigButtonsBarClass: it joins _IoSigButtonsBar and
 * _IoSigButtonsBarEvents_Event, and through CoClass code can write new IoSigButtonsBar() to create
 * a IoSigButtonsBarClass through COM.
 */
namespace EvviZa
{
    using System.Runtime.InteropServices;

    [ComImport, Guid("3C37E2C8-648E-43B8-A6F2-2925CAE42A49"), CoClass(typeof(IoSigButtonsBarClass))]
    public interface IoSigButtonsBar : _IoSigButtonsBar, _IoSigButtonsBarEvents_Event
    {
    }
}
