/*
 * The coclass interface of IoSigPreviousChoicesClass: it joins _IoSigPreviousChoices and
 * _IoSigPreviousChoicesEvents_Event, and through CoClass code can write new IoSigPreviousChoices()
 * to create a IoSigPreviousChoicesClass through COM.
 */
namespace EvviZa
{
    using System.Runtime.InteropServices;

    [ComImport, Guid("29F8B766-36EB-459D-AEB7-E5481760175D"), CoClass(typeof(IoSigPreviousChoicesClass))]
    public interface IoSigPreviousChoices : _IoSigPreviousChoices, _IoSigPreviousChoicesEvents_Event
    {
    }
}
