''' <summary>What the updater starts after updating: writes a marker beside itself.</summary>
Public Module ClientProgram
    Public Sub Main()
        File.WriteAllText(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "client-started.txt"), "started")
    End Sub
End Module

Public Class UpdatingTests
    Private Shared ReadOnly UpdateExe As String = Path.GetFullPath(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "../../../../../001_Update/src/bin/Debug/net48/Update.exe"))

    <Fact>
    Public Sub AppliesPendingUpdateSkipsUsersAndStartsClient()
        Dim dir As String = Path.Combine(Path.GetTempPath(), "update-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(Path.Combine(dir, "Data", "Deep"))
        Directory.CreateDirectory(Path.Combine(dir, "Users"))
        File.WriteAllText(Path.Combine(dir, "Data", "Deep", "a.txt.slt"), "new")
        File.WriteAllText(Path.Combine(dir, "Data", "Deep", "a.txt"), "old")
        File.WriteAllText(Path.Combine(dir, "Data", "b.dat.slt"), "b")
        File.WriteAllText(Path.Combine(dir, "Users", "u.txt.slt"), "user")
        File.Copy(GetType(UpdatingTests).Assembly.Location, Path.Combine(dir, "Client.exe.slt"))

        Dim psi As New ProcessStartInfo("mono", """" & UpdateExe & """") With {.WorkingDirectory = dir, .UseShellExecute = False}
        Using p As Process = Process.Start(psi)
            Assert.True(p.WaitForExit(60000), "Update.exe did not exit")
        End Using
        Dim marker As String = Path.Combine(dir, "client-started.txt")
        Dim sw As Stopwatch = Stopwatch.StartNew()
        While Not File.Exists(marker) AndAlso sw.ElapsedMilliseconds < 30000
            Threading.Thread.Sleep(200)
        End While

        Assert.True(File.Exists(marker), "Client.exe was not started")
        Assert.Equal("new", File.ReadAllText(Path.Combine(dir, "Data", "Deep", "a.txt")))
        Assert.False(File.Exists(Path.Combine(dir, "Data", "Deep", "a.txt.slt")))
        Assert.Equal("b", File.ReadAllText(Path.Combine(dir, "Data", "b.dat")))
        Assert.True(File.Exists(Path.Combine(dir, "Users", "u.txt.slt")))
        Assert.False(File.Exists(Path.Combine(dir, "Users", "u.txt")))
        Assert.False(File.Exists(Path.Combine(dir, "Client.exe.slt")))
        Directory.Delete(dir, True)
    End Sub
End Class
