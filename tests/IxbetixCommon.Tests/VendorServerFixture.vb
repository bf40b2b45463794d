' Runs the vendor server stand-in on 127.0.0.1:18041 with a fresh data folder, for every test of
' the collection. As http_proxy does for a run, the default proxy sends the fixed vendor URLs
' (v40's default setting among them) to it; loopback addresses are reached directly.
<CollectionDefinition("VendorServer")>
Public Class VendorServerCollection
    Implements ICollectionFixture(Of VendorServerFixture)
End Class

Public Class VendorServerFixture
    Implements IDisposable

    Public Const Url As String = "http://127.0.0.1:18041/WebServices/v40.asmx"
    Public ReadOnly DataFolder As String = Path.Combine(Path.GetTempPath(), "IxbetixCommon.Tests." & Guid.NewGuid().ToString("N"))
    Private ReadOnly server As VendorServer.Server

    Public Sub New()
        server = New VendorServer.Server(18041, DataFolder)
        server.Start()
        Net.WebRequest.DefaultWebProxy = New Net.WebProxy("http://127.0.0.1:18041", True)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        server.Stop()
        Directory.Delete(DataFolder, True)
    End Sub
End Class
