/*
 * Adds a BeforeExportRequest client-side handler to the report viewer's events, storing it through
 * the base named-handler methods and registering its name in AddEventNames.
 */
using System.ComponentModel;
using System.Drawing.Design;

namespace DevExpress.Web.Mvc {      
    public class MVCxReportViewerClientSideEvents : DevExpress.XtraReports.Web.ReportViewerClientSideEvents {

        [Localizable(false), Description(""), DefaultValue(""), NotifyParentProperty(true)]
        [Editor(typeof(DevExpress.Web.ASPxClasses.Design.ClientSideEventsEditor), typeof(UITypeEditor))]
        public string BeforeExportRequest {
            get { return GetEventHandler("BeforeExportRequest"); }
            set { SetEventHandler("BeforeExportRequest", value); }
        }

        /// <summary>
        /// The base call keeps the inherited event names, and the added name must match the key
        /// used by the BeforeExportRequest property.
        /// </summary>
        protected override void AddEventNames(System.Collections.Generic.List<string> names) {
            base.AddEventNames(names);
            names.Add("BeforeExportRequest");
        }
    }
}
