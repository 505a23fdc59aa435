using System;
using System.Diagnostics;
using System.IO;
using System.Net;
using System.Net.Sockets;

namespace DevExpress.Xpf.DemoBase.Helpers {
    /// <summary>
    /// Turns a demo web site folder into the address of the requested page. The site is served by
    /// the ASP.NET Development Server on a free local port; when that server is not installed and
    /// not demanded, the site is taken to be published under the local web server's root.
    /// </summary>
    public static class WebDevServerHelper {
        const string DevServerFileName = "WebDev.WebServer40.exe";
        public static string PrepareDemoPathForProcessing(string sitePath, string moduleName, bool forceUseDevelopmentServer) {
            string pagePath = moduleName.Replace('\\', '/').TrimStart('/');
            int slash = pagePath.IndexOf('/');
            string siteName = slash < 0 ? pagePath : pagePath.Substring(0, slash);
            string page = slash < 0 ? string.Empty : pagePath.Substring(slash + 1);
            string server = FindDevelopmentServer();
            if(server == null) {
                if(forceUseDevelopmentServer)
                    throw new FileNotFoundException("The ASP.NET Development Server is not installed.", DevServerFileName);
                return "http://localhost/" + pagePath;
            }
            int port = GetFreePort();
            string virtualPath = "/" + siteName;
            ProcessStartInfo info = new ProcessStartInfo(server, string.Format("/port:{0} /path:\"{1}\" /vpath:\"{2}\"", port, sitePath.TrimEnd('\\', '/'), virtualPath));
            info.UseShellExecute = false;
            info.CreateNoWindow = true;
            Process.Start(info);
            return string.Format("http://localhost:{0}{1}/{2}", port, virtualPath, page);
        }
        static string FindDevelopmentServer() {
            string commonFiles = Environment.GetFolderPath(Environment.SpecialFolder.CommonProgramFiles);
            if(string.IsNullOrEmpty(commonFiles)) return null;
            string path = Path.Combine(commonFiles, @"microsoft shared\DevServer\10.0\" + DevServerFileName);
            return File.Exists(path) ? path : null;
        }
        static int GetFreePort() {
            TcpListener listener = new TcpListener(IPAddress.Loopback, 0);
            listener.Start();
            int port = ((IPEndPoint)listener.LocalEndpoint).Port;
            listener.Stop();
            return port;
        }
    }
}
