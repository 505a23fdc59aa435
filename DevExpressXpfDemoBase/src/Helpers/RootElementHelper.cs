using System.Windows;
using System.Windows.Interop;

namespace DevExpress.Xpf.DemoBase.Helpers {
    /// <summary>The application's root element: its main window (the browser window when browser-hosted).</summary>
    public static class RootElementHelper {
        public static UIElement RootVisual {
            get { return Application.Current == null ? null : Application.Current.MainWindow; }
        }
        public static T GetContainer<T>() where T : class {
            return RootVisual as T;
        }
        /// <summary>Height of the desktop window's caption and frame, which its ActualHeight includes; none in a browser.</summary>
        public static double WindowHeightAdjustment {
            get {
                if(BrowserInteropHelper.IsBrowserHosted) return 0d;
                return SystemParameters.WindowCaptionHeight + 2 * SystemParameters.ResizeFrameHorizontalBorderHeight;
            }
        }
    }
}
