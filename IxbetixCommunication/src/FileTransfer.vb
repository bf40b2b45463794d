' Moves a file over a Connection in either direction. For an upload, SendFile opens the file and
' connects with a caret-separated header from GeneratePreBuffer. BeginFileSend then streams the
' file in BufferSize chunks through a delegate invoked asynchronously, and the server reports
' progress through FileTransferStatus. For a download, ReceiveFile opens a temporary file and
' connects with length -1. The server's FileTransferInformation command supplies BytesTotal and
' switches the connection to binary, and chunks are appended until BytesSaved equals BytesTotal.
' EndFileReceive then moves the temporary file onto the destination. State, BytesTotal, BytesSaved
' and PercentProcessed are shared by these handlers.
Imports System.IO
Imports System.Net.Sockets
Imports System.Text.ASCIIEncoding

Public Class FileTransfer
    Inherits Connection

    Private File As FileInfo
    Public PercentProcessed As Double = 0
    Public PongedAtPercent As Integer = 0
    Private FileStreamReceive As FileStream
    Private DataLastReceived As DateTime = Now()
    Public BytesTotal As Long = 0
    ''' <summary>
    ''' Holds bytes written locally during a download, and during an upload mirrors the count the
    ''' server last reported.
    ''' </summary>
    Private BytesSaved As Long = 0
    Private SavedCount As Integer = 0
    Private _DeleteWhenSent As Boolean
    Private Const Timeout As Integer = 5000
    Public State As States = States.Waiting
    ''' <summary>
    ''' Decides whether a disconnect has to finalize a download.
    ''' </summary>
    Friend Type As Types
    ''' <summary>
    ''' Downloads are written here first and only moved onto File once every byte has arrived.
    ''' </summary>
    Private TemporaryFile As FileInfo

    Private Delegate Sub BeginFileSendDelegate(ByVal FS As FileStream)

    Public Enum RelativePaths
        None
        Server
        Data
        Users
        PersonalUserFiles
        Licenses
    End Enum

    ''' <summary>
    ''' Negative values are the failure outcomes, so any value below zero means the transfer did not
    ''' complete.
    ''' </summary>
    Public Enum States
        Waiting
        Done
        Failed_FileNotFound = -1
        Failed_Disconnected = -2
        Failed_Cancelled = -3
        Failed_Error = -4
    End Enum

    ''' <summary>
    ''' The numeric value is sent as the first field of the connection header.
    ''' </summary>
    Friend Enum Types
        ClientToServer = 1
        ServerToClient = 2
        None = 3
    End Enum

    Private Function GeneratePreBuffer(ByVal Type As Types, ByVal FileLength As Long, ByVal DestinationBase As RelativePaths, ByVal DestinationDirectory As String, ByVal DestinationFileName As String) As String

        ' Fields are joined with "^", and enum values are concatenated as numbers, e.g.
        ' ClientToServer, 1500 bytes, Data, "Reports", "a.txt" gives "1^1500^2^Reports^a.txt".
        Return CInt(Type) & "^" & FileLength & "^" & DestinationBase & "^" & DestinationDirectory & "^" & DestinationFileName
    End Function

    Public Function SendFile(ByVal File As FileInfo, ByVal DestinationBase As RelativePaths, ByVal DestinationDirectory As String, ByVal DestinationFileName As String, ByVal DeleteWhenSent As Boolean) As Boolean

        Me._DeleteWhenSent = DeleteWhenSent

        Me.Type = Types.ClientToServer
        Me.File = File

        Me.File.Refresh()
        If File.Exists Then

            Dim FS As New FileStream(File.FullName, FileMode.Open, FileAccess.Read, FileShare.Read, Me.BufferSize)
            BytesTotal = FS.Length

            If DestinationFileName Is Nothing Then DestinationFileName = Path.GetFileName(File.FullName)
            ' An open connection is closed first so that the following Connect carries this
            ' transfer's header.
            If Me.IsConnected Then Me.Close("Starting new file transfer", True)
            Me.Connect(Ixbetix.Communication.Connection.Modules.FileTransfer, GeneratePreBuffer(Types.ClientToServer, BytesTotal, DestinationBase, DestinationDirectory, DestinationFileName))

            'Send the file
            If IsConnected = True Then

                'Create thread and send the file
                Dim BeginFileSendDelegater As New BeginFileSendDelegate(AddressOf BeginFileSend)
                ' The stream is handed to a pool thread, so SendFile returns before the data is
                ' sent and True only means the connection opened.
                BeginFileSendDelegater.BeginInvoke(FS, Nothing, Nothing)

                Return True
            Else
                ' No sender thread will own the stream here, so it has to be closed on this path.
                FS.Close()
                Return False
            End If
        Else
            Return False
        End If
    End Function

    Private Sub BeginFileSend(ByVal FS As FileStream)

        Try
            'Move a BinaryReader arount the FileStream to read and send the file
            Dim BinaryReader As BinaryReader
            BinaryReader = New BinaryReader(FS)
            ' With BufferSize 4096 and 10000 bytes, Index runs 0 to 2: two full chunks, then 10000
            ' - 8192 = 1808 bytes. When the length is an exact multiple, the final pass reads and
            ' sends an empty array.
            For Index As Long = 0 To (FS.Length \ Me.BufferSize)
                If (Index + 1) * Me.BufferSize <= FS.Length Then
                    'Not the last package - filling the buffer and send it
                    Me._Socket.Send(BinaryReader.ReadBytes(Me.BufferSize))
                Else
                    'Last package - filling the buffer with the last remaining bytes and send
                    Dim bytes As Byte() = BinaryReader.ReadBytes(CInt(FS.Length - (Index * Me.BufferSize)))
                    Me._Socket.Send(bytes)
                End If
            Next
            BinaryReader.Close()
            FS.Close()
        Catch ex As Exception
            FS.Close()
            Console.Beep()
            Functions.WriteToEventLog("Error in BeginFileSend (Part 1). Error: " & ex.ToString, "Ixbetix Client", EventLogEntryType.Information, "Application")
            Exit Sub 'The file was not sent whole: keep it
        End Try

        ' Deletion is kept in its own Try so that a delete error is logged separately from a send
        ' error.
        Try
            '... Delete the file if we should
            If _DeleteWhenSent = True Then File.Delete()
        Catch ex As Exception
            Console.Beep()
            Functions.WriteToEventLog("Error in BeginFileSend (Part 2). Error: Could not delete file after sending it to the server. File: " & File.FullName & Environment.NewLine & Environment.NewLine & ex.ToString, "Ixbetix Client", EventLogEntryType.Information, "Application")
        End Try

    End Sub

    Public Function ReceiveFile(ByVal ServerBase As RelativePaths, ByVal ServerDirectory As String, ByVal ServerFileName As String, ByVal DestinationFile As FileInfo) As Boolean
        Type = Types.ServerToClient
        Me.File = DestinationFile
        ' The real destination is remembered in File, while data lands in a uniquely named
        ' temporary file.
        Me.TemporaryFile = New FileInfo(Me.GetRandomTemporaryFilePath(".sltmp")) 'Server\Data\Temporary

        Try
            If TemporaryFile.Exists = True Then TemporaryFile.Delete()
            If TemporaryFile.Directory.Exists = False Then TemporaryFile.Directory.Create()
            ' CreateNew throws if the file exists, which is why any existing temporary file is
            ' deleted first.
            Me.FileStreamReceive = New FileStream(TemporaryFile.FullName, FileMode.CreateNew, FileAccess.Write, FileShare.None, Me.BufferSize)
            ' The length is sent as -1 because the server supplies it later through
            ' FileTransferInformation.
            Me.Connect(Ixbetix.Communication.Connection.Modules.FileTransfer, GeneratePreBuffer(Types.ServerToClient, -1, ServerBase, ServerDirectory, ServerFileName))
        Catch ex As Exception
            OnErrorOccurred(New System.Exception("Could not receive file: " & File.FullName & ". Error: " & ex.Message, ex))
            Return False
        End Try

        System.Threading.Thread.Sleep(1000)
        Console.Write("Connected: " & IsConnected)
        Console.Write("State: " & State)

        ' The one-second wait lets a small transfer finish. A transfer that already completed and
        ' closed still counts as success through State = Done.
        Return (IsConnected Or State = States.Done)

    End Function

    ''' <summary>
    ''' Builds CurrentDirectory\Data\Temporary\ plus "tmp", ten random digits and the extension,
    ''' retrying until no file or directory has that name.
    ''' </summary>
    Public Function GetRandomTemporaryFilePath(Optional ByVal Extension As String = ".sltmp") As String
        Dim TemporaryDirectory As String = Environment.CurrentDirectory & "\Data\Temporary\"
        Dim Path As String
        Dim Prefix As String = "tmp"

        If System.IO.Directory.Exists(TemporaryDirectory) = False Then System.IO.Directory.CreateDirectory(TemporaryDirectory)

        Dim Rand As New Random

        'Making sure we don't overwrite an existing file
        Do
            Path = Prefix
            For Index As Integer = 0 To 9
                Path &= Rand.Next(0, 9)
            Next
        Loop While IO.File.Exists(TemporaryDirectory & Path & Extension) Or IO.Directory.Exists(TemporaryDirectory & Path & Extension)

        Return TemporaryDirectory & Path & Extension
    End Function

    ''' <summary>
    ''' Runs once per binary chunk after FileTransferInformation has switched the connection to
    ''' binary mode.
    ''' </summary>
    Private Sub FileTransfer_BinaryDataReceived(ByRef Data() As Byte, ByVal DataLength As Integer) Handles Me.BinaryDataReceived

        System.Threading.Thread.CurrentThread.Priority = Threading.ThreadPriority.Lowest

        Me.FileStreamReceive.Write(Data, 0, DataLength)
        Me.BytesSaved += DataLength
        Me.SavedCount += 1

        'Try to close the file if we've saved everything
        If BytesSaved = BytesTotal Then EndFileReceive()
        ' For example, 5000 of 20000 bytes saved gives 25.
        PercentProcessed = (BytesSaved / BytesTotal) * 100
    End Sub

    ''' <summary>
    ''' Reached from the last chunk, from FileNotFound and from a disconnect during a download.
    ''' Success is judged only by BytesSaved matching a positive BytesTotal.
    ''' </summary>
    Private Sub EndFileReceive()
        Me.Close("", False)

        Try
            If Me.FileStreamReceive IsNot Nothing Then
                'Close the FileStream
                Me.FileStreamReceive.Close()
                Me.FileStreamReceive = Nothing
            End If

            If Me.BytesSaved = Me.BytesTotal AndAlso Me.BytesTotal > 0 Then
                'Transfer succeeded
                Dim DirectoryI As New DirectoryInfo(System.IO.Path.GetDirectoryName(File.FullName))
                If DirectoryI.Exists = False Then DirectoryI.Create()

                ' An existing destination is removed first because MoveTo fails when the target
                ' already exists.
                If IO.File.Exists(Me.File.FullName) Then IO.File.Delete(Me.File.FullName)
                Me.TemporaryFile.Refresh() 'Mono's MoveTo trusts the cached Exists, read before the file was written
                Me.TemporaryFile.MoveTo(Me.File.FullName)
                State = States.Done
                Exit Sub
            End If

            ' A FileNotFound state keeps the temporary file and raises no error, while any other
            ' incomplete download is discarded and marked Failed_Error.
            If Me.State <> States.Failed_FileNotFound Then
                'Delete the incomplete file - if the File does not exist on the server, keep the temporary file
                Me.TemporaryFile.Delete()
                OnErrorOccurred(New System.Exception("File receive failed (in Close): " & Me.File.FullName & ", Received " & Me.BytesSaved & " bytes of " & Me.BytesTotal))
                Me.State = States.Failed_Error
            End If

        Catch ex As Exception
            OnErrorOccurred(New System.Exception("Error while closing file transfer: " & ex.ToString))
        End Try
    End Sub

    Public Shared Function RandomCode(ByVal Length As Integer) As String
        Dim Rand As New Random
        Dim Str As String = ""
        For Index As Integer = 1 To Length
            Dim NewChar As String = ""
            ' Each character is chosen evenly between a digit 0–9 and a lowercase letter, since
            ' Chr(97) to Chr(122) is "a" to "z".
            Select Case Rand.Next(0, 2)
                Case 0
                    NewChar = Rand.Next(0, 10).ToString
                Case 1
                    NewChar = Chr(Rand.Next(97, 123))
            End Select
            Str &= NewChar
        Next
        Return (Str)
    End Function

    Private Sub FileTransfer_CommandReceived(ByRef Command As String, ByRef Argument As String) Handles Me.CommandReceived
        Select Case Command
            Case "FileNotFound"
                Me.State = States.Failed_FileNotFound
                EndFileReceive()
            Case "FileTransferInformation"
                ' The server states the file length before sending. Binary mode is switched on
                ' before the ready reply so that the first chunk is not read as a command.
                BytesTotal = CLng(Argument)
                ReceivingBinaryData = True
                Send("FileTransferServerToClientReady")
            Case "FileTransferStatus"
                ' During an upload the server reports how many bytes it has stored, and this
                ' drives PercentProcessed for the sender.
                BytesSaved = CLng(Argument)
                DataLastReceived = Now()
                PercentProcessed = (BytesSaved / BytesTotal) * 100
                ' The upload counts as complete only when the server's count equals the local file
                ' length.
                If BytesSaved = BytesTotal Then State = States.Done : Close("", False)
            Case Else
                OnErrorOccurred(New System.Exception("File transfer command not understood: " & Command & " == " & Argument))
        End Select

    End Sub

    Private Sub FileTransfer_Disconnected() Handles Me.Disconnected

        If Type = Types.ServerToClient Then EndFileReceive()

        ' Only a transfer still Waiting becomes Failed_Disconnected, so Done or a more specific
        ' failure set earlier is preserved.
        If State = States.Waiting Then State = States.Failed_Disconnected
    End Sub
End Class
