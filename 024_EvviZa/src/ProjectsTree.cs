/*
 * The coclass interface of ProjectsTreeClass: it joins _ProjectsTree and
 * _ProjectsTreeEvents_Event, and through CoClass code can write new ProjectsTree() to create a
 * ProjectsTreeClass through COM.
 */
namespace EvviZa
{
    using System.Runtime.InteropServices;

    [ComImport, Guid("607D372E-44E7-4823-AAC4-1174CB9AD19B"), CoClass(typeof(ProjectsTreeClass))]
    public interface ProjectsTree : _ProjectsTree, _ProjectsTreeEvents_Event
    {
    }
}
