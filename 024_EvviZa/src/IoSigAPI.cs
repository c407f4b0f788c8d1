/*
 * The coclass interface of IoSigAPIClass: it joins IoSigAPI_Dispatch, and through CoClass code can
 * write new IoSigAPI() to create a IoSigAPIClass through COM.
 */
namespace EvviZa
{
    using System.Runtime.InteropServices;

    [ComImport, Guid("2933aceb-5c27-4d98-b493-37bd98d4b355"), CoClass(typeof(IoSigAPIClass))]
    public interface IoSigAPI : IoSigAPI_Dispatch
    {
    }
}
