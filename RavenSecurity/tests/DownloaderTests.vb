' Database Downloader, run as Raven runs it: the program from a copy of the output folder, with the
' update server stand-in reached through the http_proxy setting that it inherits from the tests.
Public Class DownloaderTests
    ' The process whose command line runs "Raven Security.exe" from the folder, if any.
    Private Shared Function RavenIn(dir As String) As Process
        For Each p In Process.GetProcesses()
            Dim line = ""
            Try
                line = File.ReadAllText($"/proc/{p.Id}/cmdline").Replace(ChrW(0), " ").Replace("\", "/")
            Catch ex As IOException
            End Try
            If line.Contains(dir & "/Raven Security.exe") Then Return p
        Next
        Return Nothing
    End Function

    ' A long list and store data download for longer than a tick of the form's timers; what the
    ' server doesn't have leaves the old files.
    <Theory>
    <InlineData(1, True)>
    <InlineData(1000000, True)>
    <InlineData(1, False)>
    Public Sub DownloaderReplacesTheVirusListAndStoreDataAsServedThenStartsRavenAgain(lines As Integer, served As Boolean)
        Dim list = String.Concat(Enumerable.Repeat("44D88612FEA8A8F36DE82E1278ABB02F" & vbLf, lines))
        Dim store = String.Concat(Enumerable.Repeat("served store data", lines))
        Dim data = ServerData()
        File.WriteAllText(Path.Combine(data, "viruslist.dat"), list)
        File.WriteAllText(Path.Combine(data, "Data.raven"), store)
        If Not served Then File.Delete(Path.Combine(data, "viruslist.dat")) : File.Delete(Path.Combine(data, "Data.raven"))
        Dim out = Path.GetFullPath(Path.Combine(Folder, "..", "..", "..", "..", "..", "out"))
        Dim dir = Path.Combine(Path.GetTempPath(), "raven-downloader-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(Path.Combine(dir, "Store"))
        Dim raven As Process = Nothing
        Try
            For Each f In Directory.GetFiles(out)
                File.Copy(f, Path.Combine(dir, Path.GetFileName(f)))
            Next
            File.WriteAllText(Path.Combine(dir, "viruslist.dat"), "old list")
            File.WriteAllText(Path.Combine(dir, "Store", "data.raven"), "old data")
            Dim downloader = Process.Start(New ProcessStartInfo("mono", """Database Downloader.exe""") With {.WorkingDirectory = dir, .UseShellExecute = False})
            Assert.True(downloader.WaitForExit(60000))
            Assert.Equal(If(served, list, "old list"), File.ReadAllText(Path.Combine(dir, "viruslist.dat")))
            Assert.Equal(If(served, store, "old data"), File.ReadAllText(Path.Combine(dir, "Store", "data.raven")))
            Assert.True(WaitFor(Function()
                                    raven = RavenIn(dir)
                                    Return raven IsNot Nothing
                                End Function, 5000))
            ' Raven comes up from its own folder (it stops at once when it can't load its libraries).
            Threading.Thread.Sleep(3000)
            Assert.True(Directory.Exists($"/proc/{raven.Id}"))
        Finally
            If raven IsNot Nothing Then raven.Kill()
            Directory.Delete(dir, True)
        End Try
    End Sub
End Class
