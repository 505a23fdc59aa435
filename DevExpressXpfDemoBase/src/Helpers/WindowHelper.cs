/*
 * Starts dragging the main window if one exists; DragMove requires the left mouse button to be
 * down.
 */
using System.Windows;

namespace DevExpress.Xpf.DemoBase.Helpers {
    public static class WindowHelper {
        public static void DragMoveMainWindow() {
            if(Application.Current.MainWindow != null)
                Application.Current.MainWindow.DragMove();
        }
    }
}
