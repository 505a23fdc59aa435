Public Class Detect

    Private Sub Detect_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Real time detection leaves the matching file's path in Form1.OpenFileDialog1.FileName
        ' (the scan adds its files to ListBox1 itself).
        Dim realtime As String = Form1.OpenFileDialog1.FileName
        If IO.File.Exists(realtime) AndAlso Not ListBox1.Items.Contains(realtime) Then
            ListBox1.Items.Add(realtime)
        End If
    End Sub

    Private Sub FlatButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FlatButton1.Click
        Me.Close()
    End Sub
End Class
