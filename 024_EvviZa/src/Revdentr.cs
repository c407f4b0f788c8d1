/*
 * The coclass interface of RevdentrClass: it joins _Revdentr and _RevdentrEvents_Event, and
 * through CoClass code can write new Revdentr() to create a RevdentrClass through COM.
 */
namespace EvviZa
{
    using System.Runtime.InteropServices;

    [ComImport, Guid("A7EEEF7C-DB51-4E1E-8153-6862F609D75E"), CoClass(typeof(RevdentrClass))]
    public interface Revdentr : _Revdentr, _RevdentrEvents_Event
    {
    }
}
