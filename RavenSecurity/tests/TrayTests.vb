' The tray menu of Form1's NotifyIcon1: its items run the jobs of the matching buttons.
Public Class TrayTests
    <Fact>
    Public Sub EachTrayItemReachesItsJobAndCloseEndsTheProgram()
        Dim form = StartForm1()
        For Each scan In {("Scan (Quick)", "Quick Scan"), ("Scan (Rootkit)", "Rootkit Scan")}
            Assert.Empty(Boxes(Sub() Tray(form, scan.Item1)))
            Assert.Equal(scan.Item2, form.FlatLabel10.Text)
            Assert.True(form.Timer1.Enabled)
            form.Timer1.Stop()
            form.ListBox1.Items.Clear()
        Next
        ' Full Scan asks first (a full scan lists every file of the home folder: too long here); No starts nothing.
        Assert.StartsWith("Important Scan Information!: ", Boxes(Sub() Tray(form, "Scan (Full)"), DialogResult.No).Single())
        Assert.False(form.Timer1.Enabled)
        ' The start made the server's database version the same as the local one.
        Assert.Equal({"No Updates!: Raven Security database is up-to-date!" & vbNewLine & "Database"}, Boxes(Sub() Tray(form, "Check For Database Update")))
        Assert.StartsWith("Something Went Wrong!: Something happened while gathering information for the update!", Boxes(Sub() Tray(form, "Check For Program Update")).Single())
        Tray(form, "Close Raven Security")
        Assert.True(form.IsDisposed)
        Assert.DoesNotContain(form, Application.OpenForms.Cast(Of Form))
    End Sub

    ' Clicks the item of the tray icon's menu that has this text.
    Private Sub Tray(form As Raven_Security.Form1, text As String)
        form.NotifyIcon1.ContextMenuStrip.Items.Cast(Of ToolStripItem).Single(Function(i) i.Text = text).PerformClick()
    End Sub
End Class
