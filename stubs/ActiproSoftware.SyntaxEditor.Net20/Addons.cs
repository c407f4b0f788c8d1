/*
 * Stands in for the .NET languages add-on of Actipro SyntaxEditor: the VB language and the .NET
 * project resolver that ActiproManager shares among the editors. Without IntelliPrompt they
 * resolve nothing; the resolver keeps the cache path it is given.
 */
using System;

namespace ActiproSoftware.SyntaxEditor.Addons.VB
{
    public class VBSyntaxLanguage : SyntaxLanguage
    {
    }
}

namespace ActiproSoftware.SyntaxEditor.Addons.DotNet.Dom
{
    public class DotNetProjectResolver : IDisposable
    {
        public string CachePath { get; set; }

        public void AddExternalReferenceForSystemAssembly(string assemblyName)
        {
        }

        public void AddExternalReferenceForMSCorLib()
        {
        }

        public void AddExternalReference(string assemblyPath)
        {
        }

        public void RemoveExternalReference(string assemblyPath)
        {
        }

        public void PruneCache()
        {
        }

        public void Dispose()
        {
        }
    }
}
