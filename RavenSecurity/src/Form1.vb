Imports System.IO

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Private Sub Form1_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        'Server data worker (Refresh Server Data)
        bw = New System.ComponentModel.BackgroundWorker
        bw.WorkerReportsProgress = True
        bw.WorkerSupportsCancellation = True
        AddHandler bw.DoWork, AddressOf bw_DoWork
        AddHandler bw.ProgressChanged, AddressOf bw_ProgressChanged
        AddHandler bw.RunWorkerCompleted, AddressOf bw_RunWorkerCompleted
        'Real time detection: the folder of the settings (else the temp folder, where downloaded and unpacked files land), on or off as last set
        Try
            FileSystemWatcher1.Path = If(My.Settings.realtimepath = "", My.Computer.FileSystem.SpecialDirectories.Temp, My.Settings.realtimepath)
        Catch ex As Exception
        End Try
        FlatToggle1.Checked = (My.Settings.userealtime = "true")
        FileSystemWatcher1.EnableRaisingEvents = FlatToggle1.Checked
        'License
        licensecheck()
        'Refresh Server Data, as its button does
        FlatButton11_Click(FlatButton11, EventArgs.Empty)
    End Sub

    'Adds every file in the folder and in all of its subfolders to the list (from a scan worker through Invoke).
    'A folder that is missing or can't be read is passed over. On the UI thread the window keeps answering between folders.
    Private Sub scanSubfolders(ByVal FolderLocation As String, ByVal lstbx As ListBox)
        Try
            For Each FileName As String In Directory.GetFiles(FolderLocation)
                If lstbx.InvokeRequired Then lstbx.Invoke(Sub() lstbx.Items.Add(FileName)) Else lstbx.Items.Add(FileName)
            Next
            If Not lstbx.InvokeRequired Then Application.DoEvents()
            For Each SubFolder As String In Directory.GetDirectories(FolderLocation)
                scanSubfolders(SubFolder, lstbx)
            Next
        Catch ex As Exception
        End Try
    End Sub

    'True when the local version is older than the server's: dotted numbers compared part by part as numbers ("9" before "10", "1.0.9" before "1.0.10"), white space and line ends passed over.
    Private Function OlderVersion(ByVal local As String, ByVal online As String) As Boolean
        Dim a = local.Trim.Split("."c), b = online.Trim.Split("."c)
        For i = 0 To Math.Max(a.Length, b.Length) - 1
            Dim x = If(i < a.Length, Val(a(i)), 0), y = If(i < b.Length, Val(b(i)), 0)
            If x <> y Then Return x < y
        Next
        Return False
    End Function

    'Appends a line to Log\Log.txt in the program's folder (the file View Log File opens).
    Public Sub WriteToLog(ByVal Text As String)
        Dim LogFolder As String = Application.StartupPath & "\Log"
        If Not Directory.Exists(LogFolder) Then
            Directory.CreateDirectory(LogFolder)
        End If
        Using Log As New StreamWriter(LogFolder & "\Log.txt", True)
            Log.WriteLine(Text)
        End Using
    End Sub

#Region "Subscription Unlocks"
    'Bronze: Secure USB, Secure Recycle, Rocket Scan, Library Scan
    Sub bronzeunlock()
        TileItem3.Checked = True
        FlatButton18.Enabled = True
        FlatButton17.Enabled = True
    End Sub

    'Silver: Bronze + Speed Scan
    Sub silverunlock()
        bronzeunlock()
        FlatButton15.Enabled = True
    End Sub

    'Gold: Silver + .NET Scan
    Sub goldunlock()
        silverunlock()
        FlatButton14.Enabled = True
    End Sub

    'Diamond: Gold + Layer Scan
    Sub diamondunlock()
        goldunlock()
        FlatButton16.Enabled = True
    End Sub

    'Dev: Extra Tools
    Sub devunlock()
        TileItem4.Enabled = True
    End Sub
#End Region

End Class
