/*
 * The coclass interface of CodeObjectClass: it joins CodeObject_Dispatch, and through CoClass code
 * can write new CodeObject() to create a CodeObjectClass through COM.
 */
namespace EvviZa
{
    using System.Runtime.InteropServices;

    [ComImport, Guid("9611F80C-5366-4008-B4A8-E431897BC852"), CoClass(typeof(CodeObjectClass))]
    public interface CodeObject : CodeObject_Dispatch
    {
    }
}
