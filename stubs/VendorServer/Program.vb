' Stand-in for the software vendor's server: its v40 web service and the plain pages and
' downloads the Ixbetix programs fetch by fixed URL. Listens on 127.0.0.1 only.
'   mono VendorServer.exe [port (18040)] [data folder (Data beside the exe)]
Public Module Program

    Public Sub Main(ByVal args() As String)
        Dim port As Integer = If(args.Length > 0, CInt(args(0)), 18040)
        Dim data As String = If(args.Length > 1, args(1), Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Data"))
        Dim server As New Server(port, data)
        server.Start()
        Console.WriteLine("Vendor server stand-in on http://127.0.0.1:" & port & "/ (data in " & data & "); Ctrl+C to stop")
        Threading.Thread.Sleep(Threading.Timeout.Infinite)
    End Sub

End Module
