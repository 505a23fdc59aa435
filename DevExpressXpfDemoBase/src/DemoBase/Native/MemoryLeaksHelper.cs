using System;

namespace DevExpress.Xpf.DemoBase.DemoBase.Native {
    public static class MemoryLeaksHelper {
        /// <summary>Collects, runs the finalizers that collection queued, and collects what they freed.</summary>
        public static void GarbageCollect() {
            GC.Collect();
            GC.WaitForPendingFinalizers();
            GC.Collect();
        }
    }
}
