using System;
using DevExpress.Web.Mvc;

// Sets a client-side BeforeExportRequest handler, reads it back and lists the registered events.
class Program {
    static void Main() {
        var events = new MVCxReportViewerClientSideEvents();
        events.BeforeExportRequest = "function(s, e) { e.customArgs['format'] = 'pdf'; }";
        Console.WriteLine("BeforeExportRequest: " + events.BeforeExportRequest);
        Console.WriteLine("Event names: " + string.Join(", ", events.GetEventNames()));
    }
}
