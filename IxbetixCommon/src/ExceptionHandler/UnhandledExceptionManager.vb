Imports System.IO
Imports System.Threading

Namespace ExceptionHandler
''' <summary>
''' Catches the program's unhandled exceptions once a host has called Install at its start: the
''' Windows Forms thread exceptions and the AppDomain's. Each one is kept as LastExceptionCaught,
''' written to the log file beside the program and shown in ExceptionHandlerForm, which can mail
''' the report (with a screenshot taken when the exception was caught) and open the log file.
''' </summary>
Public NotInheritable Class UnhandledExceptionManager

    Public Shared LastExceptionCaught As Exception

    Private Shared lastReport As String
    Private Shared lastScreenshot() As Byte

    Private Shared ReadOnly Property LogFile() As String
        Get
            Return Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "UnhandledExceptions.log")
        End Get
    End Property

    Private Sub New()
    End Sub

    ''' <summary>The one call a host makes at its start, before its first form.</summary>
    Public Shared Sub Install()
        AddHandler Application.ThreadException, AddressOf OnThreadException
        AddHandler AppDomain.CurrentDomain.UnhandledException, AddressOf OnUnhandledException
    End Sub

    Private Shared Sub OnThreadException(ByVal sender As Object, ByVal e As ThreadExceptionEventArgs)
        HandleException(e.Exception)
    End Sub

    Private Shared Sub OnUnhandledException(ByVal sender As Object, ByVal e As UnhandledExceptionEventArgs)
        HandleException(TryCast(e.ExceptionObject, Exception))
    End Sub

    Private Shared Sub HandleException(ByVal ex As Exception)
        LastExceptionCaught = ex
        lastScreenshot = TakeScreenshot()
        lastReport = "Date: " & DateTime.Now.ToString("yyyy-MM-dd HH:mm:ss") & Environment.NewLine & _
                     "Application: " & AppDomain.CurrentDomain.FriendlyName & Environment.NewLine & _
                     "Operating system: " & Environment.OSVersion.ToString() & Environment.NewLine & _
                     "Exception: " & ex.ToString() & Environment.NewLine
        File.AppendAllText(LogFile, lastReport & New String("-"c, 60) & Environment.NewLine)
        Using frm As New ExceptionHandlerForm
            frm.ShowDialog()
        End Using
    End Sub

    ''' <summary>PNG of the screen as it was when the exception was caught; Nothing where no screen can be read.</summary>
    Private Shared Function TakeScreenshot() As Byte()
        Try
            Dim area As Rectangle = SystemInformation.VirtualScreen
            Using bmp As New Bitmap(area.Width, area.Height), g As Graphics = Graphics.FromImage(bmp), ms As New MemoryStream
                g.CopyFromScreen(area.Location, Point.Empty, area.Size)
                bmp.Save(ms, Imaging.ImageFormat.Png)
                Return ms.ToArray()
            End Using
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>Sends the last report with its screenshot through the vendor's v40 service; a failed send is noted in the log file.</summary>
    Public Shared Sub ExceptionToEmail()
        Try
            Dim service As New Release40.v40
            service.SendExceptionMail("ixbetix@" & Environment.MachineName, "support@softwarevendor.example", _
                                      "Unhandled exception: " & LastExceptionCaught.GetType.FullName & ": " & LastExceptionCaught.Message, _
                                      lastReport, lastScreenshot)
        Catch ex As Exception
            File.AppendAllText(LogFile, "Sending the error report failed: " & ex.Message & Environment.NewLine)
        End Try
    End Sub

    Public Shared Sub OpenExceptionLogFile()
        Dim psi As New ProcessStartInfo(LogFile)
        psi.UseShellExecute = True
        Try
            Process.Start(psi)
        Catch ex As System.ComponentModel.Win32Exception
            ' Mono's shell execute opens no documents: the file goes to the desktop's opener.
            Process.Start("xdg-open", """" & LogFile & """")
        End Try
    End Sub

End Class
End Namespace
