/*
 * The coclass interface of CategoryBrowserClass: it joins CategoryBrowser_Dispatch, and through
 * CoClass code can write new CategoryBrowser() to create a CategoryBrowserClass through COM.
 */
namespace EvviZa
{
    using System.Runtime.InteropServices;

    [ComImport, Guid("468C12C9-0899-4013-9922-3EBC466D54F2"), CoClass(typeof(CategoryBrowserClass))]
    public interface CategoryBrowser : CategoryBrowser_Dispatch
    {
    }
}
