Public Class StartTests
    <Fact>
    Public Sub WithoutLicenceFileTellsItIsCorruptedAndTheServerRefuses()
        Dim form = StartForm1(Nothing)
        Assert.Contains(Shown, Function(t) t.StartsWith("Licesnse file is corrupted!"))
        Assert.False(File.Exists(Path.Combine(Folder, "License", "licx.database.raven")))
        ' (The stand-in's log line reaches the test a moment after its answer.)
        Assert.True(WaitFor(Function() Requests.Any(Function(r) r IsNot Nothing AndAlso r.Contains("GET http://northwindlabs.example/Subscriptions/Free/licx.database.raven HTTP/1.1"" 403"))))
    End Sub
End Class
