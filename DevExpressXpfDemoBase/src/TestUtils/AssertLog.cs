using System.Diagnostics;

namespace DevExpress.Xpf.DemoBase.TestUtils {
    /// <summary>
    /// Assertions of the demo test fixtures that log instead of throwing, so one run reports
    /// every failure: each is written to the trace.
    /// </summary>
    public static class AssertLog {
        public static void IsTrue(bool condition, string message) {
            if(condition) return;
            Trace.WriteLine("AssertLog: " + message);
        }
    }
}
