/*
 * Declares the demo view and link-destination enums, three event-handler delegates that take a
 * sender and an args object, and RoutedEventArgs subclasses that carry either a theme name or a
 * list of demo modules. Each args object gets its value once in its constructor and is read-only
 * after that.
 */
using System.Collections.Generic;
using System.Windows;
namespace DevExpress.Xpf.DemoBase.DemoBase {
    public enum DemoModuleView { Demo, Code, Xaml }
    public enum LinkDestinationType { Unknown, WebPage, DifferentDemo, LocalModule }
    public delegate void LoadEventHandler(object sender, LoadEventArgs e);
    public delegate void ThemeSelectedEventHandler(object sender, ThemeSelectedEventArgs e);
    public delegate void UnloadEventHandler(object sender, UnloadEventArgs e);
    // The routed forms are unused by the callers, which take the EventArgs forms in DemoInterface.cs
    // and DemoNavigatorControl.cs; they are kept apart in this nested namespace.
    namespace Routed {
    public class ThemeSelectedEventArgs : RoutedEventArgs {
        public ThemeSelectedEventArgs(string themeName) {
            this.ThemeName = themeName;
        }
        public string ThemeName { get; private set; }
    }
    public class LoadEventArgs : RoutedEventArgs {
        /// <summary>
        /// The list reference is stored as given, so later changes to the caller's list show up
        /// through LoadedDemoModules.
        /// </summary>
        public LoadEventArgs(IList<DemoModuleBase> loadedDemoModules) {
            LoadedDemoModules = loadedDemoModules;
        }
        public IList<DemoModuleBase> LoadedDemoModules { get; private set; }
    }
    public class UnloadEventArgs : RoutedEventArgs {
        public UnloadEventArgs(IList<DemoModuleBase> unloadedDemoModules) {
            UnloadedDemoModules = unloadedDemoModules;
        }
        public IList<DemoModuleBase> UnloadedDemoModules { get; private set; }
    }
    }
}
