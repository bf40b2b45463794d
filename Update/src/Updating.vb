Option Explicit On 
Option Strict On
Option Compare Binary

Public Class Updating

    ''' <summary>
    ''' Runs the designer-built default form as the whole application, so all of the work happens in
    ''' that form's event handlers.
    ''' </summary>
    <STAThread()> _
    Public Shared Sub Main()
        Application.Run(My.Forms.Updating)
    End Sub

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' The form is shown and repainted before the timer starts, so the window is visible before the
    ''' blocking update work in tmrInitiate_Tick begins about two seconds later.
    ''' </summary>
    Private Sub Updating_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Show()
        Me.Refresh()
        Application.DoEvents()
        tmrInitiate.Start()
    End Sub

    ''' <summary>
    ''' Works depth-first, handling subfolders before the files of the current folder, and skips any
    ''' folder named "users" in any letter case, along with everything beneath it.
    ''' </summary>
    Private Sub UpdateDirectory(ByVal D As System.IO.DirectoryInfo)
        Dim SubDir As System.IO.DirectoryInfo
        Dim F As System.IO.FileInfo
        Dim Target As String

        If D.Name.ToLower = "users" Then Exit Sub
        ' Loop through directories
        For Each SubDir In D.GetDirectories
            UpdateDirectory(SubDir)
        Next

        ' Loop through files
        For Each F In D.GetFiles("*.slt")
            ' The loop repeats only when access is denied, up to 200 times (about ten seconds), and
            ' ends after a successful move or any other error; a file that stays locked then gets
            ' the error message.
            Dim Tries As Integer = 0
            Do While F.Exists
                Try
                    ' Drops the four-character extension, so "Client.exe.slt" becomes
                    ' "Client.exe".
                    Target = F.FullName.Substring(0, F.FullName.Length - 4)
                    ' The existing target is deleted first because MoveTo throws if the
                    ' destination file already exists.
                    If System.IO.File.Exists(Target) Then System.IO.File.Delete(Target)
                    F.MoveTo(Target)
                Catch ex As System.UnauthorizedAccessException When Tries < 200
                    Tries += 1
                    ' Waits 50 ms and pumps messages between retries, so the form keeps painting.
                    System.Threading.Thread.Sleep(50)
                    Application.DoEvents()
                    Continue Do
                Catch ex As Exception
                    MessageBox.Show("Could not update the following file: " & Environment.NewLine & F.FullName & Environment.NewLine & Environment.NewLine & "Error Message: " & ex.ToString)
                End Try
                Exit Do
            Loop
        Next
    End Sub

    Private Sub tmrInitiate_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles tmrInitiate.Tick
        Dim fi As System.IO.FileInfo = Nothing
        ' Stopping the timer first means the update runs only once.
        tmrInitiate.Stop()

        ' Both the file scan and the bare executable names below resolve against the current
        ' directory.
        UpdateDirectory(New System.IO.DirectoryInfo(Environment.CurrentDirectory))
        Application.DoEvents()

        Me.Visible = False
        Try
            ' Only one program is restarted, with Server taking precedence over Admin and Admin
            ' over Client.
            If System.IO.File.Exists("Server.exe") Then
                fi = New System.IO.FileInfo("Server.exe")
            ElseIf System.IO.File.Exists("Admin.exe") Then
                fi = New System.IO.FileInfo("Admin.exe")
            ElseIf System.IO.File.Exists("Client.exe") Then
                fi = New System.IO.FileInfo("Client.exe")
            End If
            If fi Is Nothing = False Then
                lblText.Text = "Waiting for application to exit..."
                If Environment.GetCommandLineArgs.Length > 1 Then
                    Try
                        ' The first command-line argument is the caller's process ID. If it does
                        ' not parse, the catch waits two seconds and the program is still started.
                        Dim pid As Integer = CInt(Environment.GetCommandLineArgs(1))
                        Dim procs() As System.Diagnostics.Process = System.Diagnostics.Process.GetProcessesByName(System.IO.Path.GetFileNameWithoutExtension(fi.FullName))
                        If procs.Length > 0 Then
                            ' Kill the caller process if still running
                            For Each proc As Process In procs
                                If proc.Id = pid Then
                                    ' Waits up to four seconds for the caller to exit, then kills
                                    ' it and ignores any failure.
                                    If proc.WaitForExit(4000) = False Then
                                        Try
                                            proc.Kill()
                                        Catch ex As Exception
                                            ' Do nothing
                                        End Try
                                    End If
                                End If
                            Next
                        End If
                        Application.DoEvents()
                    Catch ex As Exception
                        Application.DoEvents()
                        Threading.Thread.Sleep(2000)
                        Application.DoEvents()
                    End Try
                End If
                System.Diagnostics.Process.Start(fi.FullName)
            Else
                MessageBox.Show("Could not find an appropriate executable", "Ixbetix Updater", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        Catch ex As Exception
            MessageBox.Show("Could not start application after updating. Please verify the files." & Environment.NewLine & Environment.NewLine & "Error Message: " & ex.ToString, System.Windows.Forms.Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try

        Application.DoEvents()
        ' The updater ends whether the restart succeeded or failed.
        Application.Exit()
    End Sub
End Class
