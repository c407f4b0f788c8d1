/*
 * Build step that writes one configurator package (N.kbc) for each component configurator, in the
 * layout Engine's ConfiguratorIO reads: the part's source code, its ConfiguratorInfo (made with
 * this Engine's version, CalsaNexInterfaces.dll as referenced assembly) and its built assembly.
 * Only plain Engine types are touched, so it runs under Mono as well as on Windows.
 */
using System;
using System.IO;
using System.IO.Packaging;
using System.Linq;
using Engine;

namespace Pack
{
    static class Program
    {
        /// <summary>
        /// args[0] is the Components folder; every further argument is "assembly path|project
        /// file" of one part, whose assembly name is the component's name.
        /// </summary>
        static void Main(string[] args)
        {
            Directory.CreateDirectory(args[0]);
            foreach (string arg in args.Skip(1))
            {
                string[] paths = arg.Split('|');
                string name = Path.GetFileNameWithoutExtension(paths[0]);
                // A part whose source is split over several files gets them joined in name order.
                var sourceFiles = Directory.GetFiles(Path.GetDirectoryName(paths[1]), "*.vb").OrderBy(f => f, StringComparer.Ordinal);
                string code = string.Join(Environment.NewLine, sourceFiles.Select(File.ReadAllText));

                var info = new ConfiguratorInfo { FilePath = name };
                info.ReferencedAssemblyPaths.Add(new StringClass("CalsaNexInterfaces.dll"));

                string kbcPath = Path.Combine(args[0], name + ".kbc");
                if (File.Exists(kbcPath)) File.Delete(kbcPath);
                using (Package package = Package.Open(kbcPath, FileMode.Create))
                {
                    AddPart(package, Engine.Properties.Resources.PackagePathConfigurator, UtilityFunctions.ConvertStringToStream(code));
                    AddPart(package, Engine.Properties.Resources.PackagePathInfo, UtilityFunctions.ConvertStringToStream(Serializer<ConfiguratorInfo>.SerializeXMLToString(ref info)));
                    AddPart(package, Engine.Properties.Resources.PackagePathConfiguratorDLL, File.OpenRead(paths[0]));
                }
                Console.WriteLine(kbcPath);
            }
        }

        static void AddPart(Package package, string partPath, Stream content)
        {
            Uri uri = PackUriHelper.CreatePartUri(new Uri(partPath, UriKind.Relative));
            PackagePart part = package.CreatePart(uri, UtilityFunctions.GetMIMETypeFromPath(partPath), CompressionOption.Normal);
            using (content)
            using (Stream target = part.GetStream())
                UtilityFunctions.CopyStream(content, target);
        }
    }
}
