/*
 * The coclass interface of CustomConditionsGroupClass: it joins _CustomConditionsGroup and
 * _CustomConditionsGroupEvents_Event, and through CoClass code can write new
 * CustomConditionsGroup() to create a CustomConditionsGroupClass through COM.
 */
namespace EvviZa
{
    using System.Runtime.InteropServices;

    [ComImport, Guid("34D64CE5-BDCE-4D38-AACB-983E1E139654"), CoClass(typeof(CustomConditionsGroupClass))]
    public interface CustomConditionsGroup : _CustomConditionsGroup, _CustomConditionsGroupEvents_Event
    {
    }
}
