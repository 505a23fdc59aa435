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

    'Adds every file in the folder and in all of its subfolders to the list.
    'A folder that is missing or can't be read is passed over.
    Private Sub scanSubfolders(ByVal FolderLocation As String, ByVal lstbx As ListBox)
        Try
            For Each FileName As String In Directory.GetFiles(FolderLocation)
                lstbx.Items.Add(FileName)
            Next
            For Each SubFolder As String In Directory.GetDirectories(FolderLocation)
                scanSubfolders(SubFolder, lstbx)
            Next
        Catch ex As Exception
        End Try
    End Sub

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
