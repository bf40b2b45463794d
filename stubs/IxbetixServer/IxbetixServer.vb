' Stands in for the Ixbetix server, the café's server program (it commands the client machines and is not rebuilt here).
' It does only what IxbetixCommunication talks to, on one address (127.0.0.1 unless given):
' - the file-transfer module over Connection's wire format (TCP, on the port given): files are stored and served
'   under the root folder, in the folder of their FileTransfer.RelativePaths base, their directory and file name;
' - the address answer: a datagram "IxbetixServerIP" on UDP port 7832 gets "IxbetixServerIP=<address>" sent back to the asker's port 7833.
' Usage: mono IxbetixServer.exe RootFolder Port [Address]
Public Module IxbetixServer
    'The folders of FileTransfer.RelativePaths (None, Server, Data, Users, PersonalUserFiles, Licenses)
    Private ReadOnly BaseFolders() As String = {"", "Server", "Data", "Users", "PersonalUserFiles", "Licenses"}
    Private Root As String
    Private Address As IPAddress

    Public Sub Main(ByVal Args() As String)
        Root = Path.GetFullPath(Args(0))
        Dim Port As Integer = CInt(Args(1))
        Address = IPAddress.Parse(If(Args.Length > 2, Args(2), "127.0.0.1"))

        Dim Udp As New UdpClient(New IPEndPoint(Address, 7832))
        Dim Listener As New TcpListener(Address, Port)
        Listener.Start()
        Dim AddressAnswerer As New Thread(AddressOf AnswerAddress)
        AddressAnswerer.IsBackground = True
        AddressAnswerer.Start(Udp)
        Console.WriteLine("Ixbetix server stand-in on " & Address.ToString & ":" & Port & ", root " & Root)

        Do
            Dim Transfer As New Thread(AddressOf Serve)
            Transfer.IsBackground = True
            Transfer.Start(Listener.AcceptTcpClient())
        Loop
    End Sub

    Private Sub AnswerAddress(ByVal UdpObject As Object)
        Dim Udp As UdpClient = CType(UdpObject, UdpClient)
        Do
            Dim Asker As New IPEndPoint(IPAddress.Any, 0)
            If Encoding.Default.GetString(Udp.Receive(Asker)) = "IxbetixServerIP" Then
                Dim Answer() As Byte = Encoding.Default.GetBytes("IxbetixServerIP=" & Address.ToString)
                Udp.Send(Answer, Answer.Length, New IPEndPoint(Asker.Address, 7833))
            End If
        Loop
    End Sub

    'First line: "FileTransfer type^length^base^directory^name" (type 1: client to server, 2: server to client)
    Private Sub Serve(ByVal ClientObject As Object)
        Using Client As TcpClient = CType(ClientObject, TcpClient)
            Try
                Dim Stream As NetworkStream = Client.GetStream()
                Dim PreBuffer() As String = ReadLine(Stream).Split(New Char() {" "c}, 2)(1).Split("^"c)
                Dim FilePath As String = Path.Combine(Root, BaseFolders(CInt(PreBuffer(2))), PreBuffer(3).Replace("\"c, "/"c), PreBuffer(4).Replace("\"c, "/"c))
                If PreBuffer(0) = "1" Then
                    StoreFile(Stream, FilePath, CLng(PreBuffer(1)))
                Else
                    SendFile(Stream, FilePath)
                End If
            Catch ex As Exception
                Console.WriteLine("Transfer ended: " & ex.Message)
            End Try
        End Using
    End Sub

    Private Sub StoreFile(ByVal Stream As NetworkStream, ByVal FilePath As String, ByVal Length As Long)
        Directory.CreateDirectory(Path.GetDirectoryName(FilePath))
        Dim Saved As Long = 0
        Using File As New FileStream(FilePath, FileMode.Create)
            Dim Buffer(32767) As Byte
            While Saved < Length
                Dim Count As Integer = Stream.Read(Buffer, 0, CInt(Math.Min(Buffer.Length, Length - Saved)))
                If Count = 0 Then Throw New IOException("The client left after " & Saved & " bytes of " & Length)
                File.Write(Buffer, 0, Count)
                Saved += Count
                If Saved < Length Then WriteLine(Stream, "FileTransferStatus " & Saved)
            End While
        End Using
        WriteLine(Stream, "FileTransferStatus " & Saved)
        Console.WriteLine("Stored " & FilePath & " (" & Saved & " bytes)")
    End Sub

    Private Sub SendFile(ByVal Stream As NetworkStream, ByVal FilePath As String)
        If Not File.Exists(FilePath) Then
            WriteLine(Stream, "FileNotFound")
            Console.WriteLine("Not found: " & FilePath)
            Exit Sub
        End If
        Using File As FileStream = IO.File.OpenRead(FilePath)
            WriteLine(Stream, "FileTransferInformation " & File.Length)
            If ReadLine(Stream) <> "FileTransferServerToClientReady" Then Exit Sub
            File.CopyTo(Stream)
        End Using
        Console.WriteLine("Sent " & FilePath)
        Stream.ReadByte() 'until the client closes
    End Sub

    Private Function ReadLine(ByVal Stream As NetworkStream) As String
        Dim Line As New MemoryStream
        Do
            Dim Value As Integer = Stream.ReadByte()
            If Value = -1 Then Throw New IOException("The client closed the connection")
            If Value = 10 Then Return Encoding.UTF8.GetString(Line.ToArray())
            Line.WriteByte(CByte(Value))
        Loop
    End Function

    Private Sub WriteLine(ByVal Stream As NetworkStream, ByVal Text As String)
        Dim Bytes() As Byte = Encoding.UTF8.GetBytes(Text & vbLf)
        Stream.Write(Bytes, 0, Bytes.Length)
    End Sub
End Module
