''' <summary>
''' Mirrors the main form's progress text and value onto this form on each timer tick, polling until
''' the value reaches 100.
''' </summary>
Public Class animateform

    Private Sub animateform_Load(sender As Object, e As EventArgs) Handles Me.Load
        Timer1.Start()
    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        FlatLabel2.Text = My.Forms.Form1.GenesisProgressBar1.MainText
        MetroProgressbar1.Value = My.Forms.Form1.GenesisProgressBar1.Value

        ' Stops only at exactly 100; any lower value keeps the timer polling.
        If MetroProgressbar1.Value = 100 Then
            Timer1.Stop()
        End If
    End Sub
End Class
