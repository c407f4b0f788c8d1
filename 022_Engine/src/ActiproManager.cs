/*
 * Keeps one instance that owns Actipro SyntaxEditor's VB language and .NET project resolver,
 * created by the static constructor when the type is first used. Creating the instance starts the
 * shared semantic parser service unless it is already running. It also points the resolver's cache
 * at a folder under the common application data folder and adds references to System, Engine,
 * mscorlib and System.Data. The finalizer stops the service and disposes the resolver.
 */
using System;
using ActiproSoftware.SyntaxEditor;
using ActiproSoftware.SyntaxEditor.Addons;
using ActiproSoftware.SyntaxEditor.Addons.VB;
using System.IO;
using ActiproSoftware.SyntaxEditor.Addons.DotNet.Dom;

namespace Engine
{
    public sealed class ActiproManager
    {
        #region Singleton Code
        static readonly ActiproManager me;

        // Explicit static constructor to tell C# compiler
        // not to mark type as beforefieldinit
        static ActiproManager()
        {
            // The runtime runs a static constructor at most once, so Me always returns this one
            // instance.
            me = new ActiproManager();
        }

        ActiproManager()
        {
            // Field initializers run before the constructor body, so m_dotNetResolver already
            // exists when the code below uses it.
            StartActiproSharedServices();

            // Setup the XML cache for .Net Reference info.
            // This must be done before setting up syntax language
            string dotNetRefsCachePath = System.Environment.GetFolderPath(System.Environment.SpecialFolder.CommonApplicationData);
            dotNetRefsCachePath = Path.Combine(dotNetRefsCachePath, "ELTALIA");
            dotNetRefsCachePath = Path.Combine(dotNetRefsCachePath, "CACHE");

            // Ensure the directory exists and if it doesn't, then create it
            if (!System.IO.Directory.Exists(dotNetRefsCachePath))
            {
                // CreateDirectory also creates any missing intermediate folder, so both nested
                // levels appear in one call.
                System.IO.Directory.CreateDirectory(dotNetRefsCachePath);
            }

            DotNetResolver.CachePath = dotNetRefsCachePath;
            DotNetResolver.AddExternalReferenceForSystemAssembly("System");
            DotNetResolver.AddExternalReferenceForSystemAssembly("Engine");
            DotNetResolver.AddExternalReferenceForMSCorLib();
            DotNetResolver.AddExternalReferenceForSystemAssembly("System.Data");
        }

        public static ActiproManager Me
        {
            get { return me; }
        }
        #endregion

        private VBSyntaxLanguage m_vbLanguage = new VBSyntaxLanguage();
        public VBSyntaxLanguage VBLanguage
        {
            get { return m_vbLanguage; }
        }

        private DotNetProjectResolver m_dotNetResolver = new DotNetProjectResolver();
        public DotNetProjectResolver DotNetResolver
        {
            get { return m_dotNetResolver; }
        }


        private void StartActiproSharedServices()
        {
            //
            // *** SEE: http://www.actiprosoftware.com/Support/KB/Details/4484 ***
            //
            // The key is to start all the shared services once per app.  They internally keep reference
            //  counts to know when they get shut down and wait until the last editor using them shuts down.  
            //  This drastically reduces the number of threads being created, etc. in apps

            if (!ActiproSoftware.SyntaxEditor.SemanticParserService.IsRunning)
            {
                // Checking IsRunning first avoids a second start if the service is already
                // running.
                ActiproSoftware.SyntaxEditor.SemanticParserService.Start();
            }

            // structure parsing & syntax highlighter use a dispatcher instead of threads and not worth trying to start/stop these
        }

        private void StopActiproSharedServices()
        {
            if (ActiproSoftware.SyntaxEditor.SemanticParserService.IsRunning)
            {
                ActiproSoftware.SyntaxEditor.SemanticParserService.Stop();
            }

            // Cleanup
            DotNetResolver.Dispose();
            DotNetResolver.PruneCache();
        }

        ~ActiproManager()
        {
            // The static field keeps the instance reachable, so this finalizer runs only when the
            // application domain unloads.
            StopActiproSharedServices();
        }
    }
}
