/*
 * The coclass interface of PreviewObjClass: it joins PreviewObj_Dispatch, and through CoClass code
 * can write new PreviewObj() to create a PreviewObjClass through COM.
 */
namespace EvviZa
{
    using System.Runtime.InteropServices;

    [ComImport, Guid("12DBBD89-7C55-425A-B7CF-0F72E1006CF4"), CoClass(typeof(PreviewObjClass))]
    public interface PreviewObj : PreviewObj_Dispatch
    {
    }
}
