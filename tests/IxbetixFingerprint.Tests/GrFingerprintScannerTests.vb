''' <summary>
''' GrFingerprintScanner on the reader's stand-in: each subfolder of Sensors (beside the tests) is a sensor,
''' and an image file moved into it is a finger placed on it.
''' </summary>
Public Class GrFingerprintScannerTests

    ''' <summary>
    ''' The scanner under test watches this folder beside the test binaries; it is deleted and
    ''' recreated empty by Start.
    ''' </summary>
    Private ReadOnly _Sensors As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Sensors")
    Private ReadOnly _Events As New List(Of Object)
    ''' <summary>Scanners started earlier go on watching the folder: only this one's events are recorded.</summary>
    Private _Scanner As GrFingerprintScanner

    ''' <summary>
    ''' _Scanner is set before any handler is attached, and Record drops events from every other
    ''' scanner. InitializeScanner is expected to return 1 for a successful start.
    ''' </summary>
    Private Function Start(ByVal acquireImages As Boolean) As GrFingerprintScanner
        If Directory.Exists(_Sensors) Then Directory.Delete(_Sensors, True)
        Dim scanner As New GrFingerprintScanner
        _Scanner = scanner
        _Events.Clear()
        scanner.AcquireImages = acquireImages
        scanner.ExtractTemplate = True
        ' Events are recorded as strings such as "plugged <id>", or as the raw objects: an (image,
        ' template) pair or an exception.
        AddHandler scanner.ScannerPlugged, Sub(id) Record(scanner, "plugged " & id)
        AddHandler scanner.ScannerUnplugged, Sub(id) Record(scanner, "unplugged " & id)
        AddHandler scanner.FingerDown, Sub() Record(scanner, "down")
        AddHandler scanner.FingerUp, Sub() Record(scanner, "up")
        AddHandler scanner.FingerScanned, Sub(image, template) Record(scanner, New Object() {image, template})
        AddHandler scanner.ErrorOccurred, Sub(ex) Record(scanner, ex)
        Assert.Equal(1, scanner.InitializeScanner())
        Return scanner
    End Function

    ''' <summary>
    ''' Events may come from the scanner's own threads, so both adding and copying are done under
    ''' the lock on _Events.
    ''' </summary>
    Private Sub Record(ByVal scanner As GrFingerprintScanner, ByVal item As Object)
        SyncLock _Events
            If scanner Is _Scanner Then _Events.Add(item)
        End SyncLock
    End Sub

    Private Function Recorded() As List(Of Object)
        SyncLock _Events
            Return New List(Of Object)(_Events)
        End SyncLock
    End Function

    ''' <summary>
    ''' This polls a copy of the events every 50 ms for up to 20 seconds and fails the test with "no
    ''' &lt;item&gt;" on timeout.
    ''' </summary>
    Private Sub WaitFor(ByVal item As String)
        Dim until As DateTime = DateTime.Now.AddSeconds(20)
        Do Until Recorded().Contains(item)
            Assert.True(DateTime.Now < until, "no " & item)
            Threading.Thread.Sleep(50)
        Loop
    End Sub

    Private Function Plug() As String
        ' A new Guid gives a sensor name that differs from any folder a scanner watched before.
        Dim sensor As String = "Reader" & Guid.NewGuid().ToString("N")
        Directory.CreateDirectory(Path.Combine(_Sensors, sensor))
        WaitFor("plugged " & sensor)
        Return sensor
    End Function

    ''' <summary>Places a finger of the kind "rings" or "lines", or a "blank" image, and waits for FingerUp.</summary>
    Private Sub Place(ByVal sensor As String, ByVal kind As String)
        ' Clearing first means that after WaitFor("up") the list holds only this placement's
        ' events.
        SyncLock _Events
            _Events.Clear()
        End SyncLock
        Using image As New Bitmap(240, 320)
            For y As Integer = 0 To image.Height - 1
                For x As Integer = 0 To image.Width - 1
                    ' "rings" are concentric circles centred at (110, 170), with a radius step of
                    ' 2π·2.2, about 13.8 pixels, per dark-light cycle. "lines" are diagonal
                    ' stripes from x + 0.6·y.
                    Dim phase As Double = If(kind = "rings", Math.Sqrt((x - 110) ^ 2 + (y - 170) ^ 2) / 2.2, (x + y * 0.6) / 2.5)
                    ' 127 + 127·sin gives greys from 0 to 254; "blank" is all 255, with no pattern
                    ' at all.
                    Dim grey As Integer = If(kind = "blank", 255, CInt(127 + 127 * Math.Sin(phase)))
                    image.SetPixel(x, y, Color.FromArgb(grey, grey, grey))
                Next
            Next
            Dim file As String = Path.Combine(_Sensors, sensor, Guid.NewGuid().ToString("N"))
            ' The image is written under .tmp and then renamed, so a .png file appears only once
            ' it is fully written.
            image.Save(file & ".tmp", Imaging.ImageFormat.Png)
            IO.File.Move(file & ".tmp", file & ".png")
        End Using
        WaitFor("up")
    End Sub

    Private Function Scanned() As Object()
        ' This returns the first (image, template) pair, or Nothing when no scan was reported.
        Return Recorded().Find(Function(item) TypeOf item Is Object())
    End Function

    <Fact>
    Public Sub PluggingAndUnpluggingTheSensorIsReportedExceptForTheFileSensor()
        Dim scanner As GrFingerprintScanner = Start(True)
        ' A folder named "file" is created and later removed, yet the expected list at the end
        ' holds only the other sensor's two events.
        Directory.CreateDirectory(Path.Combine(_Sensors, "file"))
        ' The one-second pauses give a plug or unplug event for "file" time to arrive if one were
        ' raised.
        Threading.Thread.Sleep(1000)
        Dim sensor As String = Plug()
        Directory.Delete(Path.Combine(_Sensors, sensor))
        WaitFor("unplugged " & sensor)
        Directory.Delete(Path.Combine(_Sensors, "file"))
        Threading.Thread.Sleep(1000)
        Assert.Equal(New Object() {"plugged " & sensor, "unplugged " & sensor}, Recorded().ToArray())
    End Sub

    <Fact>
    Public Sub PlacedFingerGivesDownScannedAndUpWithImageOnlyWhenAcquiringImages()
        Dim scanner As GrFingerprintScanner = Start(True)
        Place(Plug(), "rings")
        Assert.Equal("down", Recorded()(0))
        ' Index 1, between down and up, is the FingerScanned pair that Scanned reads.
        Assert.Equal("up", Recorded()(2))
        Dim image As Bitmap = Scanned()(0), template As Array = Scanned()(1)
        Assert.Equal(New Size(240, 320), image.Size)
        ' The top 30 rows are painted white, the rest is the finger.
        Assert.Equal(Color.White.ToArgb(), image.GetPixel(110, 29).ToArgb())
        Assert.NotEqual(Color.White.ToArgb(), image.GetPixel(110, 30).ToArgb())
        Assert.InRange(template.Length, 3, 9999)

        ' A new scanner without AcquireImages scans the same rings image, so the template must
        ' equal the first one while the image is Nothing.
        scanner = Start(False)
        Place(Plug(), "rings")
        Assert.Null(Scanned()(0))
        Assert.Equal(template, Scanned()(1))
    End Sub

    <Fact>
    Public Sub IdentifyScoresTheSameFingerAndGivesZeroForAnother()
        Dim scanner As GrFingerprintScanner = Start(False)
        Dim sensor As String = Plug()
        Place(sensor, "rings")
        Dim finger As Array = Scanned()(1)
        Place(sensor, "lines")
        Dim other As Array = Scanned()(1)
        ' The reference is the rings template. It scores 100 against itself, and the lines
        ' template scores 0.
        Assert.Equal(1, scanner.InitializeIdentify(finger))
        Assert.Equal(100, scanner.Identify(finger))
        Assert.Equal(0, scanner.Identify(other))
    End Sub

    <Fact>
    Public Sub BlankImageAndIdentifyWithoutReferenceReportTheLibraryError()
        Dim scanner As GrFingerprintScanner = Start(False)
        Place(Plug(), "blank")
        ' A blank image gives no FingerScanned event, only one ErrorOccurred whose message ends
        ' with the library's text for -108.
        Assert.Null(Scanned())
        Dim errors As List(Of Object) = Recorded().FindAll(Function(item) TypeOf item Is Exception)
        Assert.EndsWith(scanner.GetErrorDescription(-108), Assert.Single(errors).Message)

        scanner = Start(False)
        ' Identify without InitializeIdentify returns -107 and also raises exactly one error
        ' event.
        Assert.Equal(-107, scanner.Identify(New Byte() {}))
        Assert.EndsWith(scanner.GetErrorDescription(-107), CType(Assert.Single(Recorded()), Exception).Message)
    End Sub

End Class
