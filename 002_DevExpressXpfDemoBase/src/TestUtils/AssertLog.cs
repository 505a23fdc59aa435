using System.Collections.Generic;
using System.Diagnostics;

namespace DevExpress.Xpf.DemoBase.TestUtils {
    /// <summary>
    /// Assertions of the demo test fixtures that log instead of throwing, so one run collects
    /// every failure: each is kept in Messages and written to the trace.
    /// </summary>
    public static class AssertLog {
        static readonly List<string> messages = new List<string>();
        public static IList<string> Messages { get { return messages.AsReadOnly(); } }
        public static void IsTrue(bool condition, string message) {
            if(condition) return;
            messages.Add(message);
            Trace.WriteLine("AssertLog: " + message);
        }
    }
}
