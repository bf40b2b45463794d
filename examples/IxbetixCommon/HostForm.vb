Imports Ixbetix.Common.Controls.Input
Imports Ixbetix.Common.Forms

' The example's window: an amount box (negative values not allowed) and a second box to move the
' focus to, a button that downloads the help file beside the program, and a button that throws.
Public Class HostForm
    Inherits Form

    Private ReadOnly amount As New CurrencyTextbox With {.Location = New Point(12, 12), .AllowNegative = False}
    Private ReadOnly other As New TextBox With {.Location = New Point(12, 40)}
    Private WithEvents btnHelp As New Button With {.Location = New Point(12, 70), .Width = 120, .Text = "Download help"}
    Private WithEvents btnThrow As New Button With {.Location = New Point(140, 70), .Width = 120, .Text = "Throw"}

    Public Sub New()
        Text = "IxbetixCommon example"
        Controls.AddRange(New Control() {amount, other, btnHelp, btnThrow})
    End Sub

    Private Sub btnHelp_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnHelp.Click
        Dim local As String = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Help", "Help.chm")
        Dim result As DialogResult = DownloadHelpFile.ShowDialogDownload(local, AddressOf Translate)
        Console.WriteLine("ShowDialogDownload: " & result.ToString() & ", " & local & If(IO.File.Exists(local), " is there", " is not there"))
    End Sub

    Private Sub btnThrow_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnThrow.Click
        Throw New InvalidOperationException("Example failure (amount " & amount.DoubleValue & ")")
    End Sub

    ' The dialog's texts hold {keys} for the host to translate; here each key is shown without its braces.
    Private Sub Translate(ByRef form As Control)
        form.Text = form.Text.Replace("{", "").Replace("}", "")
        For Each child As Control In form.Controls
            Translate(child)
        Next
    End Sub

End Class
