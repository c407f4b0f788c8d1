/*
 * The coclass interface of LANDAFENGridClass: it joins _DBWGrid and _DBWGridEvents_Event, and
 * through CoClass code can write new LANDAFENGrid() to create a LANDAFENGridClass through COM.
 */
namespace EvviZa
{
    using System.Runtime.InteropServices;

    [ComImport, Guid("D1B701A8-37D0-465B-AF5C-4E787226897B"), CoClass(typeof(LANDAFENGridClass))]
    public interface LANDAFENGrid : _DBWGrid, _DBWGridEvents_Event
    {
    }
}
