// Stand-in for DevExpress.XtraReports.Web.ReportViewerClientSideEvents (DevExpress, not served by
// any registry): client-side handlers kept by event name, and the list of event names built by
// calling AddEventNames, which subclasses extend with their own names.
using System.Collections.Generic;

namespace DevExpress.XtraReports.Web {
    public class ReportViewerClientSideEvents {
        readonly Dictionary<string, string> handlers = new Dictionary<string, string>();

        protected string GetEventHandler(string eventName) {
            string handler;
            return handlers.TryGetValue(eventName, out handler) ? handler : "";
        }

        protected void SetEventHandler(string eventName, string handler) {
            handlers[eventName] = handler ?? "";
        }

        /// <summary>The viewer's own client-side event names.</summary>
        protected virtual void AddEventNames(List<string> names) {
            names.Add("Init");
            names.Add("PageLoad");
            names.Add("BeginCallback");
            names.Add("EndCallback");
            names.Add("CallbackError");
        }

        /// <summary>All registered event names, as AddEventNames lists them.</summary>
        public List<string> GetEventNames() {
            var names = new List<string>();
            AddEventNames(names);
            return names;
        }
    }
}
