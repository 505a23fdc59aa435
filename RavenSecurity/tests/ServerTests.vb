Imports System.ComponentModel
Imports System.Reflection

' Raven's server jobs against the update and licence server stand-ins (stubs/servers).
Public Class ServerTests
    Private Shared ReadOnly Store As String = Path.Combine(Folder, "Store", "Database Version.txt")
    ' The local version that the build puts beside the program (out/), restored after a test.
    Private Shared ReadOnly Built As String = Path.Combine(Folder, "..", "..", "..", "..", "..", "out", "Store", "Database Version.txt")
    Private Shared ReadOnly Shipped As String = If(File.Exists(Built), File.ReadAllText(Built), Nothing)

    ' Sets the local database version (Store\Database Version.txt) and the server's.
    Private Shared Sub Versions(local As String, server As String)
        Directory.CreateDirectory(Path.GetDirectoryName(Store))
        If local Is Nothing Then File.Delete(Store) Else File.WriteAllText(Store, local)
        Serve("Database_Version", server)
    End Sub

    ' Writes a file that the update server stand-in serves as Server_Data/Raven/<name>.txt.
    Private Shared Sub Serve(name As String, text As String)
        File.WriteAllText(Path.Combine(ServerData(), "Server_Data", "Raven", name & ".txt"), text)
    End Sub

    ' A program at the given place that leaves "<place>.ran" behind when it is started.
    Private Shared Function Recorder(place As String) As String
        Directory.CreateDirectory(Path.GetDirectoryName(place))
        File.WriteAllText(place, "#!/bin/sh" & vbLf & "touch ""$0.ran""" & vbLf)
        Process.Start(New ProcessStartInfo("chmod", $"+x ""{place}""") With {.UseShellExecute = False}).WaitForExit()
        File.Delete(place & ".ran")
        Return place & ".ran"
    End Function

    <Fact>
    Public Sub RefreshFillsNewsAndOffersFromTheServerWhileTheSplashFollowsIt()
        Dim names = {"News1_Text", "News1_Button", "News1_Video", "News2_Text", "News2_Button", "News2_Video", "News1_tab", "News2_tab", "Offer_Button", "Offer_alert", "Offer_tab"}
        For Each name In names
            Serve(name, "served " & name)
        Next
        Versions("7.0", "7.0")
        ' The splash as an earlier refresh leaves it: loaded, its polling stopped at 100.
        Dim splash = Raven_Security.My.MyProject.Forms.animateform
        splash.Show()
        splash.Hide()
        splash.Timer1.Stop()
        Dim form = StartForm1()
        Dim bw = CType(GetType(Raven_Security.Form1).GetField("bw", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(form), BackgroundWorker)
        Dim texts = Boxes(Sub()
                              ' The start may have begun the refresh already, as the button does.
                              If Not bw.IsBusy Then Click(form.FlatButton11)
                              Assert.True(bw.IsBusy)
                              Assert.True(splash.Visible)
                              Click(form.FlatButton11)
                              Assert.Equal("Raven Security can't continue, please finish the current task!", form.NotifyIcon1.BalloonTipText)
                              Assert.True(WaitFor(Function() splash.FlatLabel2.Text.EndsWith("% Downloading News...")))
                              Assert.True(WaitFor(Function() Not bw.IsBusy))
                          End Sub)
        Assert.Empty(texts)
        Assert.False(splash.Visible)
        Assert.Equal("Raven Security is done downloading data for news and offer tab!", form.NotifyIcon1.BalloonTipText)
        Dim shown = {form.TextBox1.Text, form.FlatButton2.Text, form.AxShockwaveFlash1.Movie, form.TextBox2.Text, form.FlatButton3.Text,
                     form.AxShockwaveFlash2.Movie, form.TabPage9.Text, form.TabPage10.Text, form.offerbutton.Text, form.offeralert.Text, form.TabPage11.Text}
        Assert.Equal(names.Select(Function(n) "served " & n), shown)
        Versions(Shipped, Shipped)
    End Sub

    <Fact>
    Public Sub NewsButtonsOpenOnlyHttpLinksAndTheOfferButtonShowsTheSerial()
        ' Mono has no shell handler for addresses here: it tries an address as a program path from
        ' the current folder, so a recorder at that path shows that Process.Start was called.
        Dim http = Recorder(Path.Combine(Folder, "http:", "fenterio.example", "news", "open-test"))
        Dim ftp = Recorder(Path.Combine(Folder, "ftp:", "fenterio.example", "news", "open-test"))
        Try
            Serve("News1_link", " http://fenterio.example/news/open-test" & vbCrLf)
            Serve("News2_Link", "ftp://fenterio.example/news/open-test")
            Serve("Offer_Serial", "RVN-TEST-SERIAL")
            Dim form = StartForm1()
            Click(form.FlatButton3)
            Click(form.FlatButton2)
            Assert.True(WaitFor(Function() File.Exists(http), 5000))
            Assert.False(File.Exists(ftp))
            Click(form.offerbutton)
            Assert.Equal("RVN-TEST-SERIAL", form.offertextbox.Text)
        Finally
            Directory.Delete(Path.Combine(Folder, "http:"), True)
            Directory.Delete(Path.Combine(Folder, "ftp:"), True)
        End Try
    End Sub

    <Fact>
    Public Sub DatabaseCheckComparesTheStoreVersionWithTheServerAndStartsTheDownloader()
        Dim started = Recorder(Path.Combine(Folder, "Database Downloader.exe"))
        Try
            Versions("1.0.1", "1.0.1")
            Dim form = StartForm1()
            Dim upToDate = "No Updates!: Raven Security database is up-to-date!" & vbNewLine & "Database"
            Assert.Equal({upToDate}, Boxes(Sub() Click(form.ButtonBlue2)))
            Assert.False(File.Exists(started))

            Versions("1.0.1", "1.0.2")
            ' (Contains: a refresh that an earlier start began may also check meanwhile.)
            Assert.Contains("New Version!: There is an update for Raven Security Database! Please close Raven Security.", Boxes(Sub() Click(form.ButtonBlue2)))
            Assert.True(WaitFor(Function() File.Exists(started), 5000))
            ' The versions are numbers: 10 is newer than 9, and the served line end counts for nothing.
            File.Delete(started)
            Versions("9", "10" & vbLf)
            Assert.Contains("New Version!: There is an update for Raven Security Database! Please close Raven Security.", Boxes(Sub() Click(form.ButtonBlue2)))
            Assert.True(WaitFor(Function() File.Exists(started), 5000))

            File.Delete(Path.Combine(ServerData(), "Server_Data", "Raven", "Database_Version.txt"))
            Assert.Contains(Boxes(Sub() Click(form.ButtonBlue2)), Function(t) t.StartsWith("Something Went Wrong!: Something happened while gathering information for the update!") AndAlso t.Contains("(404) Not Found"))
        Finally
            File.Delete(Path.Combine(Folder, "Database Downloader.exe"))
            File.Delete(started)
            Versions(Shipped, Shipped)
        End Try
    End Sub

    <Fact>
    Public Sub ProgramUpdateReportsThatTheUpdaterDoesNotStart()
        Dim form = StartForm1()
        Dim texts = Boxes(Sub() Click(form.ButtonBlue1))
        Assert.StartsWith("Something Went Wrong!: Something happened while gathering information for the update!", texts.Single())
        Assert.Contains("Original Error: Cannot find the specified file", texts.Single())
    End Sub

    <Fact>
    Public Sub EveryTierKeyReachesTheLicenceServerWhichRefusesSoTheEditionStaysFree()
        Dim form = StartForm1()
        Dim licx = Path.Combine(Folder, "License", "licx.database.raven")
        Dim settings = Raven_Security.My.MySettings.Default
        For Each key In {settings.bronze, settings.silver, settings.gold, settings.diamond, settings.Dev}
            File.WriteAllText(licx, "Raven Security Free Edition")
            form.GenesisTextbox1.Text = key
            Click(form.ButtonBlue3)
            ' The matched key removed the licence file before asking the server, which sent nothing.
            Assert.False(File.Exists(licx))
            Assert.DoesNotContain(Application.OpenForms.Cast(Of Form), Function(f) f.Name.EndsWith("SUB"))
        Next
        Assert.Contains("(Free Edition)", form.FormSkin1.Text)
        Assert.False(form.FlatButton18.Enabled)
    End Sub
End Class
