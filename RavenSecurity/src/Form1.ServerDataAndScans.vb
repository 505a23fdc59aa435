Imports System.IO
Imports System.Runtime.InteropServices
Imports System.Net
Imports System.Text
Imports System.Drawing
Imports System.Timers
Imports System.Threading
Imports System.Security.Cryptography
Imports System.IO.DriveInfo
Imports MetroControls
Imports System.Media

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Refreshes the news area from the update server through eight separate download-and-assign
    ''' blocks. Each block sends one HTTP GET, reads the whole body as a string and places it into
    ''' one control. Every block has its own Try, so a failed request leaves only that control
    ''' unchanged and the next block still runs. GetResponse blocks, so the calling thread waits for
    ''' each request in turn before the next one starts.
    ''' </summary>
    Private Sub newsrefresh()
        Try
            Dim serverText As String
            Dim Request As System.Net.HttpWebRequest = System.Net.HttpWebRequest.Create("http://updates.example/Server_Data/Raven/News1_Text.txt")
            ' GetResponse throws a WebException when the host can't be reached or the server
            ' returns a non-success status. The empty Catch swallows it, so the control keeps
            ' whatever text it had before.
            Dim Response As System.Net.HttpWebResponse = Request.GetResponse
            Dim ResponseStream As System.IO.StreamReader = New System.IO.StreamReader(Response.GetResponseStream)
            ' ReadToEnd returns the body exactly as sent, with no trimming. A body of "Hello"
            ' followed by a line break puts both the word and the line break into the control.
            serverText = ResponseStream.ReadToEnd
            ResponseStream.Close()

            TextBox1.Text = serverText
        Catch ex As Exception
        End Try

        'News Text 1
        Try
            Dim serverText As String
            Dim Request As System.Net.HttpWebRequest = System.Net.HttpWebRequest.Create("http://updates.example/Server_Data/Raven/News1_Button.txt")
            Dim Response As System.Net.HttpWebResponse = Request.GetResponse
            Dim ResponseStream As System.IO.StreamReader = New System.IO.StreamReader(Response.GetResponseStream)
            serverText = ResponseStream.ReadToEnd
            ResponseStream.Close()

            FlatButton2.Text = serverText
        Catch ex As Exception
        End Try

        'News Button 1
        Try
            Dim serverText As String
            Dim Request As System.Net.HttpWebRequest = System.Net.HttpWebRequest.Create("http://updates.example/Server_Data/Raven/News1_Video.txt")
            Dim Response As System.Net.HttpWebResponse = Request.GetResponse
            Dim ResponseStream As System.IO.StreamReader = New System.IO.StreamReader(Response.GetResponseStream)
            serverText = ResponseStream.ReadToEnd
            ResponseStream.Close()

            ' The downloaded text becomes the Movie property as it stands, so any trailing
            ' whitespace or line break in the server file becomes part of the value the control is
            ' asked to load.
            AxShockwaveFlash1.Movie = serverText
        Catch ex As Exception
        End Try

        'News Flash 1
        'News Text 2
        Try
            Dim serverText As String
            Dim Request As System.Net.HttpWebRequest = System.Net.HttpWebRequest.Create("http://updates.example/Server_Data/Raven/News2_Text.txt")
            Dim Response As System.Net.HttpWebResponse = Request.GetResponse
            Dim ResponseStream As System.IO.StreamReader = New System.IO.StreamReader(Response.GetResponseStream)
            serverText = ResponseStream.ReadToEnd
            ResponseStream.Close()

            TextBox2.Text = serverText
        Catch ex As Exception
        End Try

        'News Text 2
        Try
            Dim serverText As String
            Dim Request As System.Net.HttpWebRequest = System.Net.HttpWebRequest.Create("http://updates.example/Server_Data/Raven/News2_Button.txt")
            Dim Response As System.Net.HttpWebResponse = Request.GetResponse
            Dim ResponseStream As System.IO.StreamReader = New System.IO.StreamReader(Response.GetResponseStream)
            serverText = ResponseStream.ReadToEnd
            ResponseStream.Close()

            FlatButton3.Text = serverText
        Catch ex As Exception
        End Try

        'News Button 2
        Try
            Dim serverText As String
            Dim Request As System.Net.HttpWebRequest = System.Net.HttpWebRequest.Create("http://updates.example/Server_Data/Raven/News2_Video.txt")
            Dim Response As System.Net.HttpWebResponse = Request.GetResponse
            Dim ResponseStream As System.IO.StreamReader = New System.IO.StreamReader(Response.GetResponseStream)
            serverText = ResponseStream.ReadToEnd
            ResponseStream.Close()

            AxShockwaveFlash2.Movie = serverText
        Catch ex As Exception
        End Try

        'News Flash 2
        'News Tab 1
        Try
            Dim serverText As String
            Dim Request As System.Net.HttpWebRequest = System.Net.HttpWebRequest.Create("http://updates.example/Server_Data/Raven/News1_tab.txt")
            Dim Response As System.Net.HttpWebResponse = Request.GetResponse
            Dim ResponseStream As System.IO.StreamReader = New System.IO.StreamReader(Response.GetResponseStream)
            serverText = ResponseStream.ReadToEnd
            ResponseStream.Close()

            ' Tab captions also come from the server. An empty body gives an empty caption, while
            ' a failed request keeps the caption the tab already had.
            TabPage9.Text = serverText
        Catch ex As Exception
        End Try
        'News Tab 2
        Try
            Dim serverText As String
            Dim Request As System.Net.HttpWebRequest = System.Net.HttpWebRequest.Create("http://updates.example/Server_Data/Raven/News2_tab.txt")
            Dim Response As System.Net.HttpWebResponse = Request.GetResponse
            Dim ResponseStream As System.IO.StreamReader = New System.IO.StreamReader(Response.GetResponseStream)
            serverText = ResponseStream.ReadToEnd
            ResponseStream.Close()

            TabPage10.Text = serverText
        Catch ex As Exception
        End Try

    End Sub
    ''' <summary>
    ''' Applies the same one-request-per-control pattern to the three offer controls. Each request
    ''' is independent, so a failure on one leaves the other two unaffected.
    ''' </summary>
    Private Sub offersrefresh()
        'Offers
        'Button
        Try
            Dim serverText As String
            Dim Request As System.Net.HttpWebRequest = System.Net.HttpWebRequest.Create("http://updates.example/Server_Data/Raven/Offer_Button.txt")
            Dim Response As System.Net.HttpWebResponse = Request.GetResponse
            Dim ResponseStream As System.IO.StreamReader = New System.IO.StreamReader(Response.GetResponseStream)
            serverText = ResponseStream.ReadToEnd
            ResponseStream.Close()

            offerbutton.Text = serverText
        Catch ex As Exception

        End Try
        'Alert
        Try
            Dim serverText As String
            Dim Request As System.Net.HttpWebRequest = System.Net.HttpWebRequest.Create("http://updates.example/Server_Data/Raven/Offer_alert.txt")
            Dim Response As System.Net.HttpWebResponse = Request.GetResponse
            Dim ResponseStream As System.IO.StreamReader = New System.IO.StreamReader(Response.GetResponseStream)
            serverText = ResponseStream.ReadToEnd
            ResponseStream.Close()

            offeralert.Text = serverText
        Catch ex As Exception

        End Try
        'Tab
        Try
            Dim serverText As String
            Dim Request As System.Net.HttpWebRequest = System.Net.HttpWebRequest.Create("http://updates.example/Server_Data/Raven/Offer_tab.txt")
            Dim Response As System.Net.HttpWebResponse = Request.GetResponse
            Dim ResponseStream As System.IO.StreamReader = New System.IO.StreamReader(Response.GetResponseStream)
            serverText = ResponseStream.ReadToEnd
            ResponseStream.Close()

            TabPage11.Text = serverText
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Checks every running process, in the order GetProcesses returns them, and stops at the first
    ''' whose name starts with the given text. Because the test is a prefix match, "Database
    ''' Downloader" also matches a process named "Database Downloader2". An empty name matches the
    ''' first readable process, since every string starts with an empty string.
    ''' </summary>
    Function IsProcessRunning(ByVal name As String) As Boolean
        'here we're going to get a list of all running processes on
        'the computer and loop through each one of them.
        For Each clsProcess As Process In System.Diagnostics.Process.GetProcesses()
            'Now we're going to see if any of the running processes
            'match the name provided. Be sure to not
            'add the .exe to the name you provide, i.e: NOTEPAD,
            'not NOTEPAD.EXE or false is always returned, even if
            'notepad is running.
            'A process that has ended since the list was taken has no name to read: it is passed over.
            Try
                ' StartsWith(String) compares with the current culture and is case-sensitive, so
                ' "notepad" does not match a process named "Notepad".
                If clsProcess.ProcessName.StartsWith(name) Then
                    Return True
                End If
            Catch ex As InvalidOperationException
            End Try
        Next
        ' Reached only when no readable process name starts with the given text, and this includes
        ' the case where there are no readable processes at all.
        Return False
    End Function

    Private Sub updatescheck()
        Try
            'Check if any updates
            'Application Updates
            Dim AppVersion As String
            Dim onlineVersion As String
            Dim Request As System.Net.HttpWebRequest = System.Net.HttpWebRequest.Create("http://updates.example/Server_Data/Raven/Program_Version.txt")
            Dim Response As System.Net.HttpWebResponse = Request.GetResponse
            Dim ResponseStream As System.IO.StreamReader = New System.IO.StreamReader(Response.GetResponseStream)
            onlineVersion = ResponseStream.ReadToEnd
            ResponseStream.Close()
            AppVersion = Application.ProductVersion

            If onlineVersion.Contains(AppVersion) Then

            Else

            End If
        Catch ex As Exception

        End Try
        'DB Updates
        Try
            ' The database check runs only when the local version file exists. Without that file
            ' the method ends silently, and no request is sent for the database version.
            Dim versionPath As String
            versionPath = Application.StartupPath & "\Store\Database Version.txt"
            If File.Exists(versionPath) Then
                Using md As New System.IO.StreamReader(versionPath)
                    Dim str As String = md.ReadToEnd
                    md.Close()
                    ' This inner Catch shows the exception message to the user, unlike the outer
                    ' blocks, which stay silent. A network failure or a failed launch here
                    ' therefore produces an error box.
                    Try
                        Dim AppVersion As String
                        Dim onlineVersion As String
                        Dim Request As System.Net.HttpWebRequest = System.Net.HttpWebRequest.Create("http://updates.example/Server_Data/Raven/Database_Version.txt")
                        Dim Response As System.Net.HttpWebResponse = Request.GetResponse
                        Dim ResponseStream As System.IO.StreamReader = New System.IO.StreamReader(Response.GetResponseStream)
                        onlineVersion = ResponseStream.ReadToEnd
                        ResponseStream.Close()
                        ' The local file text is used as it stands, including any trailing line
                        ' break. It is passed to OlderVersion as the first argument, with the
                        ' online text as the second.
                        AppVersion = str

                        ' When a process whose name starts with "Database Downloader" is already
                        ' running, no prompt appears and nothing is launched. Repeated checks
                        ' therefore don't start a second downloader.
                        If IsProcessRunning("Database Downloader") Then

                        Else
                            If OlderVersion(AppVersion, onlineVersion) Then
                                MessageBox.Show("There is an update for Raven Security Database! Please close Raven Security.", "New Version!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                ' The executable is looked up in the application's startup folder.
                                ' If it is missing, Process.Start throws, and the inner Catch
                                ' reports this in the error box.
                                Process.Start(IO.Path.Combine(Application.StartupPath, "Database Downloader.exe"))
                            End If

                        End If

                    Catch ex As Exception
                        MessageBox.Show("Something happened while gathering information for the update!" & vbNewLine & "Please review the error message; Original Error: " & ex.Message, "Something Went Wrong!", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End Try
                End Using
            End If


        Catch ex As Exception
        End Try
    End Sub

    Private Sub Time_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Time.Tick
    End Sub

    ''' <summary>
    ''' Drives a scan one file per tick. ListBox1 holds the queued paths, ProgressBar1.Value counts
    ''' the files handled, and the scan ends when Value equals the item count. Each tick moves the
    ''' selection down one item, takes an MD5 hash of that file, formats it as uppercase hex and
    ''' searches the virus list text for it. After ListBox1 has been cleared the selection is -1, so
    ''' the first tick selects index 0.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        FlatButton9.Enabled = True
        ' Maximum is recomputed on every tick, so it follows the list length. With 3 queued files,
        ' the first three ticks select indexes 0, 1 and 2 and raise Value to 3, and the fourth
        ' tick sees Value equal to Maximum and finishes. With an empty list, Maximum and Value are
        ' both 0, so the first tick finishes.
        ProgressBar1.Maximum = ListBox1.Items.Count
        FlatProgressBar1.Maximum = ProgressBar1.Maximum
        total.Text = (ListBox1.Items.Count)
        ' This copy is taken before the Increment below, so FlatProgressBar1 shows the count from
        ' the previous tick. After the tick that raises ProgressBar1 to 2, it still shows 1.
        FlatProgressBar1.Value = ProgressBar1.Value
        If ProgressBar1.Value <> ProgressBar1.Maximum Then
            Try
                ' Any exception from moving the selection or reading the item is swallowed, so the
                ' text box and label keep the previous file name for this tick.
                ListBox1.SelectedIndex = ListBox1.SelectedIndex + 1

                FlatTextBox1.Text = ListBox1.SelectedItem.ToString
                FlatProgressBar1.MainText = (FlatTextBox1.Text)
            Catch ex As Exception

            End Try

            Try
                Dim tb2 As New TextBox()
                ' The virus list is read again from disk on every tick, so changes to it apply
                ' from the next file onward. A missing list throws here and is handled in the
                ' Catch below.
                Dim vir As String = My.Computer.FileSystem.ReadAllText(Application.StartupPath & "\viruslist.dat")
                ' The count goes up before the file is opened. A file that can't be hashed still
                ' counts as handled, and the next tick moves on instead of retrying it.
                ProgressBar1.Increment(1)
                detected.Text = (Quarantine.ListBox2.Items.Count)
                files.Text = ProgressBar1.Value
                tb2.Text = vir
                Dim cryp As New MD5CryptoServiceProvider
                ' The selected item is used directly as the file path. FileShare.Read lets other
                ' readers keep the file open, and a file that is locked or denied throws into the
                ' Catch below.
                Using stream As New FileStream(ListBox1.SelectedItem, FileMode.Open, FileAccess.Read, FileShare.Read, 8192)
                    cryp.ComputeHash(stream)
                End Using
                ' Hash is filled only once ComputeHash has finished, and for MD5 it holds 16
                ' bytes.
                Dim hashes() As Byte = cryp.Hash
                Dim sb As New StringBuilder
                Dim bt As Byte
                For Each bt In hashes
                    ' "X2" writes each byte as two uppercase hex digits, so a byte of 10 becomes
                    ' "0A" and the full hash becomes 32 characters. String.Contains is an ordinal,
                    ' case-sensitive search, so only uppercase entries in the list can match.
                    sb.Append(String.Format("{0:X2}", bt))
                Next
                ' The whole list is searched as one string, so a hash counts as found wherever it
                ' appears in the file, whatever the line layout.
                If tb2.Text.Contains(sb.ToString) Then
                    bad.Visible = False
                    good.Visible = False
                    scan.Visible = False
                    caution.Visible = True
                    notifyscan.NotificationType = NotificationBox.Type.Warning
                    notifyscan.Text = "Raven Security found a potentially harmful object on your computer! We recommend to remove this material before it causes any damage if it hasn't already!"
                    notifyscan.Visible = True
                    settingsanimate.Visible = False
                    settingsanimate.Visible = False
                    Icon = New Icon((Application.StartupPath & "\icons\bad.ico"))
                    ' A detected path goes into both the Detect list and the Quarantine list. The
                    ' Quarantine list's count is shown in the detected label and decides how the
                    ' finished scan is reported.
                    Detect.ListBox1.Items.Add(ListBox1.SelectedItem)
                    Quarantine.ListBox2.Items.Add(ListBox1.SelectedItem)
                    Detect.Show()
                    WriteToLog("Virus detected @ " & Now())
                    NotifyIcon1.BalloonTipIcon = ToolTipIcon.Warning
                    NotifyIcon1.Icon = My.Resources.bad
                    NotifyIcon1.BalloonTipTitle = "Raven Security Threat!"
                    NotifyIcon1.BalloonTipText = "Raven Security has found a potintialy unwanted file or program! Please review the detection(s)"
                    NotifyIcon1.Visible = True
                    NotifyIcon1.ShowBalloonTip(10000)
                End If
            Catch ex As Exception
                'A file that can't be read is logged as not checked; without the virus list no file can be checked, so the scan stops
                WriteToLog("Could not scan " & ListBox1.SelectedItem & ": " & ex.Message & " @ " & Now())
                ' Stopping the timer before the modal box opens keeps further ticks from firing
                ' while it is shown, so this message appears once and not for every remaining
                ' file.
                If Not File.Exists(Application.StartupPath & "\viruslist.dat") Then
                    Timer1.Stop()
                    MsgBox("Raven Security could not read its virus database!" & vbNewLine & ex.Message, MsgBoxStyle.Critical)
                End If
            End Try
        Else

            ' The timer is stopped before the finish message box opens, so no further ticks can
            ' run while it is shown.
            Timer1.Stop()
            MsgBox("Finished Scanning")
            FlatLabel9.Enabled = True
            FlatTabControl5.SelectedTab = TabPage19
            settingsanimate.Visible = False
            FlatLabel10.Text = ""
            total.Text = ""
            detected.Text = ""
            files.Text = ""
            FlatTextBox1.ResetText()
            ' Resetting Value to 0 lets the next scan count from zero. Maximum is set again on the
            ' first tick of that scan.
            ProgressBar1.Value = 0
            'No threat state only when nothing was detected; a scan that found something keeps its warning
            If Quarantine.ListBox2.Items.Count = 0 Then
                notifyscan.NotificationType = NotificationBox.Type.Success
                notifyscan.Text = "Raven Security did not find any potentially unwanted folders, files, objects, or material on your computer! Congragulations you are free of any virus's known in our database!"
                bad.Visible = False
                good.Visible = True
                scan.Visible = False
                caution.Visible = False
                notifyscan.Visible = True
                settingsanimate.Visible = False
                MsgBox("No Threats were detected", MsgBoxStyle.Information)
                WriteToLog("No Threats were detected @ " & Now())
                FlatProgressBar1.MainText = "Idle..."
                bad.Visible = False
                good.Visible = True
                scan.Visible = False
                caution.Visible = False
                settingsanimate.Visible = False
                notifyscan.NotificationType = NotificationBox.Type.Success
                notifyscan.Text = "Raven Security did not find any potentially unwanted folders, files, objects, or material on your computer! Congagulations you are free of any virus known in our database!"
                notifyscan.Visible = True
                FlatButton9.Visible = False
                NotifyIcon1.BalloonTipIcon = ToolTipIcon.Info
                NotifyIcon1.BalloonTipTitle = "Raven Security"
                NotifyIcon1.BalloonTipText = "Raven Security finished scanning and found nothing worth worrying about."
                NotifyIcon1.Visible = True
                NotifyIcon1.ShowBalloonTip(10000)
            End If
            'The next scan lists and checks its own files
            ListBox1.Items.Clear()
        End If
    End Sub

    ''' <summary>
    ''' Starts the Special Scan by queueing paths from a fixed set of folders into ListBox1,
    ''' switching to the progress tab and starting Timer1, which then checks one queued file per
    ''' tick. It doesn't clear ListBox1 or the Quarantine list first, so new paths are appended to
    ''' anything still queued, and earlier detections still count toward the final result.
    ''' </summary>
    Private Sub FlatButton6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FlatButton6.Click
        NotifyIcon1.BalloonTipIcon = ToolTipIcon.Info
        NotifyIcon1.BalloonTipTitle = "Raven Security (Special Scan)"
        NotifyIcon1.BalloonTipText = "Raven Security has started Special Scan, Please Wait..."
        NotifyIcon1.Visible = True
        NotifyIcon1.ShowBalloonTip(5000)
        settingsanimate.Visible = True
        notifyscan.Visible = False
        bad.Visible = False
        good.Visible = False
        scan.Visible = True
        caution.Visible = False
        ' These calls run one after another before Timer1.Start below, so the queue is complete
        ' before the first tick reads it.
        scanSubfolders((My.Computer.FileSystem.SpecialDirectories.CurrentUserApplicationData), ListBox1)
        scanSubfolders((My.Computer.FileSystem.SpecialDirectories.Programs), ListBox1)
        scanSubfolders((My.Computer.FileSystem.SpecialDirectories.MyMusic), ListBox1)
        scanSubfolders((My.Computer.FileSystem.SpecialDirectories.Temp), ListBox1)
        scanSubfolders((System.Environment.SystemDirectory & "\manifeststore"), ListBox1)
        scanSubfolders((System.Environment.SystemDirectory & "\MUI"), ListBox1)
        scanSubfolders((System.Environment.SystemDirectory & "\Microsoft"), ListBox1)
        scanSubfolders((System.Environment.SystemDirectory & "\Macromed"), ListBox1)
        scanSubfolders((System.Environment.SystemDirectory & "\LogFiles"), ListBox1)
        scanSubfolders((System.Environment.SystemDirectory & "\Drivers"), ListBox1)
        scanSubfolders((System.Environment.SystemDirectory & "\config"), ListBox1)
        ' Only the Fonts folder call is wrapped in a Try. An exception from any of the calls above
        ' leaves this handler before Timer1.Start, so the scan doesn't begin.
        Try
            scanSubfolders("C:\Windows\Fonts", ListBox1)
        Catch ex As Exception
        End Try
        FlatLabel10.Text = "Special Scan"
        FlatTabControl5.SelectedTab = TabPage19
        Timer1.Start()
        WriteToLog("Special Scan Started @ " & Now())
        FlatLabel12.Text = ("Special @ " & DateTime.Now)
        FlatButton9.Visible = True
    End Sub

    ''' <summary>
    ''' The Rootkit Scan queues the all-users application data folder, the process's current working
    ''' directory and the same system subfolders as the other preset scans. It then starts Timer1,
    ''' which walks the queue.
    ''' </summary>
    Private Sub FlatButton8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FlatButton8.Click
        NotifyIcon1.BalloonTipIcon = ToolTipIcon.Info
        NotifyIcon1.BalloonTipTitle = "Raven Security (Rootkit Scan)"
        NotifyIcon1.BalloonTipText = "Raven Security has started Rootkit Scan, Please Wait..."
        NotifyIcon1.Visible = True
        NotifyIcon1.ShowBalloonTip(5000)
        settingsanimate.Visible = True
        notifyscan.Visible = False
        bad.Visible = False
        good.Visible = False
        scan.Visible = True
        caution.Visible = False
        scanSubfolders((My.Computer.FileSystem.SpecialDirectories.AllUsersApplicationData), ListBox1)
        ' CurrentDirectory is the process's working directory at the moment of the click, so it
        ' changes with how the program was started and isn't fixed to the startup folder.
        scanSubfolders((System.Environment.CurrentDirectory), ListBox1)
        scanSubfolders((System.Environment.SystemDirectory & "\manifeststore"), ListBox1)
        scanSubfolders((System.Environment.SystemDirectory & "\MUI"), ListBox1)
        scanSubfolders((System.Environment.SystemDirectory & "\Microsoft"), ListBox1)
        scanSubfolders((System.Environment.SystemDirectory & "\Macromed"), ListBox1)
        scanSubfolders((System.Environment.SystemDirectory & "\LogFiles"), ListBox1)
        scanSubfolders((System.Environment.SystemDirectory & "\Drivers"), ListBox1)
        scanSubfolders((System.Environment.SystemDirectory & "\config"), ListBox1)
        FlatLabel10.Text = "Rootkit Scan"
        ProgressBar1.Update()
        FlatButton9.Visible = True
        Timer1.Start()
        FlatTabControl5.SelectedTab = TabPage19
        WriteToLog("Rootkit Scan Started @ " & Now())
        FlatLabel12.Text = ("Rootkit Scan @ " & DateTime.Now)
    End Sub

    ''' <summary>
    ''' The Target Scan queues a single folder that the user picks. It is the only scan here that
    ''' clears both the queue and the previous detections before starting.
    ''' </summary>
    Private Sub FlatButton7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FlatButton7.Click
        NotifyIcon1.BalloonTipIcon = ToolTipIcon.Info
        NotifyIcon1.BalloonTipTitle = "Raven Security (Target Scan)"
        NotifyIcon1.BalloonTipText = "Raven Security has started Target Scan, Please Wait..."
        NotifyIcon1.Visible = True
        NotifyIcon1.ShowBalloonTip(5000)
        settingsanimate.Visible = True
        notifyscan.Visible = False
        bad.Visible = False
        good.Visible = False
        scan.Visible = True
        caution.Visible = False
        FolderBrowserDialog1.Description = "Select A Folder To Scan!"
        ' When the dialog is cancelled, the handler returns before anything is queued and Timer1
        ' is not started, but the indicator changes made above stay as they were set.
        If FolderBrowserDialog1.ShowDialog() <> DialogResult.OK Then Return
        ListBox1.Items.Clear()
        ' Clearing the Quarantine list resets the count that Timer1_Tick checks at the end to
        ' decide whether to report that no threats were found.
        Quarantine.ListBox2.Items.Clear()
        FlatTabControl5.SelectedTab = TabPage19
        FlatLabel10.Text = "Target Scan"
        WriteToLog("Target Scan Started @ " & Now())
        FlatLabel12.Text = ("Custom Scan @ " & DateTime.Now)
        ' The queue is filled before Timer1.Start, so the first tick already sees the full item
        ' count as its Maximum.
        scanSubfolders(FolderBrowserDialog1.SelectedPath, ListBox1)
        FlatButton9.Visible = True
        Timer1.Start()

    End Sub

    ''' <summary>
    ''' The Quick Scan queues the same folders as the Special Scan, minus the Fonts folder. It then
    ''' starts Timer1, which checks them one file per tick.
    ''' </summary>
    Private Sub FlatButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FlatButton4.Click
        NotifyIcon1.BalloonTipIcon = ToolTipIcon.Info
        NotifyIcon1.BalloonTipTitle = "Raven Security (Quick Scan)"
        NotifyIcon1.BalloonTipText = "Raven Security has started Quick Scan, Please Wait..."
        NotifyIcon1.Visible = True
        NotifyIcon1.ShowBalloonTip(5000)
        settingsanimate.Visible = True
        notifyscan.Visible = False
        bad.Visible = False
        good.Visible = False
        scan.Visible = True
        caution.Visible = False
        scanSubfolders((My.Computer.FileSystem.SpecialDirectories.CurrentUserApplicationData), ListBox1)
        scanSubfolders((My.Computer.FileSystem.SpecialDirectories.Programs), ListBox1)
        scanSubfolders((My.Computer.FileSystem.SpecialDirectories.MyMusic), ListBox1)
        scanSubfolders((My.Computer.FileSystem.SpecialDirectories.Temp), ListBox1)
        scanSubfolders((System.Environment.SystemDirectory & "\manifeststore"), ListBox1)
        scanSubfolders((System.Environment.SystemDirectory & "\MUI"), ListBox1)
        scanSubfolders((System.Environment.SystemDirectory & "\Microsoft"), ListBox1)
        scanSubfolders((System.Environment.SystemDirectory & "\Macromed"), ListBox1)
        scanSubfolders((System.Environment.SystemDirectory & "\LogFiles"), ListBox1)
        scanSubfolders((System.Environment.SystemDirectory & "\Drivers"), ListBox1)
        scanSubfolders((System.Environment.SystemDirectory & "\config"), ListBox1)
        FlatLabel10.Text = "Quick Scan"
        FlatTabControl5.SelectedTab = TabPage19
        Timer1.Start()
        WriteToLog("Quick Scan Started @ " & Now())
        FlatLabel12.Text = ("Quick Scan @ " & DateTime.Now)
        FlatButton9.Visible = True
    End Sub

    ''' <summary>
    ''' Queues the same folders as the Quick Scan and also switches FlatTabControl1 to TabPage2.
    ''' Unlike the other scan buttons, it shows no start balloon and leaves notifyscan as it was.
    ''' </summary>
    Private Sub FlatButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FlatButton1.Click
        FlatButton9.Visible = True
        settingsanimate.Visible = True
        bad.Visible = False
        good.Visible = False
        scan.Visible = True
        caution.Visible = False
        scanSubfolders((My.Computer.FileSystem.SpecialDirectories.CurrentUserApplicationData), ListBox1)
        scanSubfolders((My.Computer.FileSystem.SpecialDirectories.Programs), ListBox1)
        scanSubfolders((My.Computer.FileSystem.SpecialDirectories.MyMusic), ListBox1)
        scanSubfolders((My.Computer.FileSystem.SpecialDirectories.Temp), ListBox1)
        scanSubfolders((System.Environment.SystemDirectory & "\manifeststore"), ListBox1)
        scanSubfolders((System.Environment.SystemDirectory & "\MUI"), ListBox1)
        scanSubfolders((System.Environment.SystemDirectory & "\Microsoft"), ListBox1)
        scanSubfolders((System.Environment.SystemDirectory & "\Macromed"), ListBox1)
        scanSubfolders((System.Environment.SystemDirectory & "\LogFiles"), ListBox1)
        scanSubfolders((System.Environment.SystemDirectory & "\Drivers"), ListBox1)
        scanSubfolders((System.Environment.SystemDirectory & "\config"), ListBox1)
        FlatLabel10.Text = "Quick Scan"
        FlatTabControl1.SelectedTab = TabPage2
        FlatTabControl5.SelectedTab = TabPage19
        ' The timer is started only after all folders have been queued, so the first tick sees the
        ' complete list.
        Timer1.Start()
        WriteToLog("Quick Scan Started @ " & Now())
        FlatLabel12.Text = ("Quick Scan @ " & DateTime.Now)
    End Sub
End Class
