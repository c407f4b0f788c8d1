/*
 * The coclass interface of AdvancedFilterBarClass: it joins _AdvancedFilterBar and
 * _AdvancedFilterBarEvents_Event, and through CoClass code can write new AdvancedFilterBar() to
 * create a AdvancedFilterBarClass through COM.
 */
namespace EvviZa
{
    using System.Runtime.InteropServices;

    [ComImport, Guid("59016AAB-5C61-4A5D-BCFA-871D689F8609"), CoClass(typeof(AdvancedFilterBarClass))]
    public interface AdvancedFilterBar : _AdvancedFilterBar, _AdvancedFilterBarEvents_Event
    {
    }
}
