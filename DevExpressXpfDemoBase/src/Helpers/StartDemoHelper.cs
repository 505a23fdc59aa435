/*
 * Locates demo executables or folders relative to the application's base directory and launches
 * them as separate processes, keeping a wait cursor up until the new process shows a main window.
 * StartApplication turns a module name into a file name through ModuleUrlHelper, tries the demos
 * folder and then the eXpressApp Framework folder, and shows an error box if neither path exists.
 * URL modules go through WebDevServerHelper, while file modules get their own folder as working
 * directory.
 */
using System;
using System.Diagnostics;
using System.IO;
using System.Windows;
using System.Windows.Input;
using DevExpress.Xpf.DemoBase;

namespace DevExpress.Xpf.DemoBase.Helpers {
	public class StartDemoHelper {
		[System.Runtime.InteropServices.DllImport("user32.dll")]
		private static extern uint MsgWaitForMultipleObjects(uint nCount, IntPtr[] pHandles, bool bWaitAll, uint dwMilliseconds, uint dwWakeMask);
		[System.Runtime.InteropServices.DllImport("user32.dll", SetLastError = true)]
		private static extern void SwitchToThisWindow(IntPtr hwind, bool fAltTab);
		static string relativePath = null;
		static readonly string[] filesWithCommandLineArguments = new[] { "GridMainDemo.exe" };
		public static string GetDemoFullPathName(string demoName) {
			return DemosPath + demoName;
		}
		public static string XafDataPath {
			get {
				return RelativeDemosPath + @"..\eXpressApp Framework\Data\";
			}
		}
		public static string GetXafDemoFullPathName(string demoName) {
			return DemosPath + @"..\eXpressApp Framework\" + demoName;
		}
		public static string DemosPath {
			get { return AppDomain.CurrentDomain.BaseDirectory + RelativeDemosPath; }
		}
		/// <summary>
		/// Climbs at most ten parent levels from the base directory until one contains a Data
		/// folder, then caches the result in relativePath for all later calls; if none is found the
		/// cached value is ten "..\" segments. Example: with Data two levels above the base
		/// directory the result is "..\..\".
		/// </summary>
		public static string RelativeDemosPath {
			get {
				if (relativePath != null)
					return relativePath;
				relativePath = "";
				for (int i = 0; i < 10; i++) {
					if (Directory.Exists(AppDomain.CurrentDomain.BaseDirectory + relativePath + "Data"))
						break;
					relativePath += @"..\";
				}
				return relativePath;
			}
		}
		public static void StartApplication(string moduleName, bool forceUseDevelopmentServer) {
			StartApplication(moduleName, string.Empty, forceUseDevelopmentServer);
		}
		public static void StartApplication(string moduleName, bool forceUseDevelopmentServer, string notFoundError) {
			StartApplication(moduleName, string.Empty, forceUseDevelopmentServer, notFoundError);
		}
		public static void StartApplication(string moduleName, string paramString, bool forceUseDevelopmentServer) {
			StartApplication(moduleName, paramString, forceUseDevelopmentServer, string.Empty);
		}
		public static void StartApplication(string moduleName, string paramString, bool forceUseDevelopmentServer, string notFoundError) {
			string filename = string.IsNullOrEmpty(moduleName) ? string.Empty : ModuleUrlHelper.CorrectURLByModuleName(moduleName);
			string fullPath = string.IsNullOrEmpty(filename) ? string.Empty : GetDemoFullPathName(filename);
			// A path that is neither an existing file nor a folder under the demos path is retried
			// under the eXpressApp Framework folder.
			if(!string.IsNullOrEmpty(fullPath) && !File.Exists(fullPath) && !Directory.Exists(fullPath))
				fullPath = GetXafDemoFullPathName(filename);
			if(string.IsNullOrEmpty(fullPath) || (!File.Exists(fullPath) && !Directory.Exists(fullPath))) {
				// The default message names the resolved file name, not the full path that was
				// tried.
				string errorString = string.IsNullOrEmpty(notFoundError) ? string.Format("File {0} is not found.", filename) : notFoundError;				
				ShowMessageBox(errorString, "Error", MessageBoxButton.OK, MessageBoxImage.Error);
				return;
			}
			Cursor saveCursor = ApplicationCursor;
			ApplicationCursor = WaitCursor;
			try {
				try {					
					string appDir = null;
					if(ModuleUrlHelper.IsUrl(moduleName)) {
						fullPath = WebDevServerHelper.PrepareDemoPathForProcessing(fullPath, moduleName, forceUseDevelopmentServer);
						if(!string.IsNullOrEmpty(paramString))
							fullPath += paramString;
					}
					else {
						// Backslashes are turned into forward slashes so that one LastIndexOf
						// finds the last separator, e.g. "C:/Demos/Grid/Grid.exe" gives appDir
						// "C:/Demos/Grid".
						fullPath = fullPath.Replace('\\', '/');
						int slashIndex = fullPath.LastIndexOf("/");
						if(slashIndex >= 0)
							appDir = fullPath.Remove(slashIndex);
					}					
					ProcessStartInfo info = new ProcessStartInfo(fullPath);
					info.WorkingDirectory = appDir != null ? appDir : AppDomain.CurrentDomain.BaseDirectory;
					bool needSetCommandLineArguments = false;
					foreach(string demoFile in filesWithCommandLineArguments) {
						// A case-sensitive substring test; a match at position 0 is not counted.
						if(fullPath.IndexOf(demoFile) > 0) {
							needSetCommandLineArguments = true;
							break;
						}
					}
					if(needSetCommandLineArguments)
						info.Arguments = "-demo";
					// Example: for GridMainDemo.exe with paramString "x" the arguments become
					// "-demo x"; for other files they are just "x".
					if(!string.IsNullOrEmpty(paramString))
						info.Arguments += (needSetCommandLineArguments ? " " : string.Empty) + paramString;
					using(Process process = Process.Start(info))
						WaitForWindowAppears(process);
				}
				catch(Exception e) {
					// Restores the cursor before the dialog appears so it is not shown under the
					// wait cursor; the finally block restores it again on every path.
					ApplicationCursor = saveCursor;
					ShowMessageBox(e.Message, "Error", MessageBoxButton.OK, MessageBoxImage.Error);
				}
			}
			finally {
				ApplicationCursor = saveCursor;
			}
		}
		static Cursor ApplicationCursor {
			get { return Mouse.OverrideCursor; }
			set { Mouse.OverrideCursor = value; }
		}
		static Cursor WaitCursor {
			get { return Cursors.Wait; }
		}
		static void ShowMessageBox(string message, string caption, MessageBoxButton buttons, MessageBoxImage icon) {
			MessageBox.Show(message, caption, buttons, icon);
		}
		static long GetMonotonicTime() {
			return DateTime.UtcNow.Ticks / TimeSpan.TicksPerMillisecond;
		}
		/// <summary>
		/// Polls until the started process reports a main window, then brings that window to the
		/// front; a null process returns at once.
		/// </summary>
		static void WaitForWindowAppears(Process process) {
			if(process == null) return;
			IntPtr[] handles = new[] { process.Handle };
			try {
				// Each pass waits up to 250 ms or until the wait returns early, and reapplies the
				// wait cursor. Any exception, such as one raised after the process has exited
				// without a window, is swallowed so the caller still completes.
				do {
					process.Refresh();
					ApplicationCursor = WaitCursor;
					MsgWaitForMultipleObjects((uint)handles.Length, handles, true, 250U, 0xFF);
				} while(process.MainWindowHandle.Equals(IntPtr.Zero));
				SwitchToThisWindow(process.MainWindowHandle, true);
			}
			catch(Exception) { }
		}
	}
}
