Imports System.IO

''' <summary>
''' Lets the user change a favorite's name and saves it as an Internet shortcut under that name in the Favorites
''' folder, where RefreshFavorites lists it.
''' </summary>
Public Class frmAddFavorite

    Private ReadOnly strURL As String

    Public Sub New(ByVal Name As String, ByVal URL As String)
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        txtName.Text = Name
        lblURL.Text = URL
        strURL = URL
    End Sub

    ''' <summary>
    ''' Characters a file name can't hold become underscores, so a link's address can be its name.
    ''' </summary>
    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Dim strName As String = txtName.Text.Trim
        For Each C As Char In "\/:*?""<>|"
            strName = strName.Replace(C, "_"c)
        Next
        If strName = "" Then Return
        File.WriteAllText(Path.Combine(modMain.FavoritesFolder, strName & ".url"), "[InternetShortcut]" & Environment.NewLine & "URL=" & strURL & Environment.NewLine)
        DialogResult = Windows.Forms.DialogResult.OK
        Close()
    End Sub

End Class
