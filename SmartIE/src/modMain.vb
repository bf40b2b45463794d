Imports System.Drawing.Imaging

''' <summary>
''' The program's start and what all frmMain windows share.
''' </summary>
Module modMain

    ''' <summary>
    ''' Windows shown and not yet closed: tmrShow_Tick counts each one, frmMain_Closed ends the program at 0.
    ''' </summary>
    Public WindowCount As Integer

    ''' <summary>
    ''' Creates the main window, which shows itself through its tmrShow, browses to the address given as the first
    ''' argument (the default-browser registration passes "%1") or else home, and runs the message loop until the
    ''' last window closes.
    ''' </summary>
    Public Sub Main(ByVal Args() As String)
        Dim frm As New frmMain(frmMain.WindowTypes.Main)
        If Args.Length > 0 Then
            frm.BrowseTo(Args(0))
        Else
            frm.webBrowser.GoHome()
        End If
        Application.Run()
    End Sub

    ''' <summary>
    ''' The user's Favorites folder. Where the system names none (Mono on Linux), the Favorites folder in the
    ''' application data folder, created when missing.
    ''' </summary>
    Public Function FavoritesFolder() As String
        Dim F As String = Environment.GetFolderPath(Environment.SpecialFolder.Favorites)
        If F = "" Then
            F = IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData), "Favorites")
            IO.Directory.CreateDirectory(F)
        End If
        Return F
    End Function

    ''' <summary>
    ''' A grey copy of the image (Nothing for none), for an item's disabled state.
    ''' </summary>
    Public Function MakeGrayScale(ByVal Source As Image) As Image
        If Source Is Nothing Then Return Nothing
        Dim B As New Bitmap(Source.Width, Source.Height)
        Dim M As New ColorMatrix(New Single()() { _
            New Single() {0.3F, 0.3F, 0.3F, 0, 0}, _
            New Single() {0.59F, 0.59F, 0.59F, 0, 0}, _
            New Single() {0.11F, 0.11F, 0.11F, 0, 0}, _
            New Single() {0, 0, 0, 1, 0}, _
            New Single() {0, 0, 0, 0, 1}})
        Using G As Graphics = Graphics.FromImage(B), A As New ImageAttributes
            A.SetColorMatrix(M)
            G.DrawImage(Source, New Rectangle(0, 0, B.Width, B.Height), 0, 0, Source.Width, Source.Height, GraphicsUnit.Pixel, A)
        End Using
        Return B
    End Function

End Module
