''' <summary>Starts the server stand-in (stubs/IxbetixServer) on 127.0.0.1:18061 in a folder of its own and points the library at it.</summary>
Public Class StandInServer
    Implements IDisposable

    ''' <summary>
    ''' A new Guid per run gives each fixture instance a folder of its own, with client, server and
    ''' eventlog beneath it.
    ''' </summary>
    Public ReadOnly Folder As String = Path.Combine(Path.GetTempPath(), "ixbetix-communication-" & Guid.NewGuid().ToString("N"))
    Public ReadOnly Root As String = Path.Combine(Folder, "server")
    Private ReadOnly Server As Process

    Public Sub New()
        Directory.CreateDirectory(Path.Combine(Folder, "client"))
        Directory.CreateDirectory(Root)
        Environment.CurrentDirectory = Path.Combine(Folder, "client") 'where FileTransfer keeps its Data\Temporary files
        ' This points Mono's event log at a local store under the fixture folder, which
        ' WriteToEventLogStoresTheEntry then reads back through EventLog.
        Environment.SetEnvironmentVariable("MONO_EVENTLOG_TYPE", "local:" & Path.Combine(Folder, "eventlog"))
        'Mono reads a library's settings from the .config of the entry program, which the test runner's domain lacks: set them here
        Dim Settings As Configuration.ApplicationSettingsBase = GetType(FileTransfer).Assembly.GetType("Ixbetix.Communication.My.MySettings").GetProperty("Default").GetValue(Nothing)
        Settings("ServerIP") = "127.0.0.1"
        Settings("ServerPort") = 18061
        Settings("BroadcastAddress") = "127.0.0.1"
        Dim Exe As String = Path.GetFullPath(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "../../../../../stubs/IxbetixServer/bin/Debug/net48/IxbetixServer.exe"))
        Server = Process.Start(New ProcessStartInfo("mono", """" & Exe & """ """ & Root & """ 18061") With {.UseShellExecute = False, .RedirectStandardOutput = True})
        Server.StandardOutput.ReadLine() 'it is listening
        ' Reading the rest of the output in the background keeps the child from blocking once the
        ' pipe fills.
        Server.StandardOutput.ReadToEndAsync()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Server.Kill()
        Server.WaitForExit()
        Directory.Delete(Folder, True)
    End Sub
End Class

''' <summary>
''' One StandInServer serves every test in this class, so the tests use distinct file names in the
''' shared client and server folders.
''' </summary>
Public Class CommunicationTests
    Implements IClassFixture(Of StandInServer)

    Private ReadOnly Server As StandInServer

    Public Sub New(ByVal Server As StandInServer)
        Me.Server = Server
    End Sub

    ''' <summary>
    ''' Random is seeded with the length, so files of the same length always get the same bytes.
    ''' Files go into the client folder, which is also the current directory.
    ''' </summary>
    Private Function ClientFile(ByVal Name As String, ByVal Length As Integer) As FileInfo
        Dim Data(Length - 1) As Byte
        Dim Rand As New Random(Length)
        Rand.NextBytes(Data)
        Dim Result As New FileInfo(Path.Combine(Server.Folder, "client", Name))
        File.WriteAllBytes(Result.FullName, Data)
        Return Result
    End Function

    ''' <summary>
    ''' This polls every 50 ms while the transfer is Waiting, for up to 20 seconds. It then returns
    ''' whatever state it reached, even if that is still Waiting, so the assertion shows the
    ''' timeout.
    ''' </summary>
    Private Shared Function Finished(ByVal Transfer As FileTransfer) As FileTransfer.States
        Dim Watch As Stopwatch = Stopwatch.StartNew()
        While Transfer.State = FileTransfer.States.Waiting AndAlso Watch.ElapsedMilliseconds < 20000
            Threading.Thread.Sleep(50)
        End While
        Return Transfer.State
    End Function

    <Theory>
    <InlineData(False)>
    <InlineData(True)>
    Public Sub SendFileStoresItOnTheServerAndDeletesItOnlyWhenAsked(ByVal DeleteWhenSent As Boolean)
        ' The file name includes the parameter, so the two theory cases do not share a file.
        Dim Source As FileInfo = ClientFile("sent-" & DeleteWhenSent & ".bin", 100000)
        Dim Sent() As Byte = File.ReadAllBytes(Source.FullName)
        Dim Transfer As New FileTransfer

        Assert.True(Transfer.SendFile(Source, FileTransfer.RelativePaths.Data, "Temporary", Nothing, DeleteWhenSent))

        Assert.Equal(FileTransfer.States.Done, Finished(Transfer))
        ' RelativePaths.Data plus the folder "Temporary" land under Root in Data\Temporary with
        ' the source file's name.
        Assert.Equal(Sent, File.ReadAllBytes(Path.Combine(Server.Root, "Data", "Temporary", Source.Name)))
        Threading.Thread.Sleep(500) 'the sending thread deletes the file after its last package
        Assert.Equal(Not DeleteWhenSent, File.Exists(Source.FullName))
    End Sub

    <Fact>
    Public Sub SendFileFailsWhenTheServerClosesBeforeTheEndAndKeepsTheFile()
        'The stand-in cannot make the directory (a file has its name) and closes the connection
        File.WriteAllText(Path.Combine(Server.Root, "blocked"), "")
        Dim Transfer As New FileTransfer
        Dim Source As FileInfo = ClientFile("blocked.bin", 20000000) 'more than the socket buffers take before the close

        Transfer.SendFile(Source, FileTransfer.RelativePaths.None, "blocked", "blocked.bin", True) 'False when the close comes first

        Assert.Equal(FileTransfer.States.Failed_Disconnected, Finished(Transfer))
        Threading.Thread.Sleep(1000) 'the sending thread meets the closed connection
        Assert.True(File.Exists(Source.FullName), "the file that was not sent was deleted")
    End Sub

    <Fact>
    Public Sub ReceiveFileSavesTheServersFile()
        Directory.CreateDirectory(Path.Combine(Server.Root, "Users", "anna"))
        Dim Served() As Byte = File.ReadAllBytes(ClientFile("served.bin", 70000).FullName)
        File.WriteAllBytes(Path.Combine(Server.Root, "Users", "anna", "profile.dat"), Served)
        ' The "received" subfolder is not created by the test, so ReceiveFile has to create it
        ' itself.
        Dim Destination As New FileInfo(Path.Combine(Server.Folder, "client", "received", "profile.dat"))
        Dim Transfer As New FileTransfer

        Assert.True(Transfer.ReceiveFile(FileTransfer.RelativePaths.Users, "anna", "profile.dat", Destination))

        Assert.Equal(FileTransfer.States.Done, Finished(Transfer))
        Assert.Equal(Served, File.ReadAllBytes(Destination.FullName))
    End Sub

    <Fact>
    Public Sub ReceiveFileOfAFileTheServerLacksEndsInFileNotFound()
        Dim Destination As New FileInfo(Path.Combine(Server.Folder, "client", "missing.dat"))
        Dim Transfer As New FileTransfer

        ' A missing server file fails synchronously: the call returns False and State is already
        ' Failed_FileNotFound without polling, and nothing is written.
        Assert.False(Transfer.ReceiveFile(FileTransfer.RelativePaths.Data, "", "missing.dat", Destination))

        Assert.Equal(FileTransfer.States.Failed_FileNotFound, Transfer.State)
        Assert.False(Destination.Exists)
    End Sub

    <Fact>
    Public Sub GetServerIPFindsTheServerByBroadcast()
        Assert.Equal("127.0.0.1", New UDPIPRetriever().GetServerIP())
    End Sub

    <Fact>
    Public Sub WriteToEventLogStoresTheEntry()
        Dim Entry As String = "Ixbetix test entry " & Guid.NewGuid().ToString()

        Assert.True(Functions.WriteToEventLog(Entry, "Ixbetix Client Test"))

        ' Entries are read back from the Application log in the Mono local store that the fixture
        ' set up; both message and source must match.
        Assert.Contains(New EventLog("Application").Entries.Cast(Of EventLogEntry)(), Function(E) E.Message = Entry AndAlso E.Source = "Ixbetix Client Test")
    End Sub
End Class
