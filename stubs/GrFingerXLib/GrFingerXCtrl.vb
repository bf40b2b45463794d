' Stand-in for GrFingerXLib.GrFingerXCtrl, the fingerprint reader's library, whose device can't be had here.
' Its sensors are folders: each subfolder of the folder named by the appSettings key "GrFingerXLib.SensorFolder"
' (default "Sensors" beside the program) is a sensor named after it, plugged while the subfolder is there.
' An image file put into a capturing sensor's folder is a finger placed on it: FingerDown, ImageAcquired with
' the image's raw grey bytes, then FingerUp. A template is the map of the ridges' directions in 16x16 blocks,
' computed from the raw image; Identify compares two such maps.
Imports System.Configuration
Imports System.Drawing.Imaging
Imports System.Runtime.InteropServices
Imports System.Threading

Namespace GrFingerXLib

    Public Class GrFingerXCtrl

        Public Event FingerDown(ByVal idSensor As String)
        Public Event FingerUp(ByVal idSensor As String)
        Public Event ImageAcquired(ByVal idSensor As String, ByVal width As Integer, ByVal height As Integer, ByRef rawImage As Object, ByVal res As Integer)
        Public Event SensorPlug(ByVal idSensor As String)
        Public Event SensorUnplug(ByVal idSensor As String)

        ' Return codes, as the callers' GetErrorDescription reads them
        Private Const Ok As Integer = 0
        Private Const Match As Integer = 1
        Private Const NoMatch As Integer = 0
        Private Const NotInitialized As Integer = -2
        Private Const NullParameter As Integer = -5
        Private Const CannotCallNow As Integer = -107
        Private Const ExtractionFailed As Integer = -108
        Private Const BadImageSize As Integer = -109

        Private Const BlockSize As Integer = 16
        Private Const Directions As Integer = 16
        Private Const Background As Byte = 255
        Private Const MinVariance As Double = 100
        Private Const MaxShift As Integer = 3
        Private Const MatchScore As Integer = 80
        Private Const PollInterval As Integer = 200
        Private Shared ReadOnly ImageExtensions As String() = {".bmp", ".png", ".jpg", ".jpeg", ".gif", ".tif", ".tiff"}

        ''' <summary>Events are raised on the creating thread when it has a context (a form's), else on the polling thread.</summary>
        Private ReadOnly _Context As SynchronizationContext = SynchronizationContext.Current
        Private _Initialized As Boolean
        Private _Folder As String
        Private _Timer As Timer
        Private ReadOnly _Sensors As New List(Of String)
        Private ReadOnly _Capturing As New List(Of String)
        Private ReadOnly _Placed As New Dictionary(Of String, DateTime)
        Private _Reference As Byte()

        Public Function Initialize() As Integer
            _Initialized = True
            Return Ok
        End Function

        ''' <summary>Starts watching the sensor folder; sensors already there are plugged at once.</summary>
        Public Function CapInitialize() As Integer
            If Not _Initialized Then Return NotInitialized
            If _Timer Is Nothing Then
                _Folder = ConfigurationManager.AppSettings("GrFingerXLib.SensorFolder")
                If String.IsNullOrEmpty(_Folder) Then _Folder = "Sensors"
                _Folder = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, _Folder)
                _Timer = New Timer(AddressOf Poll, Nothing, Timeout.Infinite, Timeout.Infinite)
                _Timer.Change(0, Timeout.Infinite)
            End If
            Return Ok
        End Function

        Public Function CapStartCapture(ByVal idSensor As String) As Integer
            SyncLock _Capturing
                If Not _Capturing.Contains(idSensor) Then _Capturing.Add(idSensor)
            End SyncLock
            Return Ok
        End Function

        Public Function CapStopCapture(ByVal idSensor As String) As Integer
            SyncLock _Capturing
                _Capturing.Remove(idSensor)
            End SyncLock
            Return Ok
        End Function

        Private Sub Poll(ByVal state As Object)
            Try
                Dim present As New List(Of String)
                If Directory.Exists(_Folder) Then
                    For Each folder As String In Directory.GetDirectories(_Folder)
                        present.Add(Path.GetFileName(folder))
                    Next
                End If
                For Each id As String In present
                    If Not _Sensors.Contains(id) Then
                        _Sensors.Add(id)
                        Raise(Sub() RaiseEvent SensorPlug(id))
                    End If
                Next
                For Each id As String In _Sensors.ToArray()
                    If Not present.Contains(id) Then
                        _Sensors.Remove(id)
                        Raise(Sub() RaiseEvent SensorUnplug(id))
                    End If
                Next
                For Each file As String In New List(Of String)(_Placed.Keys)
                    If Not IO.File.Exists(file) Then _Placed.Remove(file)
                Next
                For Each id As String In _Sensors.ToArray()
                    Dim capturing As Boolean
                    SyncLock _Capturing
                        capturing = _Capturing.Contains(id)
                    End SyncLock
                    If capturing Then ReadFingers(id, Path.Combine(_Folder, id))
                Next
            Catch ex As Exception
                ' A folder that goes away while being read is seen again on the next round.
            Finally
                _Timer.Change(PollInterval, Timeout.Infinite)
            End Try
        End Sub

        ''' <summary>Each image file not read yet in its present state is a finger placed and lifted.</summary>
        Private Sub ReadFingers(ByVal idSensor As String, ByVal folder As String)
            For Each file As String In Directory.GetFiles(folder)
                If Array.IndexOf(ImageExtensions, Path.GetExtension(file).ToLowerInvariant()) < 0 Then Continue For
                Dim written As DateTime = IO.File.GetLastWriteTimeUtc(file), seen As DateTime
                If _Placed.TryGetValue(file, seen) AndAlso seen = written Then Continue For
                ' A file written this instant may still be being copied.
                If DateTime.UtcNow - written < TimeSpan.FromMilliseconds(PollInterval) Then Continue For
                _Placed(file) = written
                Dim raw As Object, width, height, res As Integer
                Try
                    Using image As New Bitmap(New MemoryStream(IO.File.ReadAllBytes(file)))
                        width = image.Width
                        height = image.Height
                        res = CInt(image.HorizontalResolution)
                        raw = GreyBytes(image)
                    End Using
                Catch ex As Exception
                    Continue For ' not an image
                End Try
                Raise(Sub() RaiseEvent FingerDown(idSensor))
                Raise(Sub() RaiseEvent ImageAcquired(idSensor, width, height, raw, res))
                Raise(Sub() RaiseEvent FingerUp(idSensor))
            Next
        End Sub

        Private Sub Raise(ByVal handler As Action)
            If _Context Is Nothing Then
                handler()
            Else
                _Context.Send(Sub(state) handler(), Nothing)
            End If
        End Sub

        ''' <summary>The image as one grey byte a pixel (0 black, 255 white), row after row.</summary>
        Private Shared Function GreyBytes(ByVal image As Bitmap) As Byte()
            Dim width As Integer = image.Width, height As Integer = image.Height
            Dim raw(width * height - 1) As Byte
            Using argb As New Bitmap(width, height, PixelFormat.Format32bppArgb)
                Using graph As Graphics = Graphics.FromImage(argb)
                    graph.Clear(Color.White)
                    graph.DrawImage(image, 0, 0, width, height)
                End Using
                Dim data As BitmapData = argb.LockBits(New Rectangle(0, 0, width, height), ImageLockMode.ReadOnly, PixelFormat.Format32bppArgb)
                Dim pixels(data.Stride * height - 1) As Byte
                Marshal.Copy(data.Scan0, pixels, 0, pixels.Length)
                For y As Integer = 0 To height - 1
                    For x As Integer = 0 To width - 1
                        Dim i As Integer = y * data.Stride + x * 4
                        raw(y * width + x) = CByte((29 * CInt(pixels(i)) + 150 * CInt(pixels(i + 1)) + 77 * CInt(pixels(i + 2))) >> 8)
                    Next
                Next
                argb.UnlockBits(data)
            End Using
            Return raw
        End Function

        ''' <summary>Renders a raw grey image into a picture.</summary>
        Public Function CapRawImageToHandle(ByRef rawImage As Object, ByVal width As Integer, ByVal height As Integer, ByVal hdc As Integer, ByRef handle As stdole.IPictureDisp) As Integer
            Dim raw As Byte() = TryCast(rawImage, Byte())
            If raw Is Nothing Then Return NullParameter
            If width <= 0 OrElse height <= 0 OrElse raw.Length < width * height Then Return BadImageSize
            Using image As New Bitmap(width, height, PixelFormat.Format32bppArgb)
                Dim data As BitmapData = image.LockBits(New Rectangle(0, 0, width, height), ImageLockMode.WriteOnly, PixelFormat.Format32bppArgb)
                Dim pixels(data.Stride * height - 1) As Byte
                For y As Integer = 0 To height - 1
                    For x As Integer = 0 To width - 1
                        Dim i As Integer = y * data.Stride + x * 4
                        Dim grey As Byte = raw(y * width + x)
                        pixels(i) = grey
                        pixels(i + 1) = grey
                        pixels(i + 2) = grey
                        pixels(i + 3) = 255
                    Next
                Next
                Marshal.Copy(pixels, 0, data.Scan0, pixels.Length)
                image.UnlockBits(data)
                handle = New stdole.StdPicture(image)
            End Using
            Return Ok
        End Function

        ''' <summary>
        ''' Writes the template into tpt and its length into tptSize: the block columns and rows, then each
        ''' block's ridge direction (0 to 15), or 255 where the block is blank. A blank image fails.
        ''' </summary>
        Public Function Extract(ByRef rawImage As Object, ByVal width As Integer, ByVal height As Integer, ByVal res As Integer, ByRef tpt As Object, ByRef tptSize As Integer, ByVal context As Integer) As Integer
            If Not _Initialized Then Return NotInitialized
            Dim raw As Byte() = TryCast(rawImage, Byte()), buffer As Byte() = TryCast(tpt, Byte())
            If raw Is Nothing OrElse buffer Is Nothing Then Return NullParameter
            Dim cols As Integer = width \ BlockSize, rows As Integer = height \ BlockSize
            If cols < 2 OrElse rows < 2 OrElse cols > 254 OrElse rows > 254 OrElse raw.Length < width * height OrElse
               2 + cols * rows > Math.Min(tptSize, buffer.Length) Then Return BadImageSize
            Dim found As Boolean = False
            buffer(0) = CByte(cols)
            buffer(1) = CByte(rows)
            For row As Integer = 0 To rows - 1
                For col As Integer = 0 To cols - 1
                    Dim direction As Byte = BlockDirection(raw, width, col * BlockSize, row * BlockSize)
                    buffer(2 + row * cols + col) = direction
                    If direction <> Background Then found = True
                Next
            Next
            If Not found Then Return ExtractionFailed
            tptSize = 2 + cols * rows
            Return Ok
        End Function

        ''' <summary>The block's dominant gradient direction, from the squared gradients; Background if it is flat.</summary>
        Private Shared Function BlockDirection(ByVal raw As Byte(), ByVal width As Integer, ByVal left As Integer, ByVal top As Integer) As Byte
            Dim sum, sumSquares, gxx, gyy, gxy As Double
            For y As Integer = top To top + BlockSize - 1
                For x As Integer = left To left + BlockSize - 1
                    Dim value As Double = raw(y * width + x)
                    sum += value
                    sumSquares += value * value
                    If x < left + BlockSize - 1 AndAlso y < top + BlockSize - 1 Then
                        Dim gx As Double = raw(y * width + x + 1) - value, gy As Double = raw((y + 1) * width + x) - value
                        gxx += gx * gx
                        gyy += gy * gy
                        gxy += gx * gy
                    End If
                Next
            Next
            Dim count As Integer = BlockSize * BlockSize
            If sumSquares / count - (sum / count) ^ 2 < MinVariance Then Return Background
            Dim angle As Double = 0.5 * Math.Atan2(2 * gxy, gxx - gyy) + Math.PI / 2
            Return CByte(CInt(Math.Floor(angle / Math.PI * Directions)) Mod Directions)
        End Function

        ''' <summary>Keeps the reference template that Identify compares against.</summary>
        Public Function IdentifyPrepare(ByRef tptReference As Object, ByVal context As Integer) As Integer
            If Not _Initialized Then Return NotInitialized
            Dim reference As Byte() = TryCast(tptReference, Byte())
            If reference Is Nothing Then Return NullParameter
            _Reference = CType(reference.Clone(), Byte())
            Return Ok
        End Function

        ''' <summary>Gives Match and the score (0 to 100) when the template matches the reference, else NoMatch.</summary>
        Public Function Identify(ByRef tptQuery As Object, ByRef score As Integer, ByVal context As Integer) As Integer
            If Not _Initialized Then Return NotInitialized
            Dim query As Byte() = TryCast(tptQuery, Byte())
            If query Is Nothing Then Return NullParameter
            If _Reference Is Nothing Then Return CannotCallNow
            score = Compare(_Reference, query)
            Return If(score >= MatchScore, Match, NoMatch)
        End Function

        ''' <summary>
        ''' The best share (in percent) of blocks with close directions, over shifts of up to MaxShift blocks
        ''' that overlap at least half of the reference's non-blank blocks.
        ''' </summary>
        Private Shared Function Compare(ByVal reference As Byte(), ByVal query As Byte()) As Integer
            Dim cols As Integer = reference(0), rows As Integer = reference(1), best As Integer = 0, used As Integer = 0
            For i As Integer = 2 To 1 + cols * rows
                If reference(i) <> Background Then used += 1
            Next
            For dy As Integer = -MaxShift To MaxShift
                For dx As Integer = -MaxShift To MaxShift
                    Dim both As Integer = 0, agree As Integer = 0
                    For row As Integer = 0 To rows - 1
                        For col As Integer = 0 To cols - 1
                            Dim a As Byte = reference(2 + row * cols + col)
                            Dim qRow As Integer = row + dy, qCol As Integer = col + dx
                            If a = Background OrElse qRow < 0 OrElse qCol < 0 OrElse qRow >= query(1) OrElse qCol >= query(0) Then Continue For
                            Dim b As Byte = query(2 + qRow * query(0) + qCol)
                            If b = Background Then Continue For
                            both += 1
                            Dim difference As Integer = Math.Abs(CInt(a) - CInt(b))
                            If Math.Min(difference, Directions - difference) <= 1 Then agree += 1
                        Next
                    Next
                    If both > 0 AndAlso both * 2 >= used Then best = Math.Max(best, agree * 100 \ both)
                Next
            Next
            Return best
        End Function

    End Class

End Namespace
