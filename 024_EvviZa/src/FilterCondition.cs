/*
 * The coclass interface of FilterConditionClass: it joins _FilterCondition and
 * _FilterConditionEvents_Event, and through CoClass code can write new FilterCondition() to create
 * a FilterConditionClass through COM.
 */
namespace EvviZa
{
    using System.Runtime.InteropServices;

    [ComImport, Guid("E1816A01-C1C8-4860-B7CA-342DFE8A1C72"), CoClass(typeof(FilterConditionClass))]
    public interface FilterCondition : _FilterCondition, _FilterConditionEvents_Event
    {
    }
}
