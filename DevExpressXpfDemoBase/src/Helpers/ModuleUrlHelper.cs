using System;

namespace DevExpress.Xpf.DemoBase.Helpers {
    /// <summary>
    /// Demo names are either programs ("GridMainDemo.exe") or web pages inside a demo web site
    /// ("ASPxGridViewDemos/Default.aspx"), which are served from the site's folder.
    /// </summary>
    public static class ModuleUrlHelper {
        static readonly string[] webPageExtensions = new[] { ".aspx", ".htm", ".html" };
        public static bool IsUrl(string moduleName) {
            if(string.IsNullOrEmpty(moduleName)) return false;
            string path = moduleName;
            int query = path.IndexOfAny(new[] { '?', '#' });
            if(query >= 0) path = path.Substring(0, query);
            foreach(string extension in webPageExtensions) {
                if(path.EndsWith(extension, StringComparison.OrdinalIgnoreCase)) return true;
            }
            return path.EndsWith("/", StringComparison.Ordinal);
        }
        /// <summary>The file or folder to look for under the demos folder: a web page's site folder, a program itself.</summary>
        public static string CorrectURLByModuleName(string moduleName) {
            if(!IsUrl(moduleName)) return moduleName;
            string path = moduleName.Replace('\\', '/').TrimStart('/');
            int slash = path.IndexOf('/');
            return slash < 0 ? string.Empty : path.Substring(0, slash);
        }
    }
}
