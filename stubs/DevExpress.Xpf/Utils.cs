// Stand-in for DevExpress.Utils (DevExpress utility library, not served by any registry):
// only the resource helpers that DevExpress.Xpf.DemoBase calls.
using System;
using System.Collections;
using System.IO;
using System.Reflection;
using System.Resources;

namespace DevExpress.Utils {
    public static class AssemblyHelper {
        /// <summary>Pack URI of a WPF resource (build action Resource) inside assembly.</summary>
        public static Uri GetResourceUri(Assembly assembly, string path) {
            // Touching PackUriHelper registers the "pack" scheme with System.Uri.
            string pack = System.IO.Packaging.PackUriHelper.UriSchemePack;
            return new Uri(string.Format("{0}://application:,,,/{1};component/{2}", pack, assembly.GetName().Name, path.TrimStart('/', '\\').Replace('\\', '/')), UriKind.Absolute);
        }
        /// <summary>Joins two path parts with one '/' between them; an empty part gives the other.</summary>
        public static string CombineUri(string first, string second) {
            if(string.IsNullOrEmpty(first)) return second ?? string.Empty;
            if(string.IsNullOrEmpty(second)) return first;
            return first.TrimEnd('/', '\\') + "/" + second.TrimStart('/', '\\');
        }
        /// <summary>
        /// Opens a WPF resource (the assembly's "&lt;name&gt;.g.resources", keyed by lower-case
        /// path) or, failing that, an embedded resource. Not found: null, or an exception when
        /// throwIfNotFound is set.
        /// </summary>
        public static Stream GetResourceStream(Assembly assembly, string path, bool throwIfNotFound) {
            string key = path.TrimStart('/', '\\').Replace('\\', '/').ToLowerInvariant();
            Stream resources = assembly.GetManifestResourceStream(assembly.GetName().Name + ".g.resources");
            if(resources != null) {
                // The reader is left open on a match: the returned stream reads the same resource block.
                ResourceReader reader = new ResourceReader(resources);
                foreach(DictionaryEntry entry in reader) {
                    if(string.Equals((string)entry.Key, key, StringComparison.Ordinal) && entry.Value is Stream)
                        return (Stream)entry.Value;
                }
                reader.Close();
            }
            return GetEmbeddedResourceStream(assembly, path, throwIfNotFound);
        }
        /// <summary>
        /// Finds the manifest resource named like path with '/' turned into '.', either exactly or
        /// after a namespace prefix ("Helpers/Themes/A.xaml" matches "Root.Helpers.Themes.A.xaml").
        /// </summary>
        public static Stream GetEmbeddedResourceStream(Assembly assembly, string path, bool throwIfNotFound) {
            string name = path.TrimStart('/', '\\').Replace('/', '.').Replace('\\', '.');
            foreach(string resourceName in assembly.GetManifestResourceNames()) {
                if(string.Equals(resourceName, name, StringComparison.OrdinalIgnoreCase) || resourceName.EndsWith("." + name, StringComparison.OrdinalIgnoreCase))
                    return assembly.GetManifestResourceStream(resourceName);
            }
            if(throwIfNotFound)
                throw new FileNotFoundException(string.Format("Resource {0} is not found in {1}.", path, assembly.GetName().Name), path);
            return null;
        }
    }
}
