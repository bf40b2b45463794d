Namespace ExceptionHandler
''' <summary>
''' Dialog logic that acts on the exception state held by UnhandledExceptionManager: OK optionally
''' e-mails the report before closing, Details opens the log file, and the link searches the support
''' site. The search text comes from LastExceptionCaught, so that shared field must be set before
''' the form is shown.
''' </summary>
Friend Class ExceptionHandlerForm

#Region "Private Sub btnOK_Click"

    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOK.Click
        ' Disabled first so a second click cannot start another send while the e-mail call blocks.
        Me.btnOK.Enabled = False

        If Me.chkSendErrorReport.Checked Then
            Me.lblDetails.Text = "Sending error report to Ixbetix. Please wait..."
            ' Lets the new label text repaint before the blocking send.
            Application.DoEvents()
            UnhandledExceptionManager.ExceptionToEmail()
        End If

        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

#End Region

#Region "Private Sub btnViewDetails_Click"

    Private Sub btnViewDetails_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnViewDetails.Click
        UnhandledExceptionManager.OpenExceptionLogFile()
    End Sub

#End Region

#Region "Private Sub lnkMoreDetails_LinkClicked"

    Private Sub lnkMoreDetails_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkMoreDetails.LinkClicked
        Try
            Dim searchString As String = ""

            ' Search text is Source, full type name and TargetSite name joined by spaces. Any
            ' Nothing along these chains throws and lands in the Catch below.
            searchString += UnhandledExceptionManager.LastExceptionCaught.Source + " "

            searchString += UnhandledExceptionManager.LastExceptionCaught.GetType.FullName + " "

            searchString += UnhandledExceptionManager.LastExceptionCaught.TargetSite.Name

            ' For example, "App System.IO.IOException Open" is escaped to
            ' "App%20System.IO.IOException%20Open".
            Dim searchUrl As String = "http://support.example/WebPages/Support/Search.aspx?action=search&CategoryID=8&text=" + Uri.EscapeDataString(searchString)

            Dim psi As New ProcessStartInfo(searchUrl)
            ' The shell must handle a URL, so it opens in the default browser.
            psi.UseShellExecute = True
            Process.Start(psi)
        Catch ex As Exception
            MessageBox.Show("Could not start your internet browser. Please browse to our website and click 'Support' to do a search for a solution.", "Ixbetix", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

#End Region

End Class
End Namespace
