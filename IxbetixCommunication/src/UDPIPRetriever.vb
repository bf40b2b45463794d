' Looks up the server's address by UDP broadcast. GetServerIP binds local port 7833, sends the
' text IxbetixServerIP to the configured broadcast address on port 7832, then sleeps while
' UDPCaster_EndReceive runs on a pool thread and parses the reply into the shared _ServerIP field.
' Whatever that field holds when the wait ends is returned.
Imports System.Net.Sockets
Imports System.Net
Imports System.Text

Public Class UDPIPRetriever
    Private Class UDPStateObject
        Friend WorkSocket As UdpClient = Nothing
        Friend RemoteEndPoint As IPEndPoint = Nothing
    End Class


    Private _ServerIP As String = ""

    Public Function GetServerIP() As String

        Dim EndPoint As New System.Net.IPEndPoint(IPAddress.Any, 7833)
        'We will receive on port 7833

        Dim client As New System.Net.Sockets.UdpClient(EndPoint)
        Dim stateObject As New UDPStateObject()
        stateObject.WorkSocket = client
        stateObject.RemoteEndPoint = EndPoint

        ' Receiving starts before the send so that an early reply is not lost, and only one
        ' datagram is read.
        client.BeginReceive(AddressOf UDPCaster_EndReceive, stateObject)
        Dim sendBuffer As Byte() = System.Text.Encoding.Default.GetBytes("IxbetixServerIP")
        Try
            client.Send(sendBuffer, sendBuffer.Length, New System.Net.IPEndPoint(System.Net.IPAddress.Parse(My.Settings.BroadcastAddress), 7832)) 'Broadcast this message to the server
        Catch
            client.Close() 'Free port 7833 for the next lookup
            Throw
        End Try

        System.Threading.Thread.Sleep(2000)

        ' The wait is 2 seconds when a reply has arrived by then, and 5 seconds in all otherwise.
        If _ServerIP = "" Then
            System.Threading.Thread.Sleep(3000) 'The server may not have caught the broadcast. Wait some more before closing the port

        End If
        client.Close()
        Return _ServerIP
    End Function

    Private Sub UDPCaster_EndReceive(ByVal ar As IAsyncResult)

        Dim UDPStateObject As UDPStateObject = CType(ar.AsyncState, UDPStateObject)
        Dim WorkSocket As UdpClient = UDPStateObject.WorkSocket
        Try


            Dim buffer As Byte()
            buffer = WorkSocket.EndReceive(ar, UDPStateObject.RemoteEndPoint)
            If buffer.Length > 0 Then
                Dim Str As String = System.Text.Encoding.Default.GetString(buffer, 0, buffer.Length)
                If Str.StartsWith("IxbetixServerIP") Then
                    If Str.IndexOf("="c) > -1 Then

                        ' Everything after the first '=' is kept as it is, so
                        ' "IxbetixServerIP=abc=d" gives "abc=d".
                        _ServerIP = Str.Substring(Str.IndexOf("="c) + 1)
                    End If
                End If
            End If
        Catch ex As Exception

        End Try

    End Sub
End Class
