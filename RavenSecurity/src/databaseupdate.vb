' Downloads a virus list and then store data in sequence, and finally starts the main program.
' Loading the form starts Timer1, whose tick begins an asynchronous WebClient download into a
' ".new" file. When that download completes, the live file is replaced only if there was no error,
' the temporary file is removed, and Timer2 starts. Timer2 repeats the same steps for the store
' data, and its completion handler launches "Raven Security.exe" and ends this process. Both
' downloads report into the same progress bar.
Imports System.Net.FtpWebRequest
Imports Microsoft.Win32
Public Class databaseupdate

    Public Sub New()
        ' Sets the skin before InitializeComponent builds the controls, so they are created under
        ' the Metropolis look.
        InitSkins()
        InitializeComponent()
    End Sub
    Sub InitSkins()
        DevExpress.Skins.SkinManager.EnableFormSkins()
        DevExpress.LookAndFeel.UserLookAndFeel.Default.SetSkinStyle("Metropolis")
    End Sub

    Private Sub databaseupdate_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Timer1's first tick starts the virus list download.
        Timer1.Start()
    End Sub


    'DOWNLOADS VIRUS LIST IMMUNITY
    Private Sub client1_ProgressChanged(ByVal sender As Object, _
                          ByVal e As System.Net.DownloadProgressChangedEventArgs)

        GenesisProgressBar1.Value = e.ProgressPercentage
        If GenesisProgressBar1.Value = Int32.MaxValue Then
            Timer1.Stop()
            Me.Close()
            Form1.Focus()
        End If
    End Sub

    Private Sub client1_DownloadCompleted(ByVal sender As Object, _
                              ByVal e As System.ComponentModel.AsyncCompletedEventArgs)
        ' This also fires on failure or cancellation, so the store data download starts whatever
        ' the outcome; the old list is replaced only by a whole download.
        CType(sender, System.Net.WebClient).Dispose()
        If e.Error Is Nothing Then IO.File.Copy(Application.StartupPath + "\viruslist.dat.new", Application.StartupPath + "\viruslist.dat", True)
        ' The temporary file is deleted whether the copy happened or not, so a partial download
        ' never lingers.
        IO.File.Delete(Application.StartupPath + "\viruslist.dat.new")
        ' Stopping Timer1 and then starting Timer2 chains the store data download to run strictly
        ' after the virus list finishes.
        Timer1.Stop()
        Timer2.Start()
    End Sub

    'DOWNLOADS DATA PROFOILE IMMUNITY

    Private Sub client2_ProgressChanged(ByVal sender As Object, _
                          ByVal e As System.Net.DownloadProgressChangedEventArgs)

        GenesisProgressBar1.Value = e.ProgressPercentage
        If GenesisProgressBar1.Value = Int32.MaxValue Then
            Timer1.Stop()
            Form1.Focus()
        End If
    End Sub

    Private Sub client2_DownloadCompleted(ByVal sender As Object, _
                              ByVal e As System.ComponentModel.AsyncCompletedEventArgs)
        CType(sender, System.Net.WebClient).Dispose()
        If e.Error Is Nothing Then IO.File.Copy(Application.StartupPath + "\Store\data.raven.new", Application.StartupPath + "\Store\data.raven", True)
        IO.File.Delete(Application.StartupPath + "\Store\data.raven.new")
        Timer2.Stop()
        ' The form is closed only if the last progress report reached 100 percent.
        If GenesisProgressBar1.Value = 100 Then
            Me.Close()
        End If
        ' After starting the main executable, End terminates this process at once.
        Process.Start(IO.Path.Combine(Application.StartupPath, "Raven Security.exe"))
        End
    End Sub

    Private Sub Timer1_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles Timer1.Tick
        ' Stopped first so that each tick starts exactly one download.
        Timer1.Stop()
        Dim client1 As System.Net.WebClient = New System.Net.WebClient
        ' Writes to a ".new" file so the existing list stays usable until a complete download
        ' replaces it.
        client1.DownloadFileAsync(New Uri("https://updates.example/viruslist.dat"), Application.StartupPath + "\viruslist.dat.new")

        AddHandler client1.DownloadProgressChanged, New Net.DownloadProgressChangedEventHandler(AddressOf client1_ProgressChanged)
        AddHandler client1.DownloadFileCompleted, New ComponentModel.AsyncCompletedEventHandler(AddressOf client1_DownloadCompleted)

    End Sub

    Private Sub Timer2_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles Timer2.Tick

        Timer2.Stop()
        ' Shows the user that the download now in progress is the store data.
        ProgressPanel1.Description = "Downloading Store Data!"
        Dim client2 As System.Net.WebClient = New System.Net.WebClient
        ' Downloads into the Store folder next to the application, as the completion handler
        ' expects.
        client2.DownloadFileAsync(New Uri("https://updates.example/Data.raven"), Application.StartupPath + "\Store\data.raven.new")

        AddHandler client2.DownloadProgressChanged, New Net.DownloadProgressChangedEventHandler(AddressOf client2_ProgressChanged)
        AddHandler client2.DownloadFileCompleted, New ComponentModel.AsyncCompletedEventHandler(AddressOf client2_DownloadCompleted)


    End Sub

    Private Sub Timer3_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles Timer3.Tick

    End Sub

End Class
