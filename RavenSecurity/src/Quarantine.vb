''' <summary>
''' Handles three buttons on a window listing file paths in ListBox2: one deletes the selected file
''' from disk and removes it from the list, one starts Form1's Timer2, and one closes this window.
''' </summary>
Public Class Quarantine

    Private Sub FlatButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FlatButton2.Click
        Try
            ' Deleted before unlisting, so a failed delete keeps the entry; any error, including
            ' no selection, is reported.
            Kill(ListBox2.SelectedItem)
            ListBox2.Items.Remove(ListBox2.SelectedItem)
            MsgBox("Threat Was Removed Successfully!", MsgBoxStyle.Information)
        Catch ex As Exception
            MsgBox("Threat could not be removed!" & vbNewLine & ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    Private Sub FlatButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FlatButton1.Click
        ' Uses the default Form1 instance and leaves this list unchanged.
        Form1.Timer2.Start()
    End Sub

    Private Sub FlatButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FlatButton3.Click
        Me.Close()
    End Sub
End Class
