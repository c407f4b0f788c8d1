/*
 * The coclass interface of FilterSelectClass: it joins FilterSelect_Dispatch, and through CoClass
 * code can write new FilterSelect() to create a FilterSelectClass through COM.
 */
namespace EvviZa
{
    using System.Runtime.InteropServices;

    [ComImport, Guid("DFC44F3C-E11D-41B1-82D0-D64CBC29C29E"), CoClass(typeof(FilterSelectClass))]
    public interface FilterSelect : FilterSelect_Dispatch
    {
    }
}
