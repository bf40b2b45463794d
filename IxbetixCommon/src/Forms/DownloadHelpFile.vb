' A modal dialog that downloads a help file to a local path on a background thread. It shows
' progress while the file downloads. ShowDialogDownload builds the form, translates it and sets
' LocalPath before showing it, so Load can start the worker with the path already set. The worker
' streams the file in 8 KB chunks and passes progress, completion or errors to the UI thread
' through Invoke. Closing the form aborts a running worker, and the abort handler deletes the
' partial file.
Imports System.Net
Imports System.Threading
Imports System.IO

Namespace Forms
Public Class DownloadHelpFile


    Private LocalPath As String
    Private DownloadThread As Thread

    Private Sub btnOnlineHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOnlineHelp.Click
        System.Diagnostics.Process.Start("http://www.softwarevendor.example/Webpages/Support/Manual/")
        ' Closes through the cancel handler, so the dialog result is not OK.
        btnCancel.PerformClick()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    Private Sub DownloadHelpFile_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' The worker clears DownloadThread before it finishes, so closing after success or error
        ' aborts nothing.
        If Not DownloadThread Is Nothing Then
            DownloadThread.Abort()
        End If
    End Sub

    Private Sub DownloadHelpFile_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        DownloadThread = New Thread(AddressOf StartDownload)
        DownloadThread.Name = "Downloading Help File"
        DownloadThread.Priority = ThreadPriority.Lowest
        DownloadThread.Start()
    End Sub

    Private Sub StartDownload()
        Dim fiLocalFile As New FileInfo(LocalPath)
        Dim fsOutput As FileStream = Nothing
        Dim stInput As Stream = Nothing
        ' Fixed divisor for the progress percent; for example, after one 8192-byte chunk, 819200 \
        ' 14680064 gives 0.
        Dim iSize As Integer = 16 * 1024 * 1024 * 0.875

        Try
            ' The parent folder must exist before FileInfo.Create can make the file.
            If Not fiLocalFile.Directory.Exists Then fiLocalFile.Directory.Create()
            Dim wcRequest As New WebClient
            stInput = wcRequest.OpenRead("http://www.softwarevendor.example/Software/Releases/v4.0/Files/Documentation/Help.chm")
            Dim bBuffer(8192 - 1) As Byte
            Dim iRead As Integer = 0, iTotal As Integer = 0
            fsOutput = fiLocalFile.Create
            Do
                iRead = stInput.Read(bBuffer, 0, bBuffer.Length)
                If iRead > 0 Then fsOutput.Write(bBuffer, 0, iRead)
                iTotal += iRead
                ' barStatus belongs to the UI thread, so the update is marshalled with Invoke.
                Me.Invoke(New UpdateProgressDelegate(AddressOf UpdateProgress), (iTotal * 100) \ iSize)
            Loop While iRead > 0
            fsOutput.Close()
            stInput.Close()
            wcRequest.Dispose()
            ' Cleared before Done closes the form, so FormClosing does not abort this thread while
            ' it waits in Invoke.
            DownloadThread = Nothing
            Me.Invoke(New MethodInvoker(AddressOf Done))
        Catch ex As ThreadAbortException
            ' An abort comes from closing the form, so the incomplete file is removed.
            If Not fsOutput Is Nothing Then fsOutput.Close()
            fiLocalFile.Refresh()
            If fiLocalFile.Exists Then fiLocalFile.Delete()

        Catch ex As Exception
            DownloadThread = Nothing
            ' Shows the message and closes the form on the UI thread; the partial file is deleted
            ' afterwards.
            Me.Invoke(New ErrorDownloadingFileDelegate(AddressOf ErrorDownloadingFile), ex)
            If Not fsOutput Is Nothing Then fsOutput.Close()
            fiLocalFile.Refresh()
            If fiLocalFile.Exists Then fiLocalFile.Delete()
        Finally
            DownloadThread = Nothing
            If Not stInput Is Nothing Then stInput.Close()
            If Not fsOutput Is Nothing Then fsOutput.Close()
        End Try

    End Sub

    Private Delegate Sub ErrorDownloadingFileDelegate(ByVal ex As Exception)
    Private Sub ErrorDownloadingFile(ByVal ex As Exception)
        MessageBox.Show("Could not download the help file." & Environment.NewLine & _
                        Environment.NewLine & _
                        "Message: " & ex.Message, _
                        "Error downloading file", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)

        Me.Close()
    End Sub
    Private Sub Done()
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Delegate Sub UpdateProgressDelegate(ByVal Percent As Integer)
    Private Sub UpdateProgress(ByVal Percent As Integer)
        Try
            ' Values outside the bar's range throw, and the exception is ignored, leaving the bar
            ' unchanged.
            barStatus.Value = Percent
        Catch ex As Exception

        End Try
    End Sub

    Public Delegate Sub TranslateFormDelegate(ByRef Form As Windows.Forms.Control)

    ''' <summary>
    ''' Returns OK only when the download completed through Done; cancel, online help and errors
    ''' close it without that result.
    ''' </summary>
    Shared Function ShowDialogDownload(ByVal LocalPath As String, ByVal TranslateFormFunction As TranslateFormDelegate) As DialogResult
        Using frmMe As New DownloadHelpFile
            TranslateFormFunction(frmMe)
            frmMe.LocalPath = LocalPath
            Return frmMe.ShowDialog()
        End Using
    End Function


End Class
End Namespace
