/*
 * The coclass interface of JPreviewPanelClass: it joins _JPreviewPanel and
 * _JPreviewPanelEvents_Event, and through CoClass code can write new JPreviewPanel() to create a
 * JPreviewPanelClass through COM.
 */
namespace EvviZa
{
    using System.Runtime.InteropServices;

    [ComImport, Guid("832E977F-FF94-4497-84C7-710CCF8D6B1E"), CoClass(typeof(JPreviewPanelClass))]
    public interface JPreviewPanel : _JPreviewPanel, _JPreviewPanelEvents_Event
    {
    }
}
