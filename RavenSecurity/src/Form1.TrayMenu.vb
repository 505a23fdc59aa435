Imports System.IO
Imports System.Security.Cryptography
Imports System.Drawing.Drawing2D
Imports System.Drawing
Imports System.Runtime.CompilerServices
Imports System.Math
Imports System.Media
Imports System.Net
Imports System.Net.Sockets
Imports Microsoft.Win32
Imports DevExpress.XtraBars
Imports DevExpress.Skins
Imports DevExpress.LookAndFeel

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Full Scan from the tray menu asks for confirmation first. Only on Yes does it show the
    ''' balloon, switch the status controls, list a fixed set of folders into ListBox1, then start
    ''' Timer1 and select the scan tab.
    ''' </summary>
    Private Sub ToolStripMenuItem2_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripMenuItem2.Click
        Dim result As DialogResult
        result = MessageBox.Show("Please note that scanning all of your drives may take a very long time!" & ControlChars.NewLine & ControlChars.NewLine & "It may take minutes to even start scanning any files. Full Scan scans all drives and attached media devices, this proccess is also dependent on the size of the drive and the amount of space it has on it." & ControlChars.NewLine & ControlChars.NewLine & "If you want to continue click 'Yes', If you want to cancel the Full Scan click 'No'", "Important Scan Information!", MessageBoxButtons.YesNo, MessageBoxIcon.Warning)
        If result = System.Windows.Forms.DialogResult.Yes Then

            NotifyIcon1.BalloonTipIcon = ToolTipIcon.Info
            NotifyIcon1.BalloonTipTitle = "Raven Security (Full Scan)"
            NotifyIcon1.BalloonTipText = "Raven Security is initializing Full Scan, Please Wait..."
            ' The balloon only appears for a visible tray icon, so Visible is set before
            ' ShowBalloonTip. The 5000 ms timeout is a request that newer Windows versions may
            ' replace with their own display time.
            NotifyIcon1.Visible = True
            NotifyIcon1.ShowBalloonTip(5000)

            ' Only settingsanimate and scan stay visible; the other four status controls are
            ' hidden.
            settingsanimate.Visible = True
            notifyscan.Visible = False
            bad.Visible = False
            good.Visible = False
            scan.Visible = True
            caution.Visible = False

            ' Each call walks its folder recursively and synchronously, so ListBox1 holds every
            ' listed file before the label, Timer1 and tab below are touched. A folder that can't
            ' be read is skipped inside scanSubfolders.
            scanSubfolders(My.Computer.FileSystem.SpecialDirectories.AllUsersApplicationData, ListBox1)
            scanSubfolders(My.Computer.FileSystem.SpecialDirectories.CurrentUserApplicationData, ListBox1)
            scanSubfolders(My.Computer.FileSystem.SpecialDirectories.ProgramFiles, ListBox1)
            scanSubfolders(My.Computer.FileSystem.SpecialDirectories.Programs, ListBox1)
            scanSubfolders(My.Computer.FileSystem.SpecialDirectories.MyDocuments, ListBox1)
            scanSubfolders(My.Computer.FileSystem.SpecialDirectories.MyMusic, ListBox1)
            scanSubfolders(My.Computer.FileSystem.SpecialDirectories.Temp, ListBox1)
            ' These folders are built by joining SystemDirectory and a name with a backslash. One
            ' that doesn't exist on a given machine is passed over without a message.
            scanSubfolders(System.Environment.SystemDirectory & "\manifeststore", ListBox1)
            scanSubfolders(System.Environment.SystemDirectory & "\MUI", ListBox1)
            scanSubfolders(System.Environment.SystemDirectory & "\Microsoft", ListBox1)
            scanSubfolders(System.Environment.SystemDirectory & "\Macromed", ListBox1)
            scanSubfolders(System.Environment.SystemDirectory & "\LogFiles", ListBox1)
            scanSubfolders(System.Environment.SystemDirectory & "\Drivers", ListBox1)
            scanSubfolders(System.Environment.SystemDirectory & "\config", ListBox1)
            scanSubfolders(System.Environment.SystemDirectory, ListBox1)
            FlatLabel10.Text = "Full Scan"

            ' Update repaints the invalidated parts of the progress bar now instead of waiting for
            ' the next paint message.
            ProgressBar1.Update()
            FlatButton9.Visible = True
            Timer1.Start()
            FlatTabControl5.SelectedTab = TabPage19
            ' Now is turned into text with the current culture's date and time format before the
            ' line is appended to Log\Log.txt.
            WriteToLog("Full Scan Started @ " & Now)
            FlatLabel12.Text = "Full Scan @ " & Date.Now
        End If
        If result = System.Windows.Forms.DialogResult.No Then

        End If
    End Sub

    ''' <summary>
    ''' Rootkit Scan runs the same sequence as Full Scan, but without the confirmation dialog and
    ''' over a smaller set of folders.
    ''' </summary>
    Private Sub ToolStripMenuItem3_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripMenuItem3.Click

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

        scanSubfolders(My.Computer.FileSystem.SpecialDirectories.AllUsersApplicationData, ListBox1)
        ' CurrentDirectory is the process's working directory, which can differ from
        ' Application.StartupPath when the program is started from a shortcut or by another
        ' process.
        scanSubfolders(System.Environment.CurrentDirectory, ListBox1)
        scanSubfolders(System.Environment.SystemDirectory & "\manifeststore", ListBox1)
        scanSubfolders(System.Environment.SystemDirectory & "\MUI", ListBox1)
        scanSubfolders(System.Environment.SystemDirectory & "\Microsoft", ListBox1)
        scanSubfolders(System.Environment.SystemDirectory & "\Macromed", ListBox1)
        scanSubfolders(System.Environment.SystemDirectory & "\LogFiles", ListBox1)
        scanSubfolders(System.Environment.SystemDirectory & "\Drivers", ListBox1)
        scanSubfolders(System.Environment.SystemDirectory & "\config", ListBox1)
        FlatLabel10.Text = "Rootkit Scan"

        ProgressBar1.Update()
        FlatButton9.Visible = True
        Timer1.Start()
        FlatTabControl5.SelectedTab = TabPage19
        WriteToLog("Rootkit Scan Started @ " & Now)
        FlatLabel12.Text = "Rootkit Scan @ " & Date.Now
    End Sub

    ''' <summary>
    ''' Database update check: compares the local version file's text with the server's version text
    ''' through OlderVersion. It then either starts the database downloader or reports that nothing
    ''' is newer.
    ''' </summary>
    Private Sub ToolStripMenuItem4_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripMenuItem4.Click
        Try
            'Paths for local Virus Database Version
            Dim DatabaseVersion As String = Application.StartupPath & "\Store\Database Version.txt"
            ' Without the local version file nothing is shown at all. Errors outside the inner
            ' Try, such as a failed read of that file, end in the outer Catch without a message.
            If File.Exists(DatabaseVersion) Then
                Using VirusDBVersion As New StreamReader(DatabaseVersion)
                    Dim VirusDBVersions As String = VirusDBVersion.ReadToEnd
                    VirusDBVersion.Close()
                    Try
                        Dim InternetVirusDBVersions As String
                        Dim RequestVirusDBVersion As HttpWebRequest = WebRequest.Create("http://updates.example/Server_Data/Raven/Database_Version.txt")
                        ' GetResponse throws a WebException both for network failures and for HTTP
                        ' error statuses; the inner Catch turns it into the error message box.
                        Dim ResponseVirusDBVersion As HttpWebResponse = RequestVirusDBVersion.GetResponse
                        Dim ReadVirusDBVersion As New StreamReader(ResponseVirusDBVersion.GetResponseStream)
                        InternetVirusDBVersions = ReadVirusDBVersion.ReadToEnd
                        ReadVirusDBVersion.Close()
                        ' Select Case True runs the first Case whose expression is True. For
                        ' example, local "1.0.9" against server "1.0.10" makes OlderVersion return
                        ' True and takes the update branch.
                        Select Case True
                            Case OlderVersion(VirusDBVersions, InternetVirusDBVersions)
                                'Virus Database Downloader Call
                                MessageBox.Show("There is an update for Raven Security Database! Please close Raven Security.", "New Version!", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                                ' The downloader is looked up next to the running executable. If
                                ' it can't be started, Process.Start throws and the inner Catch
                                ' shows its message.
                                Process.Start(IO.Path.Combine(Application.StartupPath, "Database Downloader.exe"))
                            Case Else
                                MessageBox.Show("Raven Security database is up-to-date!" & ControlChars.NewLine & "Database", "No Updates!", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)

                        End Select
                    Catch ex As Exception
                        MessageBox.Show("Something happened while gathering information for the update!" & ControlChars.NewLine & "Please review the error message; Original Error: " & ex.Message, "Something Went Wrong!", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End Try
                End Using
            End If

        Catch ex As Exception
        End Try
    End Sub

    Private Sub ToolStripMenuItem5_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripMenuItem5.Click
        Try
            ' A fixed absolute path is started here, whatever folder the program itself runs from;
            ' a failure to start it lands in the Catch below.
            Process.Start("C:\Raven Security\updater.exe")

        Catch ex As Exception
            MessageBox.Show("Something happened while gathering information for the update!" & ControlChars.NewLine & "Please review the error message; Original Error: " & ex.Message, "Something Went Wrong!", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub CloseRavenSecurityToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles CloseRavenSecurityToolStripMenuItem.Click
        Close()
        ' Disposing the NotifyIcon removes the icon from the notification area at once, instead of
        ' leaving it there until the pointer passes over it.
        NotifyIcon1.Dispose()
    End Sub

    ''' <summary>
    ''' These are the wParam codes 0x8000 and 0x8004 that Windows sends with WM_DEVICECHANGE when a
    ''' device has arrived and when its removal is complete.
    ''' </summary>
    Public Enum WM_DEVICECHANGE_WParams As Integer
        DeviceInserted = 32768
        DeviceRemoved = 32772
    End Enum

End Class
