Imports System.Net
Imports System.Net.Sockets
Imports System.Text

''' <summary>
''' A TCP connection to the Ixbetix server (its address and port are this part's settings ServerIP and ServerPort).
''' Wire format: every message is one UTF-8 line ending in a line feed, "Command" or "Command Argument".
''' The first line names the module and carries its pre-buffer ("FileTransfer type^length^base^directory^name").
''' While ReceivingBinaryData is set, whatever arrives is raw data, handed on by BinaryDataReceived.
''' </summary>
Public Class Connection

    Public Enum Modules
        FileTransfer = 1
    End Enum

    Protected _Socket As Socket
    Private _Connected As Boolean = False
    Private ReadOnly ConnectionLock As New Object
    Public ReceivingBinaryData As Boolean = False

    Public Event BinaryDataReceived(ByRef Data() As Byte, ByVal DataLength As Integer)
    Public Event CommandReceived(ByRef Command As String, ByRef Argument As String)
    Public Event Disconnected()
    Public Event ErrorOccurred(ByVal ex As Exception)

    Public ReadOnly Property BufferSize() As Integer
        Get
            Return 32768
        End Get
    End Property

    Public ReadOnly Property IsConnected() As Boolean
        Get
            Return _Connected
        End Get
    End Property

    Public Sub Connect(ByVal ConnectionModule As Modules, ByVal PreBuffer As String)
        Try
            ReceivingBinaryData = False
            _Socket = New Socket(AddressFamily.InterNetwork, SocketType.Stream, ProtocolType.Tcp)
            _Socket.Connect(IPAddress.Parse(My.Settings.ServerIP), My.Settings.ServerPort)
            _Connected = True
            Send(ConnectionModule.ToString & " " & PreBuffer)

            Dim Receiver As New Threading.Thread(AddressOf ReceiveLoop)
            Receiver.IsBackground = True
            Receiver.Start(_Socket)
        Catch ex As Exception
            _Connected = False
            OnErrorOccurred(New Exception("Could not connect to the server: " & ex.Message, ex))
        End Try
    End Sub

    Public Sub Send(ByVal Command As String)
        _Socket.Send(Encoding.UTF8.GetBytes(Command & vbLf))
    End Sub

    ''' <summary>Closes the connection; RaiseDisconnected tells whether Disconnected is raised.</summary>
    Public Sub Close(ByVal Reason As String, ByVal RaiseDisconnected As Boolean)
        SyncLock ConnectionLock
            If Not _Connected Then Exit Sub
            _Connected = False
            _Socket.Close()
        End SyncLock
        If Reason <> "" Then Console.WriteLine("Connection closed: " & Reason)
        If RaiseDisconnected Then RaiseEvent Disconnected()
    End Sub

    Protected Overridable Sub OnErrorOccurred(ByVal ex As Exception)
        RaiseEvent ErrorOccurred(ex)
    End Sub

    Private Sub ReceiveLoop(ByVal SocketObject As Object)
        Dim ReceiveSocket As Socket = CType(SocketObject, Socket)
        Dim Buffer(BufferSize - 1) As Byte
        Dim Line As New IO.MemoryStream

        Try
            Do
                Dim Length As Integer = ReceiveSocket.Receive(Buffer)
                If Length = 0 Then Exit Do

                Dim Position As Integer = 0
                While Position < Length AndAlso Not ReceivingBinaryData
                    If Buffer(Position) = 10 Then
                        Dim Text As String = Encoding.UTF8.GetString(Line.ToArray())
                        Line.SetLength(0)
                        Dim Space As Integer = Text.IndexOf(" "c)
                        Dim Command As String = If(Space < 0, Text, Text.Substring(0, Space))
                        Dim Argument As String = If(Space < 0, "", Text.Substring(Space + 1))
                        RaiseEvent CommandReceived(Command, Argument)
                    Else
                        Line.WriteByte(Buffer(Position))
                    End If
                    Position += 1
                End While

                If Position < Length Then
                    Dim Data(Length - Position - 1) As Byte
                    Array.Copy(Buffer, Position, Data, 0, Data.Length)
                    RaiseEvent BinaryDataReceived(Data, Data.Length)
                End If
            Loop
        Catch ex As Exception
            If ReceiveSocket Is _Socket AndAlso _Connected Then OnErrorOccurred(ex)
        End Try

        'The server closed the connection (a Close of our own raises Disconnected itself, when asked)
        SyncLock ConnectionLock
            If ReceiveSocket IsNot _Socket OrElse Not _Connected Then Exit Sub
            _Connected = False
            ReceiveSocket.Close()
        End SyncLock
        RaiseEvent Disconnected()
    End Sub
End Class
