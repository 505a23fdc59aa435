Public Class StartTests
    <Fact>
    Public Sub WithoutLicenceFileTellsItIsCorruptedAndTheServerRefuses()
        Dim form = StartForm1(Nothing)
        Assert.Contains(Shown, Function(t) t.StartsWith("Licesnse file is corrupted!"))
        Assert.False(File.Exists(Path.Combine(Folder, "License", "licx.database.raven")))
    End Sub
End Class
