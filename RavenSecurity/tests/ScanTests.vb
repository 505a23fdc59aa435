Imports System.ComponentModel
Imports System.Reflection
Imports Raven_Security
Imports Program = Raven_Security.My

' Raven's start, scans, detection, stop, quarantine, log and real time detection, each
' through Form1 as the program starts it (with its server refresh) and the files it reads.
Public Class ScanTests
    Implements IDisposable

    ' The EICAR test file (written at run time); its MD5 is the first entry of the shipped viruslist.dat.
    Private Const Eicar As String = "X5O!P%@AP[4\PZX54(P^)7CC)7}$EICAR-STANDARD-ANTIVIRUS-TEST-FILE!$H+H*"
    Private ReadOnly work As String = Path.Combine(Folder, "ScanWork")
    Private ReadOnly temp As String = Path.Combine(Path.GetTempPath(), "RavenScanTests-" & Guid.NewGuid().ToString("N"))
    Private ReadOnly log As String = Path.Combine(Folder, "Log", "Log.txt")
    Private ReadOnly form As Form1
    Private ReadOnly started As New List(Of Form1)

    Public Sub New()
        For Each d In {work, temp}
            If Directory.Exists(d) Then Directory.Delete(d, True)
            Directory.CreateDirectory(d)
        Next
        File.WriteAllText(Path.Combine(work, "clean.txt"), "clean")
        File.WriteAllText(Path.Combine(temp, "clean.txt"), "clean")
        If File.Exists(log) Then File.Delete(log)
        Program.MyProject.Forms.Quarantine.ListBox2.Items.Clear()
        form = Start()
    End Sub

    ' Starts Form1; Dispose ends the server refresh that each start begins.
    Private Function Start() As Form1
        started.Add(StartForm1())
        Return started.Last()
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        For Each f In started
            StopRefresh(f)
        Next
        Program.MyProject.Forms.Detect.Close()
        Program.Settings.userealtime = "true"
        Program.Settings.realtimepath = ""
        Directory.Delete(temp, True)
        Directory.Delete(work, True)
    End Sub

    ' Selects the tabs that hold the control, as a user opens them.
    Private Shared Sub ShowTab(c As Control)
        Do While c IsNot Nothing
            If TypeOf c Is TabPage Then CType(c.Parent, TabControl).SelectedTab = c
            c = c.Parent
        Loop
        Application.DoEvents()
    End Sub

    ' Lets Timer1 check the listed files until the scan ends; returns the boxes it showed.
    Private Function Finish() As List(Of String)
        Return Boxes(Sub() Assert.True(WaitFor(Function() Not form.Timer1.Enabled, 120000)))
    End Function

    ' Clicks Target Scan and picks the folder in its folder dialog.
    Private Sub TargetScan(folderPath As String)
        Dim picker As New Timer With {.Interval = 50}
        AddHandler picker.Tick, Sub()
                                    For Each f In Application.OpenForms.Cast(Of Form).Where(Function(x) x.Modal).ToList()
                                        form.FolderBrowserDialog1.SelectedPath = folderPath
                                        f.DialogResult = DialogResult.OK
                                    Next
                                End Sub
        picker.Start()
        Click(form.FlatButton7)
        picker.Stop()
        form.FolderBrowserDialog1.SelectedPath = folderPath
    End Sub

    <Fact>
    Public Sub FreeEditionStartShowsTheFreeEditionAndStartsTheServerRefresh()
        Assert.Empty(Shown)
        Assert.Equal("Raven Security  (Free Edition)  For " & My.User.Name, form.FormSkin1.Text)
        Assert.Equal("Bronze Edition was not licensed successfully!", form.FlatAlertBox1.Text)
        Assert.Equal(FlatAlertBox._Kind.Error, form.FlatAlertBox4.kind)
        Assert.Contains("You only have the Free Edition. Please purchase Bronze", form.NotificationBox6.Text)
        For Each b As Control In {form.BronzePurchaseButton, form.SilverPurchaseButton, form.GoldPurchaseButton, form.DiamondPurchaseButton}
            ShowTab(b)
            Assert.True(b.Visible, b.Name)
        Next
        Assert.All({form.FlatButton14, form.FlatButton15, form.FlatButton16, form.FlatButton17, form.FlatButton18}, Sub(b) Assert.False(b.Enabled))
        Assert.True(Program.MyProject.Forms.animateform.Visible)
    End Sub

    <Fact>
    Public Sub EachScanListsItsFoldersAndChecksThemUntilFinished()
        ' (Quick Scan's other entry is in the Stop test, the tray's in TrayTests.)
        Dim scans As (Control, String, String)() = {(form.FlatButton4, "Quick Scan", temp), (form.FlatButton6, "Special Scan", temp),
                     (form.FlatButton8, "Rootkit Scan", work)}
        For Each s In scans
            Click(s.Item1)
            Assert.Equal(s.Item2, form.FlatLabel10.Text)
            Assert.Contains(Path.Combine(s.Item3, "clean.txt"), form.ListBox1.Items.Cast(Of String))
            Assert.Equal("Raven Security: Finished Scanning", Finish().First())
            Assert.Empty(form.ListBox1.Items)
        Next
        Dim starts = File.ReadAllLines(log).Where(Function(l) l.Contains(" Started @ ")).Select(Function(l) l.Split("@"c)(0))
        Assert.Equal({"Quick Scan Started ", "Special Scan Started ", "Rootkit Scan Started "}, starts)
        Dim lines = File.ReadAllLines(log).Length

        ' Full Scan asks first; No leaves everything as it was.
        Dim texts = Boxes(Sub() Click(form.FlatButton5), DialogResult.No)
        Assert.StartsWith("Important Scan Information!: Please note that scanning all of your drives", Assert.Single(texts))
        Assert.False(form.Timer1.Enabled)
        Assert.Empty(form.ListBox1.Items)
        Assert.Equal(lines, File.ReadAllLines(log).Length)

        ' Target Scan: a clean folder ends in the no threat state.
        TargetScan(work)
        Assert.Equal("Target Scan", form.FlatLabel10.Text)
        Assert.Equal({Path.Combine(work, "clean.txt")}, form.ListBox1.Items.Cast(Of String))
        Assert.Contains("Raven Security: No Threats were detected", Finish())
        Assert.Equal(NotificationBox.Type.Success, form.notifyscan.NotificationType)
        ShowTab(form.good)
        Assert.True(form.good.Visible)
        Assert.False(form.caution.Visible)
    End Sub

    <Fact>
    Public Sub DetectedFileIsListedQuarantinedAndRemoved()
        File.WriteAllText(Path.Combine(work, "eicar.com"), Eicar)
        File.WriteAllText(Path.Combine(work, "eicar2.com"), Eicar)
        TargetScan(work)
        Assert.Equal({"Raven Security: Finished Scanning"}, Finish())
        Dim found = {Path.Combine(work, "eicar.com"), Path.Combine(work, "eicar2.com")}
        Assert.Equal(found, Program.MyProject.Forms.Detect.ListBox1.Items.Cast(Of String).OrderBy(Function(f) f))
        Assert.True(Program.MyProject.Forms.Detect.Visible)
        Dim quarantine = Program.MyProject.Forms.Quarantine
        Assert.Equal(found, quarantine.ListBox2.Items.Cast(Of String).OrderBy(Function(f) f))
        Assert.Equal(NotificationBox.Type.Warning, form.notifyscan.NotificationType)
        ShowTab(form.caution)
        Assert.True(form.caution.Visible)
        Assert.False(form.good.Visible)
        Dim lines = File.ReadAllLines(log)
        Assert.StartsWith("Target Scan Started @ ", lines(0))
        Assert.Equal(2, lines.Count(Function(l) l.StartsWith("Virus detected @ ")))

        ' The Quarantine button opens the window; Remove deletes the selected file and unlists it.
        Click(form.FlatButton10)
        Assert.True(quarantine.Visible)
        quarantine.ListBox2.SelectedItem = found(0)
        Assert.Equal({"Raven Security: Threat Was Removed Successfully!"}, Boxes(Sub() Click(quarantine.FlatButton2)))
        Assert.False(File.Exists(found(0)))
        Assert.Equal({found(1)}, quarantine.ListBox2.Items.Cast(Of String))

        ' Delete All: Form1.Timer2 deletes each listed file until the list is empty.
        File.WriteAllText(found(0), Eicar)
        quarantine.ListBox2.Items.Add(found(0))
        Dim texts = Boxes(Sub()
                              Click(quarantine.FlatButton1)
                              WaitFor(Function() Not form.Timer2.Enabled)
                          End Sub)
        Assert.Equal({"Raven Security: Threat Was Removed Successfully!"}, texts)
        Assert.Empty(quarantine.ListBox2.Items)
        Assert.False(File.Exists(found(0)) OrElse File.Exists(found(1)))
        Assert.StartsWith("Virus removed @ ", File.ReadAllLines(log).Last())

        ' A file that can't be deleted is reported, and Delete All stops.
        quarantine.ListBox2.Items.Add(found(0))
        texts = Boxes(Sub()
                          Click(quarantine.FlatButton1)
                          WaitFor(Function() Not form.Timer2.Enabled)
                      End Sub)
        Assert.StartsWith("Raven Security: Threat could not be removed!", texts.Single())
        Assert.Equal({found(0)}, quarantine.ListBox2.Items.Cast(Of String))
        Click(quarantine.FlatButton3)
        Assert.True(quarantine.IsDisposed)
        Program.MyProject.Forms.Detect.Close()
    End Sub

    <Fact>
    Public Sub ScanReadsTheVirusListBesideTheProgramAndStopsWithoutIt()
        Dim list = Path.Combine(Folder, "viruslist.dat")
        File.WriteAllText(Path.Combine(work, "eicar.com"), Eicar)
        Try
            ' Started from another folder, the scan still finds what the list names.
            Environment.CurrentDirectory = temp
            TargetScan(work)
            Assert.Equal({"Raven Security: Finished Scanning"}, Finish())
            Assert.Contains(Path.Combine(work, "eicar.com"), Program.MyProject.Forms.Quarantine.ListBox2.Items.Cast(Of String))
            ' Without the list nothing is checked: the scan stops and says so, and the log names the file.
            File.Move(list, list & ".away")
            TargetScan(work)
            Assert.StartsWith("Raven Security: Raven Security could not read its virus database!", Finish().Single())
            Assert.StartsWith("Could not scan " & form.ListBox1.Items(0), File.ReadAllLines(log).Last())
        Finally
            Environment.CurrentDirectory = Folder
            If File.Exists(list & ".away") Then File.Move(list & ".away", list)
        End Try
    End Sub

    <Fact>
    Public Sub StopEndsTheScanAndViewLogFileOpensTheLog()
        ' Quick Scan from the Dashboard, stopped while Timer1 checks its files.
        Click(form.FlatButton1)
        Assert.Equal("Quick Scan", form.FlatLabel10.Text)
        Assert.Contains(Path.Combine(temp, "clean.txt"), form.ListBox1.Items.Cast(Of String))
        Assert.True(WaitFor(Function() form.ProgressBar1.Value > 5))
        Click(form.FlatButton9)
        Assert.False(form.Timer1.Enabled)
        Assert.Empty(form.ListBox1.Items)
        Assert.Equal({"0", "0", "0"}, {form.files.Text, form.total.Text, form.detected.Text})
        Assert.Equal(0, form.ProgressBar1.Value)
        Assert.True(Program.MyProject.Forms.stopalert.Visible)
        Assert.Equal(NotificationBox.Type.Notice, form.notifyscan.NotificationType)
        Assert.StartsWith("Scan was stopped by user @ ", File.ReadAllLines(log).Last())
        Program.MyProject.Forms.stopalert.Close()
        Assert.Equal(2, File.ReadAllLines(log).Length)

        ' Opening a document needs a shell handler, which Mono doesn't have.
        Dim opening = Assert.Throws(Of TargetInvocationException)(Sub() Click(form.FlatButton13))
        Assert.IsType(Of Win32Exception)(opening.InnerException)
    End Sub

    <Fact>
    Public Sub RealTimeDetectionWatchesTheSetFolderUntilTurnedOff()
        Program.Settings.realtimepath = work
        Dim f = Start()
        ShowTab(f.ListBox3)
        Assert.True(f.ListBox3.Visible, "visible")
        Assert.True(f.FlatToggle1.Checked)
        Dim clean = Path.Combine(work, "new.txt")
        File.WriteAllText(clean, "new")
        Assert.True(WaitFor(Function() f.ListBox3.Items.Contains(clean), 5000), String.Join("|", f.ListBox3.Items.Cast(Of String)))
        Dim eicarFile = Path.Combine(work, "eicar.com")
        File.WriteAllText(eicarFile, Eicar)
        Assert.True(WaitFor(Function() Program.MyProject.Forms.Detect.Visible AndAlso Program.MyProject.Forms.Detect.ListBox1.Items.Contains(eicarFile), 5000))
        ShowTab(f.bad)
        Assert.True(f.bad.Visible)
        Assert.StartsWith("Virus detected @ ", File.ReadAllLines(log).Last())
        Program.MyProject.Forms.Detect.Close()

        ' Off: nothing is watched, and the setting keeps it off at the next start.
        Click(f.FlatToggle1)
        Assert.Equal("false", Program.Settings.userealtime)
        Assert.StartsWith("Raven Security Real Time Detection (Disabled) @ ", File.ReadAllLines(log).Last())
        f.ListBox3.Items.Clear()
        File.WriteAllText(Path.Combine(work, "off.txt"), "off")
        WaitFor(Function() False, 1000)
        Assert.Empty(f.ListBox3.Items)
        Dim again = Start()
        Assert.False(again.FlatToggle1.Checked)
        Assert.False(again.FileSystemWatcher1.EnableRaisingEvents)
    End Sub
End Class
