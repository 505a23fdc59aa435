' Runs the main form's scans, real-time file checks, threat deletion and tool buttons, and they
' share one set of status pictures: bad, good, scan and caution, each of which is shown alone by
' every path that changes it. Full Scan and the timers and workers cust, quick and full all feed
' file entries into ListBox1 through scanSubfolders. FileSystemWatcher1 events hash the reported
' file with MD5 and look for the uppercase hex digest in viruslist.dat next to the executable. On
' a match, they leave the path in OpenFileDialog1.FileName and show Detect. Timer2 deletes the
' entries in Quarantine.ListBox2 one per tick, then stops Timer1 once that list is empty. The
' other handlers read text from a server for news links, offers and the database version, or start
' system tools and helper executables.
Imports System.ComponentModel
Imports System.Threading
Imports System.Math
Imports System.IO
Imports System.Security.Cryptography
Imports System.Text

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Private Sub FlatButton5_Click(sender As System.Object, e As System.EventArgs) Handles FlatButton5.Click
        ' Only the Yes answer starts anything; the No block below is empty, so declining leaves
        ' the form exactly as it was.
        Dim result As DialogResult = MessageBox.Show("Please note that scanning all of your drives may take a very long time!" + vbNewLine + vbNewLine + _
                          "It may take minutes to even start scanning any files. Full Scan scans all drives and attached media devices, this proccess is also dependent on the size of the drive and the amount of space it has on it." + vbNewLine + vbNewLine + _
                          "If you want to continue click 'Yes', If you want to cancel the Full Scan click 'No'", "Important Scan Information!", MessageBoxButtons.YesNo, MessageBoxIcon.Warning)

        If result = DialogResult.Yes Then
            NotifyIcon1.BalloonTipIcon = ToolTipIcon.Info
            NotifyIcon1.BalloonTipTitle = "Raven Security (Full Scan)"
            NotifyIcon1.BalloonTipText = "Raven Security is initializing Full Scan, Please Wait..."
            NotifyIcon1.Visible = True
            NotifyIcon1.ShowBalloonTip(5000)

            ' Switches the status to the scan picture and hides the notice left by a stopped scan;
            ' FlatButton9_Click reverses both settingsanimate and the pictures.
            settingsanimate.Visible = True
            notifyscan.Visible = False
            bad.Visible = False
            good.Visible = False
            scan.Visible = True
            caution.Visible = False

            ' The folders are listed one after another on the UI thread, and each call must return
            ' before the next one starts, so entries reach ListBox1 in this order.
            scanSubfolders(My.Computer.FileSystem.SpecialDirectories.AllUsersApplicationData, ListBox1)
            scanSubfolders(My.Computer.FileSystem.SpecialDirectories.CurrentUserApplicationData, ListBox1)
            scanSubfolders(My.Computer.FileSystem.SpecialDirectories.ProgramFiles, ListBox1)
            scanSubfolders(My.Computer.FileSystem.SpecialDirectories.Programs, ListBox1)
            scanSubfolders(My.Computer.FileSystem.SpecialDirectories.MyDocuments, ListBox1)
            scanSubfolders(My.Computer.FileSystem.SpecialDirectories.MyMusic, ListBox1)
            scanSubfolders(My.Computer.FileSystem.SpecialDirectories.Temp, ListBox1)
            ' The subfolder names are appended to the system directory with a backslash, e.g. a
            ' system directory of C:\Windows\System32 gives C:\Windows\System32\Drivers.
            scanSubfolders(Environment.SystemDirectory & "\manifeststore", ListBox1)
            scanSubfolders(Environment.SystemDirectory & "\MUI", ListBox1)
            scanSubfolders(Environment.SystemDirectory & "\Microsoft", ListBox1)
            scanSubfolders(Environment.SystemDirectory & "\Macromed", ListBox1)
            scanSubfolders(Environment.SystemDirectory & "\LogFiles", ListBox1)
            scanSubfolders(Environment.SystemDirectory & "\Drivers", ListBox1)
            scanSubfolders(Environment.SystemDirectory & "\config", ListBox1)
            scanSubfolders(Environment.SystemDirectory, ListBox1)

            ' The label and the later steps run only after every folder above has been listed.
            FlatLabel10.Text = "Full Scan"

            ProgressBar1.Update()
            FlatButton9.Visible = True
            ' Timer1 runs from this point until the user stops the scan (FlatButton9) or Delete
            ' All empties the quarantine list (Timer2).
            Timer1.Start()
            FlatTabControl5.SelectedTab = TabPage19
            WriteToLog("Full Scan Started @ " & Now)
            FlatLabel12.Text = "Full Scan @ " & DateTime.Now
        End If
        If result = DialogResult.No Then


        End If
    End Sub
    
    ''' <summary>
    ''' Each tick deletes one quarantined file, so the timer's interval sets the pace of Delete All.
    ''' </summary>
    Private Sub Timer2_Tick(sender As System.Object, e As System.EventArgs) Handles Timer2.Tick
        Try
            ' Count is an Integer, and VB reads any nonzero value as True, so an empty list takes
            ' the Else branch.
            If Quarantine.ListBox2.Items.Count Then
                ' When nothing is selected, SelectedIndex is -1, and adding 1 selects the first
                ' entry; e.g. with three entries, the first tick deletes the file at index 0.
                Quarantine.ListBox2.SelectedIndex += 1
                ' Kill deletes the file at the path stored as the item's text; the entry is
                ' removed only after Kill returns without an exception.
                Kill(Quarantine.ListBox2.SelectedItem)
                Quarantine.ListBox2.Items.Remove(Quarantine.ListBox2.SelectedItem)
            Else
                ' An empty list means every queued file is gone, so both timers stop and the
                ' status returns to the good picture.
                Timer1.Stop()
                Timer2.Stop()
                MsgBox("Threat Was Removed Successfully!", MsgBoxStyle.Information)
                WriteToLog("Virus removed @ " & Now)
                FlatProgressBar1.MainText = "Idle..."
                bad.Visible = False
                good.Visible = True
                scan.Visible = False
                caution.Visible = False
            End If
        Catch ex As Exception
            ' A file that can't be deleted stops Delete All and is reported; it stays listed.
            Timer2.Stop()
            MsgBox("Threat could not be removed!" & vbNewLine & ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    Private Sub netw_Tick(sender As System.Object, e As System.EventArgs) Handles netw.Tick
    End Sub

    Private Sub sch_Tick(sender As System.Object, e As System.EventArgs) Handles sch.Tick
    End Sub

    Private Sub q_Tick(sender As System.Object, e As System.EventArgs) Handles q.Tick
        ' Each start of the timer lists a fixed path once, on the UI thread.
        q.Stop()
        scanSubfolders("C:\Windows\System32", ListBox1)
    End Sub

    ''' <summary>
    ''' Polls the full worker: while it runs, each tick asks it to cancel again, and once it has
    ''' finished, this timer stops itself.
    ''' </summary>
    Private Sub isbusy_Tick(sender As System.Object, e As System.EventArgs) Handles isbusy.Tick
        If full.IsBusy = True Then
            ' CancelAsync only sets CancellationPending; full_DoWork reads that flag after
            ' scanSubfolders returns.
            full.CancelAsync()
        ElseIf full.IsBusy = False Then
            isbusy.Stop()
        End If
    End Sub

    Private Sub cust_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles cust.DoWork
        ' scanSubfolders and the label below reach the UI controls through Invoke, on the UI thread.
        ' These flags are set from inside DoWork, after RunWorkerAsync has already started.
        ' ReportProgress and CancelAsync throw InvalidOperationException if called while the
        ' matching flag is still False.
        cust.WorkerReportsProgress = True
        cust.WorkerSupportsCancellation = True
        ' Scans whichever folder FolderBrowserDialog1.SelectedPath holds when the worker reaches
        ' this line.
        scanSubfolders(FolderBrowserDialog1.SelectedPath, ListBox1)
        ' This runs only after scanSubfolders returns.
        Invoke(Sub() FlatLabel10.Text = "Custom Scan")
    End Sub

    Private Sub Timer3_Tick(sender As System.Object, e As System.EventArgs) Handles Timer3.Tick
        
    End Sub

    ''' <summary>
    ''' This handler never reads CancellationPending itself, so it returns only when scanSubfolders
    ''' does.
    ''' </summary>
    Private Sub quick_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles quick.DoWork
        quick.WorkerSupportsCancellation = True
        quick.WorkerReportsProgress = True
        scanSubfolders("C:\Windows\System32", ListBox1)
    End Sub

    ''' <summary>
    ''' Lists drive C from a worker thread and reports cancellation through e.Cancel, which
    ''' full_RunWorkerCompleted receives as e.Cancelled.
    ''' </summary>
    Private Sub full_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles full.DoWork
        full.WorkerSupportsCancellation = True
        full.WorkerReportsProgress = True
        scanSubfolders("C:\", ListBox1)
        ' CancellationPending is read once, after the listing: a cancel that isbusy requested at
        ' any time during the scan marks the run as cancelled here.
        e.Cancel = full.CancellationPending
    End Sub

    Private Sub Quicksc_Changed(sender As System.Object, e As System.IO.FileSystemEventArgs) Handles Quicksc.Changed

    End Sub

    ''' <summary>
    ''' A changed file is checked against the hash list: its path is recorded, its MD5 is computed,
    ''' and a match raises the detection state.
    ''' </summary>
    Private Sub FileSystemWatcher1_Changed(sender As Object, e As System.IO.FileSystemEventArgs) Handles FileSystemWatcher1.Changed
        Try
            ' The path goes into the label and ListBox3 before any step that can throw, so every
            ' event appears in the history even when hashing fails.
            Labellastreal.Text = e.FullPath
            ListBox3.Items.Add(Labellastreal.Text)
            ' Clearing the file name means only a detection in this call leaves a path there for
            ' Detect.
            OpenFileDialog1.FileName = ""
            ' The TextBox only holds the list's text as a string; it is never shown.
            Dim sfile As New TextBox
            ' The list beside the program (where Database Downloader puts it) is re-read on every
            ' event. If the file is missing, ReadAllText throws and the empty Catch drops the event.
            sfile.Text = My.Computer.FileSystem.ReadAllText(Application.StartupPath & "\viruslist.dat")
            Dim objFileStream As System.IO.FileStream
            Dim objMD5Hasher As New MD5CryptoServiceProvider()
            Dim arrbHash As Byte()
            Dim arrbByte As Byte
            ' FileShare.Read lets other readers in but fails while another process holds the file
            ' open for writing; the Catch then drops the event without a result.
            objFileStream = New System.IO.FileStream(e.FullPath, IO.FileMode.Open, IO.FileAccess.Read, IO.FileShare.Read, 8192)
            Using objFileStream
                ' ComputeHash reads the stream to the end, and Using closes it before the digest
                ' is read from the Hash property.
                objMD5Hasher.ComputeHash(objFileStream)
            End Using
            arrbHash = objMD5Hasher.Hash
            Dim ObjStrBuilder As New System.Text.StringBuilder
            ' Each of the 16 bytes becomes two uppercase hex digits, e.g. byte 10 gives "0A", so
            ' the digest is a 32-character string.
            For Each arrbByte In arrbHash
                ObjStrBuilder.Append(String.Format("{0:X2}", arrbByte))
            Next
            ' Contains does a case-sensitive search anywhere in the whole file text, so the list
            ' needs no set layout, but entries written in lowercase never match.
            If sfile.Text.Contains(ObjStrBuilder.ToString()) Then
                ' On a match, the flagged path is left in OpenFileDialog1.FileName, Detect is
                ' shown, the event is logged, and the status switches to the bad picture.
                OpenFileDialog1.FileName = e.FullPath
                Detect.Show()
                WriteToLog("Virus detected @ " & Now)
                FlatProgressBar1.MainText = "Idle..."
                bad.Visible = True
                good.Visible = False
                scan.Visible = False
                caution.Visible = False
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Follows the same steps as the Changed handler; a file that is still being written when it is
    ''' reported may fail to open, and its event is then dropped.
    ''' </summary>
    Private Sub FileSystemWatcher1_Created(sender As Object, e As System.IO.FileSystemEventArgs) Handles FileSystemWatcher1.Created
        Try
            Labellastreal.Text = e.FullPath
            ListBox3.Items.Add(Labellastreal.Text)
            OpenFileDialog1.FileName = ""
            Dim sfile As New TextBox
            sfile.Text = My.Computer.FileSystem.ReadAllText(Application.StartupPath & "\viruslist.dat")

            Dim objFileStream As System.IO.FileStream
            Dim objMD5Hasher As New MD5CryptoServiceProvider()
            Dim arrbHash As Byte()
            Dim arrbByte As Byte

            objFileStream = New System.IO.FileStream(e.FullPath, IO.FileMode.Open, IO.FileAccess.Read, IO.FileShare.Read, 8192)
            Using objFileStream
                objMD5Hasher.ComputeHash(objFileStream)
            End Using
            arrbHash = objMD5Hasher.Hash
            Dim ObjStrBuilder As New System.Text.StringBuilder
            For Each arrbByte In arrbHash
                ObjStrBuilder.Append(String.Format("{0:X2}", arrbByte))
            Next
            If sfile.Text.Contains(ObjStrBuilder.ToString()) Then
                OpenFileDialog1.FileName = e.FullPath
                Detect.Show()
                WriteToLog("Virus detected @ " & Now)
                FlatProgressBar1.MainText = "Idle..."
                bad.Visible = True
                good.Visible = False
                scan.Visible = False
                caution.Visible = False
            End If
        Catch ex As Exception
        Finally
        End Try
    End Sub

    ''' <summary>
    ''' Follows the same steps as the other watcher events; because the file at e.FullPath no longer
    ''' exists, opening it throws, so only the path is recorded.
    ''' </summary>
    Private Sub FileSystemWatcher1_Deleted(sender As Object, e As System.IO.FileSystemEventArgs) Handles FileSystemWatcher1.Deleted
        Try
            Labellastreal.Text = e.FullPath
            ListBox3.Items.Add(Labellastreal.Text)
            OpenFileDialog1.FileName = ""
            Dim sfile As New TextBox
            sfile.Text = My.Computer.FileSystem.ReadAllText(Application.StartupPath & "\viruslist.dat")

            Dim objFileStream As System.IO.FileStream
            Dim objMD5Hasher As New MD5CryptoServiceProvider()
            Dim arrbHash As Byte()
            Dim arrbByte As Byte

            objFileStream = New System.IO.FileStream(e.FullPath, IO.FileMode.Open, IO.FileAccess.Read, IO.FileShare.Read, 8192)
            Using objFileStream
                objMD5Hasher.ComputeHash(objFileStream)
            End Using
            arrbHash = objMD5Hasher.Hash
            Dim ObjStrBuilder As New System.Text.StringBuilder
            For Each arrbByte In arrbHash
                ObjStrBuilder.Append(String.Format("{0:X2}", arrbByte))
            Next
            If sfile.Text.Contains(ObjStrBuilder.ToString()) Then
                OpenFileDialog1.FileName = e.FullPath
                Detect.Show()
                WriteToLog("Virus detected @ " & Now)
                FlatProgressBar1.MainText = "Idle..."
                bad.Visible = True
                good.Visible = False
                scan.Visible = False
                caution.Visible = False
            End If
        Catch ex As Exception
        Finally
        End Try
    End Sub

    Private Sub FileSystemWatcher1_Disposed(sender As Object, e As System.EventArgs) Handles FileSystemWatcher1.Disposed

    End Sub

    ''' <summary>
    ''' e.FullPath holds the new name, so the renamed file is hashed at its new path.
    ''' </summary>
    Private Sub FileSystemWatcher1_Renamed(sender As Object, e As System.IO.RenamedEventArgs) Handles FileSystemWatcher1.Renamed
        Try
            Labellastreal.Text = e.FullPath
            ListBox3.Items.Add(Labellastreal.Text)
            OpenFileDialog1.FileName = ""
            Dim sfile As New TextBox
            sfile.Text = My.Computer.FileSystem.ReadAllText(Application.StartupPath & "\viruslist.dat")

            Dim objFileStream As System.IO.FileStream
            Dim objMD5Hasher As New MD5CryptoServiceProvider()
            Dim arrbHash As Byte()
            Dim arrbByte As Byte

            objFileStream = New System.IO.FileStream(e.FullPath, IO.FileMode.Open, IO.FileAccess.Read, IO.FileShare.Read, 8192)
            Using objFileStream
                objMD5Hasher.ComputeHash(objFileStream)
            End Using
            arrbHash = objMD5Hasher.Hash
            Dim ObjStrBuilder As New System.Text.StringBuilder
            For Each arrbByte In arrbHash
                ObjStrBuilder.Append(String.Format("{0:X2}", arrbByte))
            Next
            If sfile.Text.Contains(ObjStrBuilder.ToString()) Then
                OpenFileDialog1.FileName = e.FullPath
                Detect.Show()
                WriteToLog("Virus detected @ " & Now)
                FlatProgressBar1.MainText = "Idle..."
                bad.Visible = True
                good.Visible = False
                scan.Visible = False
                caution.Visible = False
            End If
        Catch ex As Exception
        Finally
        End Try
    End Sub

    ''' <summary>
    ''' Runs on the UI thread once full_DoWork returns, and turns the e.Cancel value set there into
    ''' the label text.
    ''' </summary>
    Private Sub full_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles full.RunWorkerCompleted
        If e.Cancelled = True Then
            FlatLabel10.Text = "Canceled"
        Else
            FlatLabel10.Text = "Not"
        End If
    End Sub

    Private Sub f_Tick(sender As System.Object, e As System.EventArgs) Handles f.Tick
        ' Each start of the timer lists the root of drive C once, on the UI thread.
        f.Stop()
        scanSubfolders("C:\", ListBox1)
    End Sub

    ''' <summary>
    ''' Stops a scan in progress: it alerts the user, resets the status, counters and progress, and
    ''' shows a notice asking for a later rescan.
    ''' </summary>
    Private Sub FlatButton9_Click(sender As System.Object, e As System.EventArgs) Handles FlatButton9.Click
        NotifyIcon1.BalloonTipIcon = ToolTipIcon.Info
        NotifyIcon1.BalloonTipTitle = "Raven Security"
        NotifyIcon1.BalloonTipText = "Raven Security was stopped! Please finish scanning sometime later to keep your system safe!"
        NotifyIcon1.Visible = True
        NotifyIcon1.ShowBalloonTip(5000)

        FlatProgressBar1.MainText = "Idle..."
        Timer1.Stop()
        ' Disposes the full worker after Timer1 has stopped.
        full.Dispose()
        stopalert.Show()
        WriteToLog("Scan was stopped by user @ " & Now)

        bad.Visible = False
        good.Visible = True
        scan.Visible = False
        caution.Visible = False

        ' This notice stays visible until the next Full Scan hides it.
        notifyscan.NotificationType = NotificationBox.Type.Notice
        notifyscan.Text = ("Raven Security did not finish scanning all files in the directory! We noticed that you cancelled the scanning proccess, please scan again soon to keep your computer protected!")
        notifyscan.Visible = True

        settingsanimate.Visible = False

        ' The counters are reset to the text "0" rather than cleared, and ListBox1 loses every
        ' entry collected so far.
        FlatLabel10.Text = ""
        files.Text = "0"
        total.Text = "0"
        detected.Text = "0"
        ProgressBar1.Value = 0
        TextBox1.Clear()
        Try
            ListBox1.Items.Clear()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub FlatButton10_Click(sender As System.Object, e As System.EventArgs) Handles FlatButton10.Click
        Quarantine.Show()
    End Sub

    Private Sub Timer4_Tick(sender As System.Object, e As System.EventArgs) Handles Timer4.Tick
    End Sub

    ''' <summary>
    ''' Opens the first news article: the server returns a link as text, and it is opened only if it
    ''' parses as an absolute http or https address.
    ''' </summary>
    Private Sub FlatButton2_Click(sender As System.Object, e As System.EventArgs) Handles FlatButton2.Click
        Try
            Dim v As String
            Dim request As System.Net.HttpWebRequest = System.Net.HttpWebRequest.Create("http://updates.example/Server_Data/Raven/News1_link.txt")
            Dim response As System.Net.HttpWebResponse = request.GetResponse()
            Dim sr As System.IO.StreamReader = New System.IO.StreamReader(response.GetResponseStream())
            v = sr.ReadToEnd
            sr.Close()
            Dim link As Uri = Nothing
            ' Trim drops the line break that often ends a downloaded text file; anything that
            ' isn't an absolute web address is ignored without a message.
            If Uri.TryCreate(v.Trim, UriKind.Absolute, link) AndAlso (link.Scheme = Uri.UriSchemeHttp OrElse link.Scheme = Uri.UriSchemeHttps) Then
                ' With a web address, Process.Start has the shell open it in the default browser.
                Process.Start(link.AbsoluteUri)
            End If
        Catch ex As Exception
        Finally
        End Try
    End Sub

    ''' <summary>
    ''' Does the same as FlatButton2_Click, but reads the link for the second news item.
    ''' </summary>
    Private Sub FlatButton3_Click(sender As System.Object, e As System.EventArgs) Handles FlatButton3.Click
        Try
            Dim v As String
            Dim request As System.Net.HttpWebRequest = System.Net.HttpWebRequest.Create("http://updates.example/Server_Data/Raven/News2_Link.txt")
            Dim response As System.Net.HttpWebResponse = request.GetResponse()
            Dim sr As System.IO.StreamReader = New System.IO.StreamReader(response.GetResponseStream())
            v = sr.ReadToEnd
            sr.Close()
            Dim link As Uri = Nothing
            If Uri.TryCreate(v.Trim, UriKind.Absolute, link) AndAlso (link.Scheme = Uri.UriSchemeHttp OrElse link.Scheme = Uri.UriSchemeHttps) Then
                Process.Start(link.AbsoluteUri)
            End If
        Catch ex As Exception
        Finally
        End Try
    End Sub

    ''' <summary>
    ''' Loads the offer text from the server into offertextbox and reveals it.
    ''' </summary>
    Private Sub offerbutton_Click(sender As System.Object, e As System.EventArgs) Handles offerbutton.Click
        Try
            Dim v As String
            Dim request As System.Net.HttpWebRequest = System.Net.HttpWebRequest.Create("http://updates.example/Server_Data/Raven/Offer_Serial.txt")
            Dim response As System.Net.HttpWebResponse = request.GetResponse()
            Dim sr As System.IO.StreamReader = New System.IO.StreamReader(response.GetResponseStream())
            v = sr.ReadToEnd
            sr.Close()
            offertextbox.Text = v
        Catch ex As Exception
        Finally
        End Try
        ' These lines sit outside the Try, so the offer box is shown even when the download fails,
        ' and it then keeps its earlier text.
        offeralert.Visible = True
        offertextbox.Visible = True
    End Sub

    Private Sub FlatButton11_Click(sender As System.Object, e As System.EventArgs) Handles FlatButton11.Click
        ' Checking IsBusy first matters because RunWorkerAsync throws InvalidOperationException on
        ' a worker that is already running.
        If bw.IsBusy <> True Then
            bw.RunWorkerAsync()
            NotifyIcon1.BalloonTipIcon = ToolTipIcon.Info
            NotifyIcon1.BalloonTipTitle = "Raven Security"
            NotifyIcon1.BalloonTipText = "Raven Security is downloading server data, please wait..."
            NotifyIcon1.Visible = True
            NotifyIcon1.ShowBalloonTip(5000)
            animateform.Show()
            animateform.Timer1.Start() 'its polling stopped at 100 at the end of the last refresh
        Else
            NotifyIcon1.BalloonTipIcon = ToolTipIcon.Error
            NotifyIcon1.BalloonTipTitle = "Raven Security"
            NotifyIcon1.BalloonTipText = "Raven Security can't continue, please finish the current task!"
            NotifyIcon1.Visible = True
            NotifyIcon1.ShowBalloonTip(5000)
        End If
    End Sub
    
    ''' <summary>
    ''' Has no Handles clause, so it runs only if attached somewhere else.
    ''' </summary>
    Private Sub FlatButton12_Click(sender As System.Object, e As System.EventArgs)
        LicenseServiceAbout.Show()
    End Sub

    Private Sub FlatButton12_Click_1(sender As System.Object, e As System.EventArgs)
        LicenseServiceAbout.Show()
    End Sub

    Private Sub TileItem1_ItemClick(sender As System.Object, e As DevExpress.XtraEditors.TileItemEventArgs) Handles TileItem1.ItemClick
        LicenseServiceAbout.Show()
    End Sub

    ''' <summary>
    ''' Both this tile and TileItem3 use TileItem3.Checked as the subscription flag; the two Ifs are
    ''' exclusive, so exactly one of them runs.
    ''' </summary>
    Private Sub TileItem2_ItemClick(sender As System.Object, e As DevExpress.XtraEditors.TileItemEventArgs) Handles TileItem2.ItemClick
        If (TileItem3.Checked = True) Then
            ' The executable is looked up in the program's own folder.
            Process.Start(IO.Path.Combine(Application.StartupPath, "Secure USB.exe"))
        End If

        If (TileItem3.Checked = False) Then
            MessageBox.Show("You do not have a Bronze or higher subscription!" & vbNewLine & "Please purchase a required subscription to access Secure USB!", "Error: Invalid Subscription!", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
    End Sub

    Private Sub TileItem3_ItemClick(sender As System.Object, e As DevExpress.XtraEditors.TileItemEventArgs) Handles TileItem3.ItemClick
        If (TileItem3.Checked = True) Then
            SecureRecycle.Show()
        End If

        If (TileItem3.Checked = False) Then
            MessageBox.Show("You do not have a Bronze or higher subscription!" & vbNewLine & "Please purchase a required subscription to access Secure Recycle!", "Error: Invalid Subscription!", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
    End Sub

    Private Sub TileItem4_ItemClick(sender As System.Object, e As DevExpress.XtraEditors.TileItemEventArgs) Handles TileItem4.ItemClick

    End Sub

    ''' <summary>
    ''' Process.Start is given a bare name, so the shell resolves it on the system path, and .msc
    ''' files open in the management console.
    ''' </summary>
    Private Sub TileItem5_ItemClick(sender As System.Object, e As DevExpress.XtraEditors.TileItemEventArgs) Handles TileItem5.ItemClick
        Process.Start("Services.msc")
    End Sub

    Private Sub TileItem6_ItemClick(sender As System.Object, e As DevExpress.XtraEditors.TileItemEventArgs) Handles TileItem6.ItemClick
        Process.Start("msinfo32.exe")
    End Sub

    Private Sub TileItem7_ItemClick(sender As System.Object, e As DevExpress.XtraEditors.TileItemEventArgs) Handles TileItem7.ItemClick
        Process.Start("taskmgr.exe")
    End Sub

    Private Sub TileItem8_ItemClick(sender As System.Object, e As DevExpress.XtraEditors.TileItemEventArgs) Handles TileItem8.ItemClick
        Process.Start("taskschd.msc")
    End Sub

    Private Sub TileItem9_ItemClick(sender As System.Object, e As DevExpress.XtraEditors.TileItemEventArgs) Handles TileItem9.ItemClick
        Process.Start("WF.msc")
    End Sub

    ''' <summary>
    ''' No Try surrounds this call, so a missing log file raises an exception out of the handler
    ''' instead of showing a message.
    ''' </summary>
    Private Sub FlatButton13_Click(sender As System.Object, e As System.EventArgs) Handles FlatButton13.Click
        Process.Start(Application.StartupPath & "\Log\Log.txt")
    End Sub

    Private Sub FlatButton10_Click_1(sender As System.Object, e As System.EventArgs)
        Quarantine.Show()
    End Sub

    Private Sub FlatButton14_Click(sender As System.Object, e As System.EventArgs)
    End Sub

    ''' <summary>
    ''' Starts the updater from a fixed absolute path rather than from the program's folder; if that
    ''' fails, the error text is shown.
    ''' </summary>
    Private Sub ButtonBlue1_Click(sender As System.Object, e As System.EventArgs) Handles ButtonBlue1.Click
        Try
            Process.Start("C:\Raven Security\updater.exe")
        Catch ex As Exception
            MessageBox.Show("Something happened while gathering information for the update!" & vbNewLine & "Please review the error message; Original Error: " & ex.Message, "Something Went Wrong!", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Compares the local database version file with the version on the server and offers the
    ''' downloader when the local one is older.
    ''' </summary>
    Private Sub ButtonBlue2_Click(sender As System.Object, e As System.EventArgs) Handles ButtonBlue2.Click
        Try
            Dim dirfile As String = Application.StartupPath + "\Store\Database Version.txt"

            ' Without a local version file, the check does nothing and shows no message.
            If IO.File.Exists(dirfile) Then

                Using versionReader As StreamReader = New StreamReader(dirfile)

                    Dim localVersion As String = versionReader.ReadToEnd()

                    versionReader.Close()

                    Try
                        Dim Version, v As String
                        ' A network or parse failure is reported by the inner Catch with the error
                        ' text; the outer Catch covers failures in reading the local file.
                        Dim request As System.Net.HttpWebRequest = System.Net.HttpWebRequest.Create("http://updates.example/Server_Data/Raven/Database_Version.txt")
                        Dim response As System.Net.HttpWebResponse = request.GetResponse()
                        Dim sr As System.IO.StreamReader = New System.IO.StreamReader(response.GetResponseStream())
                        v = sr.ReadToEnd
                        sr.Close()

                        Version = localVersion


                        ' The versions are compared part by part as numbers ("9" before "10").
                        If OlderVersion(Version, v) Then
                            MessageBox.Show("There is an update for Raven Security Database! Please close Raven Security.", "New Version!", MessageBoxButtons.OK, MessageBoxIcon.Information)

                            ' The downloader is started from the program's folder while this form
                            ' keeps running, which is why the message asks the user to close it.
                            Process.Start(IO.Path.Combine(Application.StartupPath, "Database Downloader.exe"))
                        Else
                            MessageBox.Show("Raven Security database is up-to-date!" & vbNewLine & "Database", "No Updates!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        End If
                    Catch ex As Exception
                        MessageBox.Show("Something happened while gathering information for the update!" & vbNewLine & "Please review the error message; Original Error: " & ex.Message, "Something Went Wrong!", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End Try
                End Using

            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub GenesisTextbox1_Click(sender As System.Object, e As System.EventArgs) Handles GenesisTextbox1.Click

    End Sub
End Class
