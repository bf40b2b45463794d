Public Class frmAbout

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    ''' <summary>
    ''' Fills the text fields on load, after InitializeComponent has created them; each notice ends
    ''' with Environment.NewLine so the multiline box shows it on its own line.
    ''' </summary>
    Private Sub frmAbout_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        txtLicense.Text = _
            "Based on NCSA Mosaic. NCSA Mosaic(TM); was developed at " & _
            "the National Center for Supercomputing Applications at " & _
            "the University of Illinois at Urbana-Champaign." & Environment.NewLine & _
            "Distributed under a licensing agreement with Spyglass, " & _
            "Inc." & Environment.NewLine & _
            "Contains security software licensed from RSA Data Security " & _
            "Inc." & Environment.NewLine & _
            "Portions of this software are based in part on the work of " & _
            "the Independent JPEG Group." & Environment.NewLine & _
            "Multimedia software components, including Indeo(R); video, " & _
            "Indeo(R) audio, and Web Design Effects are provided by Intel " & _
            "Corp." & Environment.NewLine & _
            "Unix version contains software licensed from Mainsoft " & _
            "Corporation. Copyright (c) 1998-1999 Mainsoft Corporation. " & _
            "All rights reserved. Mainsoft is a trademark of Mainsoft " & _
            "Corporation." & Environment.NewLine & _
            "Warning: This computer program is protected by copyright law " & _
            "and international treaties. Unauthorized reproduction or " & _
            "distribution of this program, or any portion of it, may " & _
            "result in severe civil and criminal penalties, and will be " & _
            "prosecuted to the maximum extent possible under the law."

        ' The version is this program's; the product ID is a fixed string.
        lblInfo.Text = "Version: " & My.Application.Info.Version.ToString & Environment.NewLine & _
                    "Product ID: " & "6E6F7ACB-4613-4171-A946-5CA4DD0BCF7F"
    End Sub

    Private Sub lnkIxbetix_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkIxbetix.LinkClicked
        ' Owner must be the frmMain that showed this dialog; with no owner the next call throws a
        ' NullReferenceException, and any other form type fails the conversion here.
        Dim main As frmMain = Me.Owner
        main.OpenNewWindow("http://www.ixbetix.net")
        ' Closes the dialog once the main form has been asked to open the vendor site in a new
        ' window.
        Me.Close()
    End Sub
End Class
