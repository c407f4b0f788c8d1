/*
 * The coclass interface of RevisionPreviewClass: it joins _RevisionPreview and
 * _RevisionPreviewEvents_Event, and names RevisionPreviewClass through CoClass. Its default
 * interface has no known IID, so it carries no Guid and no ComImport either, and cannot be created
 * with new.
 */
namespace EvviZa
{
    using System.Runtime.InteropServices;

    [CoClass(typeof(RevisionPreviewClass))]
    public interface RevisionPreview : _RevisionPreview, _RevisionPreviewEvents_Event
    {
    }
}
