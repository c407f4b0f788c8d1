/*
 * The coclass interface of IODialogClass: it joins IODialog_Dispatch, and through CoClass code can
 * write new IODialog() to create a IODialogClass through COM.
 */
namespace EvviZa
{
    using System.Runtime.InteropServices;

    [ComImport, Guid("53623dc6-3083-496d-9457-3d2808553c5c"), CoClass(typeof(IODialogClass))]
    public interface IODialog : IODialog_Dispatch
    {
    }
}
