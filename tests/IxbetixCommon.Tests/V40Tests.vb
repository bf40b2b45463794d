Imports System.ComponentModel
Imports System.Web.Services.Protocols
Imports Ixbetix.Common.Release40

' The v40 client with its URL pointed at the vendor server stand-in.
<Collection("VendorServer")>
Public Class V40Tests

    ''' <summary>
    ''' One fixture instance is shared by every test in the collection, so its DataFolder holds what
    ''' all the tests sent.
    ''' </summary>
    Private ReadOnly fixture As VendorServerFixture

    Public Sub New(ByVal fixture As VendorServerFixture)
        Me.fixture = fixture
    End Sub

    ''' <summary>
    ''' Registers a user with fixed details where only the e-mail varies; a second call with the
    ''' same address gets a SOAP fault.
    ''' </summary>
    Private Shared Function Register(ByVal service As v40, ByVal email As String) As String
        Return service.CreateNewUser2("", email, "secret", "Cafe", "Ann", "1 Main St", "Town", "1234", "", "555", "US", 3, "00-11-22-33-44-55", "test", 1)
    End Function

    ''' <summary>
    ''' start receives a callback to hook into the Completed event. The event's args are stored
    ''' before the event is set, so they are in place when WaitOne returns; 30 seconds without the
    ''' event fails the test.
    ''' </summary>
    Private Shared Function WaitFor(Of T As AsyncCompletedEventArgs)(ByVal start As Action(Of Action(Of T))) As T
        Dim result As T = Nothing
        Dim done As New ManualResetEvent(False)
        start(Sub(e)
                  result = e
                  done.Set()
              End Sub)
        Assert.True(done.WaitOne(30000), "Completed event not raised")
        Return result
    End Function

    <Fact>
    Public Sub BlockingCallsReturnTheServiceAnswerForWhatWasSent()
        ' The Url must be set, or the client would use its default setting, which the fixture's
        ' proxy redirects instead.
        Dim service As New v40 With {.Url = VendorServerFixture.Url}
        ' A new Guid per run gives an address that no earlier registration used.
        Dim email As String = "cafe" & Guid.NewGuid().ToString("N") & "@example.org"
        ' The lost-password mail is refused before registration and sent after it, so the same
        ' call answers both ways.
        Assert.False(service.SendEmailWithLostPassword("", email))
        Assert.False(String.IsNullOrEmpty(Register(service, email)))
        Assert.True(service.SendEmailWithLostPassword("", email))

        ' Only the first table of the returned DataSet holds the application's row.
        Dim details As System.Data.DataTable = service.ApplicationDetails("", "notepad").Tables(0)
        Assert.Equal("notepad.exe", details.Rows.Cast(Of System.Data.DataRow)().Single()("Executable"))
        Assert.Equal({"Danish.xml", "English.xml", "German.xml"}, service.GetLanguageFilesList())

        ' One-way: the call returns and the service has recorded what was sent.
        service.RegisterUse("Cafe", email, "secret", 5, "10.0.0.1", "4.0.2", New Date(2026, 1, 2), 60, 3, 40, "English", "Server")
        Assert.Contains(email, File.ReadAllText(Path.Combine(fixture.DataFolder, "RegisterUse.log")))
    End Sub

    <Fact>
    Public Sub AsyncCallRaisesCompletedWithTheResult()
        Dim service As New v40 With {.Url = VendorServerFixture.Url}
        Dim e As ApplicationSearchCompletedEventArgs = WaitFor(Of ApplicationSearchCompletedEventArgs)(
            Sub(done)
                ' The handler is added before the Async call starts so that the event cannot fire
                ' unobserved.
                AddHandler service.ApplicationSearchCompleted, Sub(s, args) done(args)
                service.ApplicationSearchAsync("", "game", "state")
            End Sub)
        Assert.Null(e.Error)
        ' The third argument comes back unchanged as UserState.
        Assert.Equal("state", e.UserState)
        ' The search result is one string with the names separated by line feeds.
        Assert.Equal({"Solitaire", "Minesweeper"}, e.Result.Split(ControlChars.Lf))
    End Sub

    <Fact>
    Public Sub LicenceCheckIsRefused()
        Dim service As New v40 With {.Url = VendorServerFixture.Url}
        Dim email As String = "lic" & Guid.NewGuid().ToString("N") & "@example.org"
        Register(service, email)
        ' key is passed by reference, starts as a non-empty array and is expected to come back as
        ' Nothing.
        Dim key() As Byte = {1, 2, 3}
        Assert.Equal(False, service.Authorize_v40("", email, "secret", "00-11-22-33-44-55", "ANY-KEY", key))
        Assert.Null(key)
    End Sub

    <Fact>
    Public Sub FaultsAndUnreachableServiceReachTheCaller()
        Dim service As New v40 With {.Url = VendorServerFixture.Url}
        Dim email As String = "dup" & Guid.NewGuid().ToString("N") & "@example.org"
        Register(service, email)
        ' Register was already called with this address above, so this second call is the
        ' duplicate.
        Dim fault = Assert.Throws(Of SoapException)(Sub() Register(service, email))
        Assert.Contains("already registered", fault.Message)

        Dim e As CreateNewUser2CompletedEventArgs = WaitFor(Of CreateNewUser2CompletedEventArgs)(
            Sub(done)
                AddHandler service.CreateNewUser2Completed, Sub(s, args) done(args)
                ' The async form of the same duplicate registration reports the fault in Error
                ' instead of throwing it.
                service.CreateNewUser2Async("", email, "x", "", "", "", "", "", "", "", "", 1, "", "", 1)
            End Sub)
        Assert.IsType(Of SoapException)(e.Error)
        ' Reading Result when Error is set throws a TargetInvocationException that wraps the
        ' error.
        Assert.Throws(Of Reflection.TargetInvocationException)(Function() e.Result)

        Dim offline As New v40
        offline.Url = "http://127.0.0.1:18042/WebServices/v40.asmx"
        Assert.Throws(Of Net.WebException)(Sub() offline.GetUpdateInformation())
        Dim e2 As GetUpdateInformationCompletedEventArgs = WaitFor(Of GetUpdateInformationCompletedEventArgs)(
            Sub(done)
                AddHandler offline.GetUpdateInformationCompleted, Sub(s, args) done(args)
                offline.GetUpdateInformationAsync()
            End Sub)
        Assert.IsType(Of Net.WebException)(e2.Error)
    End Sub

End Class
