/*
 * The coclass interface of FileImporterClass: it joins FileImporter_Dispatch, and through CoClass
 * code can write new FileImporter() to create a FileImporterClass through COM.
 */
namespace EvviZa
{
    using System.Runtime.InteropServices;

    [ComImport, Guid("DB6D9399-1EA6-402F-8653-8919B5B13EBB"), CoClass(typeof(FileImporterClass))]
    public interface FileImporter : FileImporter_Dispatch
    {
    }
}
