' The tray menu of Form1's NotifyIcon1: its items run the jobs of the matching buttons.
Public Class TrayTests
    <Fact>
    Public Sub TrayScansRunTheScansOfTheirButtons()
        Dim form = StartForm1()
        Dim planted = Path.Combine(Path.GetTempPath(), "raven-tray-test.txt")
        File.WriteAllText(planted, "")
        ' What a scan leaves: its label, tab, timer, question, whether it listed the test's files, log line.
        Dim scan = Function(click As Action, answer As DialogResult)
                       form.ListBox1.Items.Clear()
                       form.FlatLabel10.Text = ""
                       Dim asked = Boxes(click, answer).Select(Function(b) b.Split(":"c)(0))
                       Dim found = {planted, Path.Combine(Folder, "RavenSecurity.Tests.dll")}.Select(Function(f) form.ListBox1.Items.Contains(f))
                       Dim s = $"{form.FlatLabel10.Text}|{form.FlatTabControl5.SelectedTab.Name}|{form.Timer1.Enabled}|{String.Join(",", asked)}|{String.Join(",", found)}|" &
                               File.ReadLines(Path.Combine(Folder, "Log", "Log.txt")).Last().Split("@"c)(0)
                       form.Timer1.Stop()
                       Return s
                   End Function
        Dim quick = scan(Sub() Tray(form, "Scan (Quick)"), DialogResult.OK)
        ' (Quick Scan lists the temp folder, where the tests' own folder may lie.)
        Assert.Equal($"Quick Scan|TabPage19|True||True,{Folder.StartsWith(Path.GetTempPath())}|Quick Scan Started ", quick)
        Assert.Equal(scan(Sub() Click(form.FlatButton4), DialogResult.OK), quick)
        Dim rootkit = scan(Sub() Tray(form, "Scan (Rootkit)"), DialogResult.OK)
        Assert.Equal("Rootkit Scan|TabPage19|True||False,True|Rootkit Scan Started ", rootkit)
        Assert.Equal(scan(Sub() Click(form.FlatButton8), DialogResult.OK), rootkit)
        ' Full Scan asks first (a full scan lists every file of the home folder: too long here); No starts nothing.
        Dim full = scan(Sub() Tray(form, "Scan (Full)"), DialogResult.No)
        Assert.Equal("|TabPage19|False|Important Scan Information!|False,False|Rootkit Scan Started ", full)
        Assert.Equal(scan(Sub() Click(form.FlatButton5), DialogResult.No), full)
        File.Delete(planted)
    End Sub

    <Fact>
    Public Sub TrayUpdateItemsRunTheChecksOfTheirButtons()
        Dim form = StartForm1()
        File.WriteAllText(Path.Combine(ServerData(), "Server_Data", "Raven", "Database_Version.txt"), "1.0.0.7")
        Directory.CreateDirectory(Path.Combine(Folder, "Store"))
        File.WriteAllText(Path.Combine(Folder, "Store", "Database Version.txt"), "1.0.0.7")
        Dim database = Boxes(Sub() Tray(form, "Check For Database Update"))
        Assert.Equal({"No Updates!: Raven Security database is up-to-date!" & vbNewLine & "Database"}, database)
        Assert.Equal(Boxes(Sub() Click(form.ButtonBlue2)), database)
        Dim program = Boxes(Sub() Tray(form, "Check For Program Update"))
        Assert.StartsWith("Something Went Wrong!: Something happened while gathering information for the update!", program.Single())
        Assert.Equal(Boxes(Sub() Click(form.ButtonBlue1)), program)
    End Sub

    <Fact>
    Public Sub CloseItemClosesTheProgram()
        Dim form = StartForm1()
        Tray(form, "Close Raven Security")
        Assert.True(form.IsDisposed)
        Assert.DoesNotContain(form, Application.OpenForms.Cast(Of Form))
    End Sub

    ' Clicks the item of the tray icon's menu that has this text.
    Private Sub Tray(form As Raven_Security.Form1, text As String)
        form.NotifyIcon1.ContextMenuStrip.Items.Cast(Of ToolStripItem).Single(Function(i) i.Text = text).PerformClick()
    End Sub
End Class
