/*
 * The coclass interface of AdvancedFilterClass: it joins _AdvancedFilter and
 * _AdvancedFilterEvents_Event, and through CoClass code can write new AdvancedFilter() to create a
 * AdvancedFilterClass through COM.
 */
namespace EvviZa
{
    using System.Runtime.InteropServices;

    [ComImport, Guid("66943F9C-5F9D-4C4C-9D02-4C735D769C11"), CoClass(typeof(AdvancedFilterClass))]
    public interface AdvancedFilter : _AdvancedFilter, _AdvancedFilterEvents_Event
    {
    }
}
