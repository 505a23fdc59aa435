/*
 * Checks that MVCxReportViewerClientSideEvents returns a BeforeExportRequest script exactly as it
 * was set, and lists that event's name after the names that ReportViewerClientSideEvents lists.
 */
using System.Linq;
using DevExpress.Web.Mvc;
using DevExpress.XtraReports.Web;
using Xunit;

public class ClientSideEventsTests
{
    [Fact]
    public void BeforeExportRequest_IsKeptAndReadBack()
    {
        var events = new MVCxReportViewerClientSideEvents();
        events.BeforeExportRequest = "function(s, e) { }";
        Assert.Equal("function(s, e) { }", events.BeforeExportRequest);
    }

    [Fact]
    public void BeforeExportRequest_IsRegisteredAfterTheViewerNames()
    {
        var names = new MVCxReportViewerClientSideEvents().GetEventNames();
        var viewer = new ReportViewerClientSideEvents().GetEventNames();
        // Assert.Equal compares the sequences element by element, so BeforeExportRequest must
        // appear once and come last.
        Assert.Equal(viewer.Concat(new[] { "BeforeExportRequest" }), names);
    }
}
