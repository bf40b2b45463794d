''' <summary>What the updater starts after updating: writes a marker beside itself; with "wait" it stays running as the caller.</summary>
Public Module ClientProgram
    ''' <summary>
    ''' NewFolder copies this test assembly as Client.exe.slt, so when the updater installs and
    ''' starts Client.exe, this Main runs.
    ''' </summary>
    Public Sub Main(ByVal args() As String)
        ' With "wait" it sleeps 60 seconds and writes no marker, giving the updater a live caller
        ' to end.
        If args.Length > 0 AndAlso args(0) = "wait" Then Threading.Thread.Sleep(60000) : Return
        ' BaseDirectory is the update folder Client.exe runs from, where RunUpdate looks for the
        ' marker.
        File.WriteAllText(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "client-started.txt"), "started")
    End Sub
End Module

Public Class UpdatingTests
    ''' <summary>
    ''' The path is relative to the test output folder, five levels up to the repository. The
    ''' updater's Debug net48 build must exist before these tests run.
    ''' </summary>
    Private Shared ReadOnly UpdateExe As String = Path.GetFullPath(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "../../../../../Update/src/bin/Debug/net48/Update.exe"))
    Private Shared ReadOnly ClientSource As String = GetType(UpdatingTests).Assembly.Location

    ''' <summary>Runs Update.exe in the folder and tells whether the Client.exe it holds was started; with clickOK, each message box it shows is answered.</summary>
    Private Shared Function RunUpdate(ByVal dir As String, ByVal arguments As String, Optional ByVal clickOK As Boolean = False) As Boolean
        ' Update.exe runs under mono with the test folder as its working directory. The arguments
        ' are either empty or the caller's process id.
        Dim psi As New ProcessStartInfo("mono", """" & UpdateExe & """ " & arguments) With {.WorkingDirectory = dir, .UseShellExecute = False}
        Using p As Process = Process.Start(psi)
            Dim waited As Stopwatch = Stopwatch.StartNew()
            ' Polls every 500 ms for up to 60 seconds. With clickOK, each poll uses xdotool to
            ' find every visible window titled exactly "OK" and clicks it 5 pixels in from its
            ' corner.
            While Not p.WaitForExit(500) AndAlso waited.ElapsedMilliseconds < 60000
                If clickOK Then Process.Start("sh", "-c 'for w in $(xdotool search --onlyvisible --name ""^OK$""); do xdotool mousemove --window $w 5 5 click 1; done'").WaitForExit()
            End While
            ' A hung updater is killed before the assertion fails, so it cannot outlive the test.
            If Not p.HasExited Then p.Kill()
            Assert.True(p.HasExited AndAlso waited.ElapsedMilliseconds < 60000, "Update.exe did not exit")
        End Using
        Dim marker As String = Path.Combine(dir, "client-started.txt")
        Dim sw As Stopwatch = Stopwatch.StartNew()
        ' The client starts after Update.exe exits, so the marker may appear later; the wait
        ' allows up to 30 seconds.
        While Not File.Exists(marker) AndAlso sw.ElapsedMilliseconds < 30000
            Threading.Thread.Sleep(200)
        End While
        Return File.Exists(marker)
    End Function

    Private Shared Function NewFolder() As String
        Dim dir As String = Path.Combine(Path.GetTempPath(), "update-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(dir)
        ' The ".slt" suffix marks a pending file. Here the test assembly is the pending
        ' Client.exe, and the last assertion expects it to be consumed.
        File.Copy(ClientSource, Path.Combine(dir, "Client.exe.slt"))
        Return dir
    End Function

    <Fact>
    Public Sub AppliesPendingUpdateSkipsUsersAndStartsClient()
        Dim dir As String = NewFolder()
        ' Traced: Data/Deep/a.txt.slt ("new") replaces a.txt ("old") in a nested folder, and
        ' b.dat.slt becomes b.dat with no earlier target. Users/u.txt.slt must stay as it is.
        Directory.CreateDirectory(Path.Combine(dir, "Data", "Deep"))
        Directory.CreateDirectory(Path.Combine(dir, "Users"))
        File.WriteAllText(Path.Combine(dir, "Data", "Deep", "a.txt.slt"), "new")
        File.WriteAllText(Path.Combine(dir, "Data", "Deep", "a.txt"), "old")
        File.WriteAllText(Path.Combine(dir, "Data", "b.dat.slt"), "b")
        File.WriteAllText(Path.Combine(dir, "Users", "u.txt.slt"), "user")

        Assert.True(RunUpdate(dir, ""), "Client.exe was not started")
        Assert.Equal("new", File.ReadAllText(Path.Combine(dir, "Data", "Deep", "a.txt")))
        Assert.False(File.Exists(Path.Combine(dir, "Data", "Deep", "a.txt.slt")))
        Assert.Equal("b", File.ReadAllText(Path.Combine(dir, "Data", "b.dat")))
        Assert.True(File.Exists(Path.Combine(dir, "Users", "u.txt.slt")))
        Assert.False(File.Exists(Path.Combine(dir, "Users", "u.txt")))
        Assert.False(File.Exists(Path.Combine(dir, "Client.exe.slt")))
        Directory.Delete(dir, True)
    End Sub

    ''' <summary>A target that can't be replaced (immutable, so even root is denied) is given up after its retries, with a message.</summary>
    <Fact>
    Public Sub GivesUpOnATargetThatStaysLocked()
        Dim dir As String = NewFolder()
        Dim target As String = Path.Combine(dir, "locked.dat")
        File.WriteAllText(target & ".slt", "new")
        File.WriteAllText(target, "old")
        ' chattr +i makes the file immutable. The Finally clears it again so that Directory.Delete
        ' can remove the folder even when an assertion fails.
        Process.Start("chattr", "+i """ & target & """").WaitForExit()
        Try
            ' clickOK is set because giving up shows a message box that would otherwise keep
            ' Update.exe from exiting.
            Assert.True(RunUpdate(dir, "", True), "Client.exe was not started")
            Assert.Equal("old", File.ReadAllText(target))
            Assert.True(File.Exists(target & ".slt"))
        Finally
            Process.Start("chattr", "-i """ & target & """").WaitForExit()
        End Try
        Directory.Delete(dir, True)
    End Sub

    ''' <summary>The caller runs as a process named Client: a copy of the mono binary, since Mono names a process by its executable.</summary>
    <Fact>
    Public Sub EndsTheCallerGivenByItsProcessId()
        Dim dir As String = NewFolder()
        Dim monoCopy As String = Path.Combine(dir, "caller", "Client")
        Directory.CreateDirectory(Path.GetDirectoryName(monoCopy))
        ' /proc/self/exe is the mono binary running the tests, copied under the name Client.
        File.Copy("/proc/self/exe", monoCopy)
        Process.Start("chmod", "+x """ & monoCopy & """").WaitForExit()
        Using caller As Process = Process.Start(New ProcessStartInfo(monoCopy, """" & ClientSource & """ wait") With {.UseShellExecute = False})
            ' The one-second pause lets the caller start before the updater looks it up by id.
            Threading.Thread.Sleep(1000)
            Assert.True(RunUpdate(dir, caller.Id.ToString()), "Client.exe was not started")
            ' The caller would sleep 60 seconds on its own, so exiting within 5 seconds shows that
            ' the updater ended it.
            Assert.True(caller.WaitForExit(5000), "the caller was not ended")
        End Using
        Directory.Delete(dir, True)
    End Sub
End Class
