' A host of IxbetixCommunication doing what the Ixbetix client does with it. Arguments:
'   find                                          find the server's address by broadcast
'   send File Base Directory Name [delete]        send a file to the server (Base: a FileTransfer.RelativePaths name)
'   receive Base Directory Name DestinationFile   receive a file from the server
' The server's address and port and the broadcast address are the library's settings, given in App.config.
Public Module Example
    Public Function Main(ByVal Args() As String) As Integer
        If Args.Length = 0 Then Args = New String() {""}
        If Args(0) = "find" Then
            Console.WriteLine("Server address: " & New UDPIPRetriever().GetServerIP())
            Return 0
        End If

        Dim Transfer As New FileTransfer
        AddHandler Transfer.ErrorOccurred, Sub(ex As Exception) Console.WriteLine("Error: " & ex.Message)
        Dim Started As Boolean
        Select Case Args(0)
            Case "send"
                Started = Transfer.SendFile(New FileInfo(Args(1)), [Enum].Parse(GetType(FileTransfer.RelativePaths), Args(2)), Args(3), Args(4), Args.Length > 5 AndAlso Args(5) = "delete")
            Case "receive"
                Started = Transfer.ReceiveFile([Enum].Parse(GetType(FileTransfer.RelativePaths), Args(1)), Args(2), Args(3), New FileInfo(Args(4)))
            Case Else
                Console.WriteLine("Usage: find | send File Base Directory Name [delete] | receive Base Directory Name DestinationFile")
                Return 2
        End Select

        Console.WriteLine()
        Console.WriteLine("Started: " & Started)
        While Started AndAlso Transfer.State = FileTransfer.States.Waiting
            Threading.Thread.Sleep(100)
        End While
        Console.WriteLine("State: " & Transfer.State.ToString)
        Return If(Transfer.State = FileTransfer.States.Done, 0, 1)
    End Function
End Module
