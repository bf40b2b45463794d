Imports System.Drawing
Imports GrFingerXLib
''' <summary>
''' Wraps the GrFingerX control as an IFingerprintScanner, turning its callbacks into the base
''' class events. InitializeScanner must run first. It starts the library and, when image
''' acquisition or template extraction is enabled, also starts the capture layer. Plugging a
''' sensor starts capture on it. Each acquired image is optionally rendered to a bitmap, then
''' always run through template extraction, and is delivered with the trimmed template through
''' FingerScanned. Identification takes two steps: InitializeIdentify prepares a reference
''' template, and then Identify compares candidate templates against it. Library failures are
''' raised through ErrorOccurred with text from GetErrorDescription and are also returned as
''' negative codes.
''' </summary>
Public Class GrFingerprintScanner
    Inherits IFingerprintScanner

    ''' <summary>
    ''' Declared WithEvents so that the Handles clauses below attach to the control's
    ''' FingerDown, FingerUp, ImageAcquired, SensorPlug and SensorUnplug events.
    ''' </summary>
    Private WithEvents _FingerprintScanner As GrFingerXCtrl = New GrFingerXCtrl()
    ''' <summary>
    ''' Becomes True only after Initialize succeeds; InitializeIdentify reads it to decide
    ''' whether to initialize lazily.
    ''' </summary>
    Private _IsInitialized As Boolean = False
    ''' <summary>
    ''' User32.dll GetDC()-method
    ''' </summary>
    Private Declare Function GetDC Lib "user32" (ByVal hwnd As Integer) As Integer
    ''' <summary>
    ''' GetDC and ReleaseDC are used as a pair in the image handler so that the screen device
    ''' context is handed back right after rendering.
    ''' </summary>
    Private Declare Function ReleaseDC Lib "user32" (ByVal hwnd As Integer, ByVal hdc As Integer) As Integer

    ''' <summary>
    ''' Initialize the GrLibrary
    ''' </summary>
    Public Overrides Function InitializeScanner() As Integer
        Try
            Dim Ret As Integer = _FingerprintScanner.Initialize()
            ' A negative code means the library did not start, so capture is not initialized
            ' and _IsInitialized stays False.
            If Ret < 0 Then
                OnErrorOccurred(New Exception(Me.GetErrorDescription(Ret)))
                Return Ret
            End If

            ' Capture is started only if AcquireImages or ExtractTemplate is True at this
            ' moment, so those flags must be set before this call.
            If AcquireImages = True Or ExtractTemplate = True Then
                _FingerprintScanner.CapInitialize()
            End If

            _IsInitialized = True

            Return 1
        Catch ex As Exception
            ' Exceptions are reported through the event instead of being thrown, and the
            ' caller gets -1.
            OnErrorOccurred(New Exception("InitializeScanner: " & ex.Message, ex))
            Return -1
        End Try


    End Function

    Private Sub _FingerprintScanner_FingerDown(ByVal idSensor As String) Handles _FingerprintScanner.FingerDown
        OnFingerDown()

    End Sub

    Private Sub _FingerprintScanner_FingerUp(ByVal idSensor As String) Handles _FingerprintScanner.FingerUp
        OnFingerUp()
    End Sub

    Private Sub _FingerprintScanner_ImageAcquired(ByVal idSensor As String, ByVal width As Integer, ByVal height As Integer,
               ByRef rawImage As Object, ByVal res As Integer) Handles _FingerprintScanner.ImageAcquired
        Try

            'Objects creation
            Dim ImageBmp As Bitmap = Nothing
            If Me._AcquireImages = True Then
                ' GetDC(0) returns the screen's device context, which CapRawImageToHandle
                ' needs in order to render the raw image into a picture object.
                Dim hdc As Integer = GetDC(0)
                Dim picture As stdole.IPictureDisp = Nothing
                _FingerprintScanner.CapRawImageToHandle(rawImage, width, height, hdc, picture)
                ReleaseDC(0, hdc)
                Dim hImage As System.IntPtr = New System.IntPtr(picture.Handle)
                Dim image As System.Drawing.Bitmap = System.Drawing.Image.FromHbitmap(hImage)
                ' Cloning into a 32bpp premultiplied ARGB bitmap gives an independent image
                ' with a pixel format that Graphics.FromImage can draw on.
                ImageBmp = image.Clone(New Rectangle(0, 0, image.Width, image.Height), System.Drawing.Imaging.PixelFormat.Format32bppPArgb)
                image.Dispose()
                Dim graph As Graphics = Graphics.FromImage(ImageBmp)
                ' Paints a white band over the top 30 pixel rows of the copy.
                graph.FillRectangle(Brushes.White, New Rectangle(0, 0, ImageBmp.Width, 30))
                graph.Dispose()
            End If
            ' Extraction writes into a fixed 10000-byte buffer, and templateSize starts as
            ' that capacity.
            Dim Template As Array = Array.CreateInstance(GetType(Byte), 10000)
            Dim templateSize As Integer = Template.Length
            ' Extraction runs on every acquired image, whether or not a bitmap was made.
            Dim Ret As Integer = _FingerprintScanner.Extract(rawImage, width, height, res, Template, templateSize, 0)
            ' On failure no FingerScanned event is raised; the error is reported and a beep is
            ' sounded.
            If Ret < 0 Then
                OnErrorOccurred(New Exception("_FingerprintScanner_ImageAcquired: " & Me.GetErrorDescription(Ret)))
                Console.Beep()
                Exit Sub
            End If
            ' The template is trimmed to the length held in templateSize after Extract; for
            ' example, a reported 612 gives a 612-byte array copied from the start of the
            ' buffer.
            Dim DefinitiveTemplate As Array = Array.CreateInstance(GetType(Byte), templateSize)
            Array.Copy(Template, DefinitiveTemplate, templateSize)

            ' ImageBmp is Nothing when AcquireImages is False.
            OnFingerScanned(ImageBmp, DefinitiveTemplate)
            Debug.WriteLine(DefinitiveTemplate.Length.ToString)
        Catch ex As Exception
            OnErrorOccurred(New Exception("_FingerprintScanner_ImageAcquired:" & ex.Message, ex))
        End Try

    End Sub
    Private Sub _FingerprintScanner_SensorPlug(ByVal idSensor As String) Handles _FingerprintScanner.SensorPlug
        ' A sensor whose id is "file", in any letter case, is ignored: no capture is started
        ' and no event is raised.
        If (idSensor.ToLower <> "file") Then
            _FingerprintScanner.CapStartCapture(idSensor)
            OnScannerPlugged(idSensor)
        End If
    End Sub

    Private Sub _FingerprintScanner_SensorUnplug(ByVal idSensor As String) Handles _FingerprintScanner.SensorUnplug
        If (idSensor.ToLower <> "file") Then
            _FingerprintScanner.CapStopCapture(idSensor)
            OnScannerUnplugged(idSensor)
        End If
    End Sub

    ''' <summary>
    ''' Maps known negative library codes to messages that end with the code; any other value
    ''' falls through, for example -300 gives "Error:-300".
    ''' </summary>
    Public Overrides Function GetErrorDescription(ByVal errorCode As Integer) As String

        Select Case errorCode

            Case -1
                Return "Fail to Initialize GrFingerX. (Error:" & errorCode & ")"

            Case -2
                Return "The GrFingerX Library is not initialized. (Error:" & errorCode & ")"

            Case -3
                Return "License not found. See manual for troubleshooting. (Error:" & errorCode & ")"

            Case -4
                Return "The license is not valid. See manual for troubleshooting. (Error:" & errorCode & ")"

            Case -5
                Return "The parameter have a null value. (Error:" & errorCode & ")"

            Case -6
                Return "Fail to create a GDI object. (Error:" & errorCode & ")"

            Case -7
                Return "Fail to create a context. Cannot allocate memory. (Error:" & errorCode & ")"

            Case -8
                Return "One or more parameters are out of bound. (Error:" & errorCode & ")"

            Case -107
                Return "This function cannot be called at this time. (Error:" & errorCode & ")"

            Case -108
                Return "Template Extraction failed. (Error:" & errorCode & ")"

            Case -109
                Return "Image is too larger or too short.  (Error:" & errorCode & ")"

            Case -110
                Return "Image have too low or too high resolution. (Error:" & errorCode & ")"

            Case -111
                Return "The Context could not be created. (Error:" & errorCode & ")"

            Case -112
                Return "The Context does not exist. (Error:" & errorCode & ")"

            Case -201
                Return "Error while connection to sensor. (Error:" & errorCode & ")"

            Case -202
                Return "Error while capturing from sensor. (Error:" & errorCode & ")"

            Case -203
                Return "Error while stop capturing from sensor. (Error:" & errorCode & ")"

            Case -204
                Return "The idSensor is invalid. (Error:" & errorCode & ")"

            Case -205
                Return "The sensor is not capturing. (Error:" & errorCode & ")"

            Case -206
                Return "The File have a unknown extension. (Error:" & errorCode & ")"

            Case -207
                Return "The filename is invalid. (Error:" & errorCode & ")"

            Case -208
                Return "The file type is invalid. (Error:" & errorCode & ")"

            Case -209
                Return "The sensor raise an error. (Error:" & errorCode & ")"
        End Select

        Return "Error:" & errorCode
    End Function

    ''' <summary>
    ''' Initializes the library first if that has not happened, then registers the reference
    ''' template that later Identify calls compare against.
    ''' </summary>
    Public Overrides Function InitializeIdentify(ByVal TemplateToIdentify As Array) As Integer
        If Me._IsInitialized = False Then Me.InitializeScanner()

        Dim ret As Integer = _FingerprintScanner.IdentifyPrepare(TemplateToIdentify, 0)
        If (ret < 0) Then
            OnErrorOccurred(New Exception("InitializeIdentify: " & Me.GetErrorDescription(ret)))
            Return ret
        End If
        Return 1
    End Function

    ''' <summary>
    ''' Returns the library's matched value when the result is 1, returns 0 when there is no
    ''' match, and returns the negative code after raising ErrorOccurred.
    ''' </summary>
    Public Overrides Function Identify(Template As Array) As Integer
        Dim ret As Integer, matched As Integer
        ret = _FingerprintScanner.Identify(Template, matched, 0)
        Select Case ret
            Case 1
                Return matched
            Case 0
                Return 0
            Case Else
                OnErrorOccurred(New Exception("Identify:  " & Me.GetErrorDescription(ret)))
                Return ret
        End Select
    End Function

    Public Overrides Function EndIdentify() As Integer
        Return 1
    End Function
End Class
