' Stand-in for the software vendor's server: a small HTTP/1.1 server on 127.0.0.1. It answers
' plain requests and proxy-style ones (GET http://host/path, sent when http_proxy points here) by
' their path alone: POSTs to *.asmx go to the v40 service, everything else is a file under Site/.
Imports System.Net
Imports System.Net.Sockets

Public Class Server

    Private ReadOnly listener As TcpListener
    Private ReadOnly site As String
    Public ReadOnly Service As V40Service

    Public Sub New(ByVal port As Integer, ByVal dataFolder As String)
        Dim home As String = Path.GetDirectoryName(GetType(Server).Assembly.Location)
        site = Path.Combine(home, "Site")
        Service = New V40Service(Path.Combine(home, "Files"), dataFolder)
        listener = New TcpListener(IPAddress.Loopback, port)
    End Sub

    Public Sub Start()
        listener.Start()
        Dim t As New Threading.Thread(AddressOf AcceptLoop)
        t.IsBackground = True
        t.Start()
    End Sub

    Public Sub [Stop]()
        listener.Stop()
    End Sub

    Private Sub AcceptLoop()
        Try
            Do
                Dim client As TcpClient = listener.AcceptTcpClient()
                Threading.ThreadPool.QueueUserWorkItem(AddressOf Serve, client)
            Loop
        Catch ex As SocketException
            ' Stopped.
        Catch ex As ObjectDisposedException
        End Try
    End Sub

    Private Sub Serve(ByVal state As Object)
        Using client As TcpClient = CType(state, TcpClient), stream As NetworkStream = client.GetStream()
            Try
                Dim requestLine() As String = ReadLine(stream).Split(" "c)
                Dim headers As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
                Do
                    Dim line As String = ReadLine(stream)
                    If line.Length = 0 Then Exit Do
                    Dim colon As Integer = line.IndexOf(":"c)
                    If colon > 0 Then headers(line.Substring(0, colon).Trim()) = line.Substring(colon + 1).Trim()
                Loop
                Dim body(-1) As Byte
                ' Only a body sized by Content-Length is read. A chunked request body, which a
                ' full HTTP/1.1 server would take, is left unread, and 100 Continue goes out for
                ' any Expect header, whatever its value.
                If headers.ContainsKey("Content-Length") Then
                    If headers.ContainsKey("Expect") Then Send(stream, "HTTP/1.1 100 Continue" & vbCrLf & vbCrLf)
                    ReDim body(CInt(headers("Content-Length")) - 1)
                    Dim got As Integer = 0
                    While got < body.Length
                        Dim n As Integer = stream.Read(body, got, body.Length - got)
                        If n = 0 Then Exit While
                        got += n
                    End While
                End If
                Dim target As String = requestLine(1)
                If target.StartsWith("http://", StringComparison.OrdinalIgnoreCase) Then target = New Uri(target).PathAndQuery
                Dim pathOnly As String = Uri.UnescapeDataString(target.Split("?"c)(0))

                If requestLine(0) = "POST" AndAlso pathOnly.EndsWith(".asmx", StringComparison.OrdinalIgnoreCase) Then
                    Dim answer As V40Service.Answer = Service.Handle(body)
                    Respond(stream, answer.Status, "text/xml; charset=utf-8", Encoding.UTF8.GetBytes(answer.Xml))
                ElseIf pathOnly.EndsWith("/Search.aspx", StringComparison.OrdinalIgnoreCase) Then
                    Respond(stream, "200 OK", "text/html; charset=utf-8", Encoding.UTF8.GetBytes(SearchPage(target)))
                Else
                    Dim file As String = FindFile(pathOnly)
                    If file Is Nothing Then
                        Respond(stream, "404 Not Found", "text/html", Encoding.UTF8.GetBytes("<html><body>Not found: " & WebUtility.HtmlEncode(pathOnly) & "</body></html>"))
                    Else
                        Respond(stream, "200 OK", If(file.EndsWith(".html"), "text/html; charset=utf-8", "application/octet-stream"), IO.File.ReadAllBytes(file))
                    End If
                End If
            Catch ex As Exception
                Console.Error.WriteLine(ex.Message)
            End Try
        End Using
    End Sub

    ' The support site's search page: the text searched for, and the exception mails stored so
    ' far whose subject or body hold it.
    Private Function SearchPage(ByVal target As String) As String
        Dim text As String = ""
        For Each pair As String In target.Substring(target.IndexOf("?"c) + 1).Split("&"c)
            If pair.StartsWith("text=") Then text = Uri.UnescapeDataString(pair.Substring(5).Replace("+", " "))
        Next
        Dim hits As New StringBuilder
        For Each subject As String In Service.FindMail(text)
            hits.Append("<li>").Append(WebUtility.HtmlEncode(subject)).Append("</li>")
        Next
        Return "<html><head><title>Support search</title></head><body><h1>Search: " & WebUtility.HtmlEncode(text) &
               "</h1><ul>" & hits.ToString() & "</ul></body></html>"
    End Function

    ' Site/ path of a request, ignoring case; a folder gives its index.html.
    Private Function FindFile(ByVal urlPath As String) As String
        Dim current As String = site
        For Each part As String In urlPath.Split(New Char() {"/"c}, StringSplitOptions.RemoveEmptyEntries)
            If part = ".." Then Return Nothing
            Dim match As String = Nothing
            If Directory.Exists(current) Then
                For Each entry As String In Directory.GetFileSystemEntries(current)
                    If String.Equals(Path.GetFileName(entry), part, StringComparison.OrdinalIgnoreCase) Then match = entry
                Next
            End If
            If match Is Nothing Then Return Nothing
            current = match
        Next
        If Directory.Exists(current) Then current = Path.Combine(current, "index.html")
        Return If(IO.File.Exists(current), current, Nothing)
    End Function

    Private Shared Function ReadLine(ByVal stream As Stream) As String
        Dim line As New StringBuilder
        Do
            Dim b As Integer = stream.ReadByte()
            If b < 0 OrElse b = 10 Then Exit Do
            If b <> 13 Then line.Append(ChrW(b))
        Loop
        Return line.ToString()
    End Function

    Private Shared Sub Send(ByVal stream As Stream, ByVal text As String)
        Dim bytes() As Byte = Encoding.ASCII.GetBytes(text)
        stream.Write(bytes, 0, bytes.Length)
    End Sub

    Private Shared Sub Respond(ByVal stream As Stream, ByVal status As String, ByVal contentType As String, ByVal body() As Byte)
        ' Every answer ends the connection, so each request needs a new one, unlike an HTTP/1.1
        ' server that keeps connections alive.
        Send(stream, "HTTP/1.1 " & status & vbCrLf & "Content-Type: " & contentType & vbCrLf &
             "Content-Length: " & body.Length & vbCrLf & "Connection: close" & vbCrLf & vbCrLf)
        stream.Write(body, 0, body.Length)
        stream.Flush()
    End Sub

End Class
