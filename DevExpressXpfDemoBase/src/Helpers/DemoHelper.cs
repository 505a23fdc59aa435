using System;
using System.IO;
using System.Reflection;

namespace DevExpress.Xpf.DemoBase.Helpers {
    public static class DemoHelper {
        /// <summary>Folder of the demos' data files, and the resource folder of their embedded copies.</summary>
        public const string DataPath = "Data";

        /// <summary>True when the application was started as a ClickOnce deployment.</summary>
        public static bool IsClickOnce {
            get { return System.Deployment.Application.ApplicationDeployment.IsNetworkDeployed; }
        }
        /// <summary>The demo assembly's start-up type (the first type derived from StartupBase), or null.</summary>
        public static Type GetStartup(Assembly demoAssembly) {
            foreach(Type type in demoAssembly.GetTypes()) {
                if(typeof(StartupBase).IsAssignableFrom(type) && !type.IsAbstract) return type;
            }
            return null;
        }
        /// <summary>VB for an assembly built by Visual Basic (it references Microsoft.VisualBasic), otherwise C#.</summary>
        public static CodeLanguage GetDemoLanguage(Assembly demoAssembly) {
            if(demoAssembly == null) return CodeLanguage.CS;
            foreach(AssemblyName reference in demoAssembly.GetReferencedAssemblies()) {
                if(reference.Name == "Microsoft.VisualBasic") return CodeLanguage.VB;
            }
            return CodeLanguage.CS;
        }
        /// <summary>
        /// Full path of directoryName/fileName in the application folder or the nearest of up to
        /// ten folders above it; an empty string when there is none.
        /// </summary>
        public static string FindFile(string fileName, string directoryName) {
            DirectoryInfo folder = new DirectoryInfo(AppDomain.CurrentDomain.BaseDirectory);
            for(int i = 0; i <= 10 && folder != null; i++, folder = folder.Parent) {
                string path = Path.Combine(Path.Combine(folder.FullName, directoryName), fileName);
                if(File.Exists(path)) return path;
            }
            return string.Empty;
        }
    }
}
