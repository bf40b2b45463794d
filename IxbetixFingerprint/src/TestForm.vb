''' <summary>
''' Test window that logs the reader's events to the console, keeps the latest scanned template in
''' the picture box's Tag, and checks that template against itself when the button is clicked.
''' </summary>
Public Class TestForm

    ''' <summary>
    ''' WithEvents lets the Handles clauses below bind to the reader's events, and the reader is
    ''' created along with the form.
    ''' </summary>
    Private WithEvents _FingerprintScanner As GrFingerprintScanner = New GrFingerprintScanner

    Private Declare Function GetDC Lib "user32" Alias "GetDC" (ByVal hwnd As Integer) As Integer
    Private Declare Function ReleaseDC Lib "user32" Alias "ReleaseDC" (ByVal hwnd As Integer, ByVal hdc As Integer) As Integer

    Private Sub TestForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        _FingerprintScanner.AcquireImages = True
        _FingerprintScanner.InitializeScanner()
    End Sub

    Private Sub _FingerprintScanner_ErrorOccurred(ByVal ex As Exception) Handles _FingerprintScanner.ErrorOccurred
        Console.Beep()
        ' ToString writes the exception's type, message and stack trace; the error is only
        ' reported and nothing is retried.
        Console.WriteLine(ex.ToString)
    End Sub

    Private Sub _FingerprintScanner_FingerDown() Handles _FingerprintScanner.FingerDown
        Console.WriteLine("_FingerprintScanner_FingerDown")
    End Sub

    Private Sub _FingerprintScanner_FingerScanned(ByVal Image As System.Drawing.Bitmap, ByVal Template As System.Array) Handles _FingerprintScanner.FingerScanned
        Console.WriteLine("_FingerprintScanner_FingerScanned")
        ' Tag keeps only the latest template, since each scan replaces it; before any scan it is
        ' Nothing, and Button1 passes that on as it is.
        PictureBox1.Tag = Template
        PictureBox1.Image = Image
    End Sub

    Private Sub _FingerprintScanner_FingerUp() Handles _FingerprintScanner.FingerUp
        Console.WriteLine("_FingerprintScanner_FingerUp")
    End Sub

    Private Sub _FingerprintScanner_ScannerPlugged(ByVal SensorID As String) Handles _FingerprintScanner.ScannerPlugged
        Console.WriteLine("_FingerprintScanner_ScannerPlugged")
    End Sub

    Private Sub _FingerprintScanner_ScannerUnplugged(ByVal SensorID As String) Handles _FingerprintScanner.ScannerUnplugged
        Console.WriteLine("_FingerprintScanner_ScannerUnplugged")
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

        ' The same template serves as both reference and probe, so the result compares one finger
        ' with itself; EndIdentify closes the session opened here.
        _FingerprintScanner.InitializeIdentify(PictureBox1.Tag)
        MessageBox.Show(_FingerprintScanner.Identify(PictureBox1.Tag).ToString)
        _FingerprintScanner.EndIdentify()

    End Sub
End Class
