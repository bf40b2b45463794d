' Drives the library's currency textbox, help download dialog and unhandled-exception handler in
' real shown forms, moving focus and pumping messages with Application.DoEvents. Modal dialogs are
' answered through WhileWatching, whose timer ticks while act's dialog loop pumps messages, so the
' watcher can find the dialog among the open forms and click or close it. Two tests change shared
' state and put it back in Finally: one moves the served Help.chm aside and back, and the other
' points Net.WebRequest.DefaultWebProxy at a local listener and then resets it.
Imports System.Globalization
Imports System.Windows.Forms
Imports Ixbetix.Common.Controls.Input
Imports Ixbetix.Common.ExceptionHandler
Imports Ixbetix.Common.Forms

' The library's controls and dialogs in a host form, under Xvfb; the fixed vendor URLs reach the
' stand-in through the fixture's proxy.
<Collection("VendorServer")>
Public Class FormsTests

    Private ReadOnly fixture As VendorServerFixture

    Public Sub New(ByVal fixture As VendorServerFixture)
        Me.fixture = fixture
        ' Expected texts such as $1,234.50 assume en-US formatting, which is set on the test
        ' thread whatever the machine's culture.
        Thread.CurrentThread.CurrentCulture = New CultureInfo("en-US")
    End Sub

    ' Runs act while watch is called on the UI thread every 100 ms with each open form.
    Private Shared Sub WhileWatching(ByVal watch As Action(Of Form), ByVal act As Action)
        ' A Windows Forms timer ticks on the UI thread only while messages are pumped, as inside
        ' the modal loop of a dialog that act opens. Disposing the timer at End Using stops the
        ' watching.
        Using t As New Timer With {.Interval = 100}
            AddHandler t.Tick, Sub()
                                   ' OpenForms is copied first because watch may close a form, and
                                   ' closing one while enumerating the live collection would
                                   ' throw.
                                   For Each f As Form In Application.OpenForms.Cast(Of Form)().ToArray()
                                       watch(f)
                                   Next
                               End Sub
            t.Start()
            act()
        End Using
    End Sub

    Private Shared Function HostWith(ByVal box As CurrencyTextbox, ByVal other As TextBox) As Form
        Dim host As New Form
        host.Controls.Add(box)
        host.Controls.Add(other)
        other.Top = 40
        host.Show()
        Application.DoEvents()
        Return host
    End Function

    Private Shared Sub Type(ByVal box As CurrencyTextbox, ByVal text As String, ByVal other As TextBox)
        box.Focus()
        box.Text = text
        ' Moving focus to the other box makes the currency box lose focus, which is when these
        ' tests expect it to format or report its input. DoEvents lets those focus messages run.
        other.Focus()
        Application.DoEvents()
    End Sub

    <Fact>
    Public Sub CurrencyTextboxFormatsAValidAmountOnLeaving()
        Dim box As New CurrencyTextbox, other As New TextBox
        Using host As Form = HostWith(box, other)
            Type(box, "1234.5", other)
            Assert.Equal("$1,234.50", box.Text)
            Assert.Equal(1234.5, box.DoubleValue)
            Assert.True(box.IsValid)
        End Using
        box.ErrorProvider.Dispose()
    End Sub

    <Fact>
    Public Sub CurrencyTextboxReportsBadAndNegativeInput()
        Dim box As New CurrencyTextbox, other As New TextBox
        Dim raised As New List(Of String)
        AddHandler box.InvalidInput, Sub() raised.Add("InvalidInput")
        AddHandler box.NegativeNotAllowed, Sub() raised.Add("NegativeNotAllowed")
        Using host As Form = HostWith(box, other)
            Type(box, "-5", other)
            Assert.Equal({"NegativeNotAllowed"}, raised)
            Assert.Equal("Negative values not allowed", box.ErrorProvider.GetError(box))
            Assert.Equal(0.0, box.DoubleValue)
            Type(box, "12x", other)
            ' The list holds exactly these two names in order, so leaving with 12x raises
            ' InvalidInput once and does not repeat the earlier NegativeNotAllowed.
            Assert.Equal({"NegativeNotAllowed", "InvalidInput"}, raised)
            Assert.Equal("Invalid Input", box.ErrorProvider.GetError(box))
            Assert.False(box.IsValid)
        End Using
        box.ErrorProvider.Dispose()
    End Sub

    ' Opens the download dialog from an active host form, as a program does, and disposes of it
    ' afterwards (Mono's finalizers of undisposed forms can fail and end the test run).
    Private Shared Function ShowDownload(ByVal local As String) As DialogResult
        ' The dialog comes back through the callback's ByRef argument, so the Finally can dispose
        ' of it once ShowDialogDownload returns, on OK and Cancel alike.
        Dim dialog As Control = Nothing
        Using host As New Form
            host.Show()
            host.Activate()
            Application.DoEvents()
            Try
                Return DownloadHelpFile.ShowDialogDownload(local, Sub(ByRef form As Control) dialog = form)
            Finally
                dialog.Dispose()
            End Try
        End Using
    End Function

    <Fact>
    Public Sub DownloadWritesTheServersHelpFile()
        Dim local As String = Path.Combine(fixture.DataFolder, "Help", "Help.chm")
        Directory.CreateDirectory(Path.GetDirectoryName(local))
        File.WriteAllBytes(local, New Byte(999) {}) 'an older, longer help file
        Assert.Equal(DialogResult.OK, ShowDownload(local))
        Dim served As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Site/Software/Releases/v4.0/Files/Documentation/Help.chm")
        ' The old file is 1000 bytes, so equal contents show the download replaced it whole; an
        ' overwrite in place would leave extra bytes after the served ones.
        Assert.Equal(File.ReadAllBytes(served), File.ReadAllBytes(local))
    End Sub

    ' Runs the download that is to fail: tells whether it ended in the error message, which is closed.
    Private Shared Function DownloadEndsInTheErrorMessage(ByVal local As String) As Boolean
        Dim message As Boolean = False
        WhileWatching(Sub(f)
                          If f.Text = "Error downloading file" Then message = True : f.Close()
                      End Sub,
                      Sub() Assert.Equal(DialogResult.Cancel, ShowDownload(local)))
        Return message
    End Function

    <Fact>
    Public Sub DownloadOfAFileMissingOnTheServerEndsInTheErrorMessage()
        Dim served As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Site/Software/Releases/v4.0/Files/Documentation/Help.chm")
        Dim local As String = Path.Combine(fixture.DataFolder, "Missing", "Help.chm")
        ' With the served file moved aside, the server's file lookup finds nothing and answers
        ' 404. The Finally puts the file back so the other download tests still get it.
        File.Move(served, served & ".away")
        Try
            Assert.True(DownloadEndsInTheErrorMessage(local))
        Finally
            File.Move(served & ".away", served)
        End Try
        Assert.False(File.Exists(local))
    End Sub

    <Fact>
    Public Sub DownloadCutOffByTheServerEndsInTheErrorMessageAndLeavesNoFile()
        Dim local As String = Path.Combine(fixture.DataFolder, "CutOff", "Help.chm")
        Dim cutter As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
        cutter.Start()
        Dim serve As Tasks.Task = Tasks.Task.Run(Sub()
                                         Using client As Net.Sockets.TcpClient = cutter.AcceptTcpClient()
                                             Dim stream As Net.Sockets.NetworkStream = client.GetStream()
                                             Dim reader As New StreamReader(stream)
                                             ' Reads the request's header lines up to the blank
                                             ' line. In Visual Basic a Nothing string equals an
                                             ' empty one, so the loop also ends if the client
                                             ' closes first.
                                             While reader.ReadLine() <> ""
                                             End While
                                             ' Chunk size 4e20 is hexadecimal for 20000 (4x4096 +
                                             ' 14x256 + 2x16). So one full chunk follows, and the
                                             ' connection then closes before the final zero-size
                                             ' chunk, leaving the response incomplete.
                                             Dim head() As Byte = Text.Encoding.ASCII.GetBytes("HTTP/1.1 200 OK" & vbCrLf & "Transfer-Encoding: chunked" & vbCrLf & vbCrLf & "4e20" & vbCrLf)
                                             stream.Write(head, 0, head.Length)
                                             stream.Write(New Byte(19999) {}, 0, 20000) 'a first chunk, and the connection ends
                                         End Using
                                     End Sub)
        Net.WebRequest.DefaultWebProxy = New Net.WebProxy("http://" & cutter.LocalEndpoint.ToString(), True)
        Try
            Assert.True(DownloadEndsInTheErrorMessage(local))
        Finally
            Net.WebRequest.DefaultWebProxy = New Net.WebProxy("http://127.0.0.1:18041", True)
            cutter.Stop()
        End Try
        ' If no request ever arrived, stopping the listener makes AcceptTcpClient throw, and Wait
        ' passes that on as a test failure.
        serve.Wait()
        Thread.Sleep(500) 'the download thread deletes the partial file after the message
        Assert.False(File.Exists(local))
    End Sub

    <Fact>
    Public Sub UnhandledExceptionReachesTheLogFileAndTheStoredMail()
        UnhandledExceptionManager.Install()
        ' The GUID makes the text unique to this run, so the log and the mail store, which can
        ' hold earlier entries, can be searched for it. Single then demands exactly one matching
        ' mail.
        Dim failure As String = "Test failure " & Guid.NewGuid().ToString("N")
        Dim host As New Form
        AddHandler host.Load, Sub() Throw New InvalidOperationException(failure)
        Dim dialogShown As Boolean = False
        WhileWatching(Sub(f)
                          ' The handler's form is answered with its OK button. Only after it has
                          ' appeared is the host closed, which ends ShowDialog and with it act.
                          If f.Name = "ExceptionHandlerForm" Then
                              dialogShown = True
                              CType(f.Controls.Find("btnOK", True)(0), Button).PerformClick()
                          ElseIf f Is host AndAlso dialogShown Then
                              host.Close()
                          End If
                      End Sub,
                      Sub() host.ShowDialog())
        host.Dispose()
        Assert.True(dialogShown)
        Assert.Contains(failure, File.ReadAllText(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "UnhandledExceptions.log")))
        Dim mail As String = Directory.GetFiles(Path.Combine(fixture.DataFolder, "Mail"), "*.txt").Single(Function(m) File.ReadAllText(m).Contains(failure))
        Assert.Contains("Subject: Unhandled exception: System.InvalidOperationException: " & failure, File.ReadAllText(mail))
        ' The vendor server stores a mail's image under the same name with .png, so the image sent
        ' with this mail lies beside it.
        Assert.True(File.Exists(Path.ChangeExtension(mail, ".png")))
    End Sub

End Class
