Imports System.Drawing
Imports System.Drawing.Imaging

''' <summary>
''' VB events can be raised only by the class that declares them, so derived scanners signal
''' through the protected On methods below.
''' </summary>
Public MustInherit Class IFingerprintScanner

    ''' <summary>
    ''' Protected so that derived classes can read the flags directly, as the image handler
    ''' does.
    ''' </summary>
    Protected _AcquireImages As Boolean = False
    Protected _ExtractTemplate As Boolean = False

    ''' <summary>
    ''' Must be set before InitializeScanner, which decides at that point whether to start
    ''' capture.
    ''' </summary>
    Public Property AcquireImages() As Boolean
        Get
            Return _AcquireImages
        End Get
        Set(ByVal value As Boolean)
            _AcquireImages = value
        End Set
    End Property

    Public Property ExtractTemplate() As Boolean
        Get
            Return _ExtractTemplate
        End Get
        Set(ByVal value As Boolean)
            _ExtractTemplate = value
        End Set
    End Property



    Public Event FingerDown()


    Public Event FingerUp()

    ''' <summary>
    ''' Image may be Nothing when the implementation does not produce bitmaps.
    ''' </summary>
    Public Event FingerScanned(ByVal Image As Bitmap, ByVal Template As Array)


    Public Event ScannerPlugged(ByVal SensorID As String)


    Public Event ScannerUnplugged(ByVal SensorID As String)


    ''' <summary>
    ''' Errors are delivered here instead of being thrown to the caller.
    ''' </summary>
    Public Event ErrorOccurred(ex As System.Exception)


    Protected Sub OnFingerDown()
        RaiseEvent FingerDown()
    End Sub

    Protected Sub OnFingerUp()
        RaiseEvent FingerUp()
    End Sub

    Protected Sub OnFingerScanned(ByVal Image As Bitmap, ByVal Template As Array)
        RaiseEvent FingerScanned(Image, Template)
    End Sub

    Protected Sub OnScannerPlugged(ByVal SensorID As String)
        RaiseEvent ScannerPlugged(SensorID)
    End Sub

    Protected Sub OnScannerUnplugged(ByVal SensorID As String)
        RaiseEvent ScannerUnplugged(SensorID)
    End Sub

    Protected Sub OnErrorOccurred(ex As System.Exception)
        RaiseEvent ErrorOccurred(ex)
    End Sub

    ''' <summary>
    ''' In the shown implementation, initialization and identification methods return 1 on
    ''' success and a negative library code on failure.
    ''' </summary>
    Public MustOverride Function InitializeScanner() As Integer

    Public MustOverride Function GetErrorDescription(errorCode As Integer) As String

    Public MustOverride Function InitializeIdentify(ByVal TemplateToIdentify As Array) As Integer

    Public MustOverride Function Identify(Template As Array) As Integer

    Public MustOverride Function EndIdentify() As Integer

End Class
