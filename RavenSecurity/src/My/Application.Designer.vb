Option Strict On
Option Explicit On

Namespace My

    ' The Visual Basic application framework's settings (MyType WindowsForms): My.Application
    ' starts the program and shows its main form.
    Partial Friend Class MyApplication

        <Global.System.Diagnostics.DebuggerStepThroughAttribute()> _
        Public Sub New()
            MyBase.New(Global.Microsoft.VisualBasic.ApplicationServices.AuthenticationMode.Windows)
            Me.IsSingleInstance = False
            Me.EnableVisualStyles = True
            Me.SaveMySettingsOnExit = True
            Me.ShutDownStyle = Global.Microsoft.VisualBasic.ApplicationServices.ShutdownMode.AfterMainFormCloses
        End Sub

        ' Raven Security starts with Form1; the "Database Downloader" program is built from the same
        ' sources with the DOWNLOADER constant defined and starts with databaseupdate.
        <Global.System.Diagnostics.DebuggerStepThroughAttribute()> _
        Protected Overrides Sub OnCreateMainForm()
#If DOWNLOADER Then
            Me.MainForm = Global.Raven_Security.databaseupdate
#Else
            Me.MainForm = Global.Raven_Security.Form1
#End If
        End Sub
    End Class
End Namespace
