using System;
using System.Reflection;
using System.Windows.Threading;

namespace DevExpress.Xpf.DemoBase {
    public partial class DemoDataLoader {
        /// <summary>
        /// Reads the catalogue for demoAssembly and hands the loader to loaded. With asynchronous
        /// set, the work waits on the dispatcher until pending rendering is done, so the shell
        /// (with its whole top part) appears first; otherwise it runs at once.
        /// </summary>
        public static void Load(Assembly demoAssembly, Action<DemoDataLoader> loaded, bool asynchronous) {
            Action load = () => {
                DemoDataLoader loader = new DemoDataLoader(demoAssembly);
                loader.LoadCore();
                if(loaded != null) loaded(loader);
            };
            if(asynchronous)
                Dispatcher.CurrentDispatcher.BeginInvoke(load, DispatcherPriority.Background);
            else
                load();
        }
    }
}
