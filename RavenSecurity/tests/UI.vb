Imports System.Reflection

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

' Shared by the tests: the program's folder, Form1 as the program starts it, clicks, message boxes
' and the update server stand-in.
Public Module UI
    ' The tests run beside "Raven Security.exe", so this is the program's own folder.
    Public ReadOnly Folder As String = Application.StartupPath

    ' Starts Form1 as the program does (its default instance, shown), after writing the licence
    ' file; Nothing leaves the program without one.
    Public Function StartForm1(Optional licence As String = "Raven Security Free Edition", Optional answer As DialogResult = DialogResult.OK) As Raven_Security.Form1
        Dim licx = Path.Combine(Folder, "License", "licx.database.raven")
        Directory.CreateDirectory(Path.GetDirectoryName(licx))
        If licence Is Nothing Then File.Delete(licx) Else File.WriteAllText(licx, licence)
        ' The start's server refresh asks the stand-in: the same database version there needs no answer.
        File.Copy(Path.Combine(Folder, "Store", "Database Version.txt"), Path.Combine(ServerData(), "Server_Data", "Raven", "Database_Version.txt"), True)
        ' Real time detection watches a folder of the tests' own, not the temp folder that scans list.
        Dim settings = Raven_Security.My.MySettings.Default
        If settings.realtimepath = "" Then settings.realtimepath = Directory.CreateDirectory(Path.Combine(Folder, "RealTime")).FullName
        If Raven_Security.My.MyProject.Forms.m_Form1 IsNot Nothing Then StopRefresh(Raven_Security.My.MyProject.Forms.m_Form1)
        Raven_Security.My.MyProject.Forms.Form1 = Nothing
        Dim form = Raven_Security.My.MyProject.Forms.Form1
        If last Is Nothing Then AddHandler AppDomain.CurrentDomain.DomainUnload, Sub() last.NotifyIcon1.Dispose()
        last = form
        Shown = Boxes(Sub() form.Show(), answer)
        Return form
    End Function

    ' Ends the server refresh that the form's start began, and takes its tray icon away.
    Public Sub StopRefresh(form As Raven_Security.Form1)
        Dim bw = CType(GetType(Raven_Security.Form1).GetField("bw", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(form), ComponentModel.BackgroundWorker)
        bw?.CancelAsync()
        WaitFor(Function() bw Is Nothing OrElse Not bw.IsBusy)
        form.NotifyIcon1.Dispose()
    End Sub

    ' The last form started: its tray icon goes with the tests, before Mono finalizes it without a display.
    Private last As Raven_Security.Form1

    ' The message boxes that the last StartForm1 showed.
    Public Shown As List(Of String)

    ' Clicks a control as the user does.
    Public Sub Click(control As Control)
        GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(control, {EventArgs.Empty})
    End Sub

    ' Runs the action, answering each message box it shows; returns the boxes' texts.
    Public Function Boxes(action As Action, Optional answer As DialogResult = DialogResult.OK) As List(Of String)
        Dim texts As New List(Of String)
        Dim closer As New Timer With {.Interval = 50}
        AddHandler closer.Tick, Sub()
                                    For Each box In Application.OpenForms.Cast(Of Form).Where(Function(f) f.GetType().Name = "MessageBoxForm").ToList()
                                        texts.Add(box.Text & ": " & CStr(box.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(box)))
                                        box.DialogResult = answer
                                    Next
                                End Sub
        closer.Start()
        Try
            action()
        Finally
            closer.Stop()
        End Try
        Return texts
    End Function

    ' Lets the form handle its messages and timers until the condition holds or the time is up.
    Public Function WaitFor(condition As Func(Of Boolean), Optional milliseconds As Integer = 20000) As Boolean
        Dim clock = Stopwatch.StartNew()
        Do Until condition()
            If clock.ElapsedMilliseconds > milliseconds Then Return False
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        Loop
        Return True
    End Function

    Private server As Process

    ' The stand-in's log: a line for each request, with its address and the answer's code.
    Public ReadOnly Requests As New Concurrent.ConcurrentQueue(Of String)

    ' The data folder of the update server stand-in (stubs/servers), started once on the port that
    ' the http_proxy setting names; tests write the files that it serves.
    Public Function ServerData() As String
        Dim data = Path.Combine(Folder, "ServerData")
        If server Is Nothing Then
            Directory.CreateDirectory(Path.Combine(data, "Server_Data", "Raven"))
            Dim port = New Uri(Environment.GetEnvironmentVariable("http_proxy")).Port
            Dim script = Path.GetFullPath(Path.Combine(Folder, "..", "..", "..", "..", "..", "stubs", "servers", "standin.py"))
            server = Process.Start(New ProcessStartInfo("python3", $"""{script}"" --port {port} --data ""{data}""") With {.UseShellExecute = False, .RedirectStandardError = True})
            AddHandler server.ErrorDataReceived, Sub(sender, e) Requests.Enqueue(e.Data)
            server.BeginErrorReadLine()
            AddHandler AppDomain.CurrentDomain.DomainUnload, Sub() server.Kill()
            Threading.Thread.Sleep(1000)
        End If
        Return data
    End Function
End Module
