''' <summary>
''' Closes this window when FlatButton1 is clicked, through Form.Close.
''' </summary>
Public Class LicenseServiceAbout

    Private Sub FlatButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FlatButton1.Click
        Me.Close()
    End Sub
End Class
