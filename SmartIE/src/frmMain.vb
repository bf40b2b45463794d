#Region "Imports"
Imports System.Threading
Imports System.Threading.Thread
Imports System.Runtime.InteropServices 
Imports System.io
#End Region

''' <summary>
''' One form class serves as the main window, every window opened from it and script-sized pop-ups,
''' with WindowType telling them apart. Each instance hosts its own browser control and DotNetBar
''' menus, and registers itself in the shared WindowCount. An instance is never shown by its
''' creator: the designer-enabled tmrShow shows it on its first tick, after sizing it.
''' </summary>
Public Class frmMain

#Region " Windows Form Designer generated code "

    ''' <summary>
    ''' WindowType is stored first because Preinitialize reads it. Preinitialize runs before
    ''' InitializeComponent, so the default-browser prompt comes before any control exists.
    ''' Initialize must run after InitializeComponent because it reads the designer's controls and
    ''' the bars loaded from the DotNetBar definition.
    ''' </summary>
    Public Sub New(ByVal WindowType As WindowTypes)
        MyBase.New()

        Me.WindowType = WindowType

        Preinitialize()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
        Initialize()

    End Sub

#End Region

#Region "Member Variables"

    ''' <summary>
    ''' Holds the lock icon taken from the designer's pnlSecureLock panel in Initialize; the panel
    ''' itself is cleared until SetSecureLockIcon reports a secure page.
    ''' </summary>
    Private icoSecureLock As Icon
    ''' <summary>
    ''' Icon copied in Initialize from the mFavoriteExample template item and reused for every
    ''' favorite added by RefreshFavorites.
    ''' </summary>
    Private icoFavorite As Icon

    ''' <summary>
    ''' The page element under the cursor when a browser context menu opened, as passed to
    ''' ShowContextMenu. It is cleared when a popup closes or after a non-collapsing item is
    ''' clicked.
    ''' </summary>
    Private objActiveBrowserObject As Object

    ''' <summary>
    ''' Kept in a field so the one-shot favorites timer stays referenced until it fires;
    ''' ShowFavoritesPopup sets it back to Nothing.
    ''' </summary>
    Private tmrShowFavorites As Threading.Timer

    ''' <summary>
    ''' Ensures the document host UI handler is registered only once per form, although SetUIHandler
    ''' is called on every DownloadBegin and DocumentComplete.
    ''' </summary>
    Private UIHandlerCreated As Boolean = False

    ''' <summary>
    ''' Re-entrancy guard for webBrowser_HandleDestroyed, whose call to Close can destroy the handle
    ''' again.
    ''' </summary>
    Private Destroying As Boolean = False

    ''' <summary>
    ''' Set while the Back button steps back, so that BeforeNavigate2 takes the page returned to off
    ''' the back button's history items instead of adding the page left.
    ''' </summary>
    Private GoingBack As Boolean = False

#End Region

#Region "Enums"

    ''' <summary>
    ''' Becomes Popup when a page sets the window width. Popup windows skip the size restore in
    ''' tmrShow_Tick and do not write LastSize when closing.
    ''' </summary>
    Friend WindowType As WindowTypes
    Enum WindowTypes
        Main = 1
        NewWindow = 2
        Popup = 3
    End Enum

#End Region

#Region "Preinitialization"

    ''' <summary>
    ''' Runs only for the main window. The prompt appears only when the CheckDefaultBrowser setting
    ''' is on and at least one of four open commands differs from the quoted executable path
    ''' followed by " %1". AndAlso skips the registry reads when the setting is off. Any exception
    ''' is shown in a message box and startup continues. This includes a missing key, where
    ''' OpenSubKey returns Nothing, and a write that is refused.
    ''' </summary>
    Private Sub Preinitialize()

        If WindowType = WindowTypes.Main Then

            Try

                ' Built as a quote, the executable path, a quote and then " %1". An executable at
                ' D:\App\b.exe gives "D:\App\b.exe" %1 in quotes, so a path with spaces stays one
                ' argument.
                Dim strWanted As String = """" & Application.ExecutablePath & """ %1"
                If (My.Settings.CheckDefaultBrowser) AndAlso _
                   ((Not Microsoft.Win32.Registry.ClassesRoot.OpenSubKey("htmlfile\shell\open\command").GetValue("").ToString = strWanted) Or _
                    Not Microsoft.Win32.Registry.ClassesRoot.OpenSubKey("htmlfile\shell\opennew\command").GetValue("").ToString = strWanted Or _
                    Not Microsoft.Win32.Registry.ClassesRoot.OpenSubKey("http\shell\open\command").GetValue("").ToString = strWanted Or _
                    Not Microsoft.Win32.Registry.ClassesRoot.OpenSubKey("https\shell\open\command").GetValue("").ToString = strWanted) Then
                    If MessageBox.Show("Ixbetix Internet Explorer is not the default browser." & _
                                       Environment.NewLine & "Do you want to make it the default browser?", "Ixbetix", _
                                       MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then

                        'HTML file handler

                        Microsoft.Win32.Registry.ClassesRoot.OpenSubKey("htmlfile\shell\open\command", True).SetValue("", strWanted)
                        ' OpenSubKey returns Nothing for a missing key, so a ddeexec default value
                        ' is blanked only where that key already exists; the same pattern repeats
                        ' for each handler below.
                        If Not Microsoft.Win32.Registry.ClassesRoot.OpenSubKey("htmlfile\shell\open\ddeexec", True) Is Nothing Then
                            Microsoft.Win32.Registry.ClassesRoot.OpenSubKey("htmlfile\shell\open\ddeexec", True).SetValue("", "")
                        End If

                        Microsoft.Win32.Registry.ClassesRoot.OpenSubKey("htmlfile\shell\opennew\command", True).SetValue("", """" & Application.ExecutablePath & """ %1")
                        If Not Microsoft.Win32.Registry.ClassesRoot.OpenSubKey("htmlfile\shell\opennew\ddeexec", True) Is Nothing Then
                            Microsoft.Win32.Registry.ClassesRoot.OpenSubKey("htmlfile\shell\opennew\ddeexec", True).SetValue("", "")
                        End If

                        'HTTP Handler

                        Microsoft.Win32.Registry.ClassesRoot.OpenSubKey("http\shell\open\command", True).SetValue("", """" & Application.ExecutablePath & """ %1")
                        If Not Microsoft.Win32.Registry.ClassesRoot.OpenSubKey("http\shell\open\ddeexec", True) Is Nothing Then
                            Microsoft.Win32.Registry.ClassesRoot.OpenSubKey("http\shell\open\ddeexec", True).SetValue("", "")
                        End If

                        'HTTPS Handler

                        Microsoft.Win32.Registry.ClassesRoot.OpenSubKey("https\shell\open\command", True).SetValue("", """" & Application.ExecutablePath & """ %1")
                        If Not Microsoft.Win32.Registry.ClassesRoot.OpenSubKey("https\shell\open\ddeexec", True) Is Nothing Then
                            Microsoft.Win32.Registry.ClassesRoot.OpenSubKey("https\shell\open\ddeexec", True).SetValue("", "")
                        End If

                    End If

                End If

            Catch ex As Exception
                MessageBox.Show(ex.ToString)
            End Try

        End If

    End Sub

#End Region

#Region "Initialization"

    ''' <summary>
    ''' Sizes the browser to its panel, caches two icons, and builds or hides the favorites UI
    ''' according to settings. It then shows the optional search bar, makes grayed images for
    ''' disabled items, and sets context menus to stay open on click. For the main window only, it
    ''' applies the start size.
    ''' </summary>
    Private Sub Initialize()

        pnlBrowser_Resize(New Object, New EventArgs)
        icoSecureLock = pnlSecureLock.Icon
        pnlSecureLock.Icon = Nothing
        ' The template favorite exists only as an icon source. When favorites are allowed it is
        ' removed just after this line, so its icon must be read first.
        icoFavorite = CType(DotNetBarMenu.Bars("barMainMenu").Items("mFavorites").SubItems("mFavoriteExample"), DevComponents.DotNetBar.ButtonItem).Icon

        If My.Settings.AllowFavorites Then
            DotNetBarMenu.Bars("barMainMenu").Items("mFavorites").SubItems.Remove(DotNetBarMenu.Bars("barMainMenu").Items("mFavorites").SubItems("mFavoriteExample"))
            RefreshFavorites()
        Else
            DotNetBarMenu.Bars("barMainMenu").Items("mFavorites").Visible = False
            DotNetBarMenu.Bars("barStandard").Items("mFavoritesButton").Visible = False
        End If

        If My.Settings.ShowGoogleSearchBar Then
            CType(DotNetBarMenu.Bars("barMainMenu").Items("mView").SubItems("mToolbars").SubItems("mToolbarGoogle"), DevComponents.DotNetBar.ButtonItem).Checked = True
            DotNetBarMenu.Bars("barGoogle").Visible = True
        End If

        MakeDisabledImages()
        DisableAutoCollapseOnContextMenus()
        pnlLogo.BringToFront()

        If WindowType = WindowTypes.Main Then
            ' A point of (0, 0) means "no size stored". ForceStartSize wins over LastSize, and
            ' LastSize is (0, 0) whenever the last window closed maximized.
            If Not My.Settings.ForceStartSize.Equals(New Point(0, 0)) Then
                WindowState = FormWindowState.Normal
                Me.Size = New Drawing.Size(My.Settings.ForceStartSize)
                StartPosition = FormStartPosition.CenterScreen
            ElseIf Not My.Settings.LastSize.Equals(New Point(0, 0)) Then
                Me.Size = New Drawing.Size(My.Settings.LastSize)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Covers the top-level items of every bar and every context menu.
    ''' MakeButtonItemsDisabledImages reaches two sub-item levels below each one, and deeper items
    ''' keep no disabled image.
    ''' </summary>
    Private Sub MakeDisabledImages()

        For Each B As DevComponents.DotNetBar.Bar In DotNetBarMenu.Bars
            For Each I As DevComponents.DotNetBar.BaseItem In B.Items
                If TypeOf I Is DevComponents.DotNetBar.ButtonItem Then
                    MakeButtonItemsDisabledImages(CType(I, DevComponents.DotNetBar.ButtonItem))
                End If
            Next
        Next

        For Each I As DevComponents.DotNetBar.BaseItem In DotNetBarMenu.ContextMenus
            MakeButtonItemsDisabledImages(CType(I, DevComponents.DotNetBar.ButtonItem))
        Next

    End Sub

    ''' <summary>
    ''' Gives the item and its children and grandchildren a grayscale DisabledImage built by
    ''' modMain.MakeGrayScale from their own Image.
    ''' </summary>
    Private Sub MakeButtonItemsDisabledImages(ByVal B As DevComponents.DotNetBar.ButtonItem)

        If TypeOf B Is DevComponents.DotNetBar.ButtonItem Then
            B.DisabledImage = modMain.MakeGrayScale(B.Image)
        End If

        For Each I As DevComponents.DotNetBar.BaseItem In B.SubItems
            If TypeOf I Is DevComponents.DotNetBar.ButtonItem Then
                CType(I, DevComponents.DotNetBar.ButtonItem).DisabledImage = modMain.MakeGrayScale(CType(I, DevComponents.DotNetBar.ButtonItem).Image)
            End If
            For Each II As DevComponents.DotNetBar.BaseItem In I.SubItems
                If TypeOf II Is DevComponents.DotNetBar.ButtonItem Then
                    CType(II, DevComponents.DotNetBar.ButtonItem).DisabledImage = modMain.MakeGrayScale(CType(II, DevComponents.DotNetBar.ButtonItem).Image)
                End If
            Next
        Next

    End Sub

    ''' <summary>
    ''' DotNetBar raises this for container items from its definition file. Each known container
    ''' name is bound to the matching designer control, so the address box, search box and logo
    ''' appear inside the bars. Unknown names get no control.
    ''' </summary>
    Private Sub DotNetBarMenu_ContainerLoadControl(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DotNetBarMenu.ContainerLoadControl

        With CType(sender, DevComponents.DotNetBar.ControlContainerItem)
            Select Case .Name
                Case "conAddressBar"
                    .Control = cmbAddress
                Case "conGoogleSearch"
                    .Control = txtGoogleSearch
                Case "conLogo"
                    .Control = picLogo
            End Select
        End With

    End Sub

#End Region

#Region "Page Navigation"

#Region "Text Navigation"

    Private Sub cmbAddress_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbAddress.KeyDown

        Select Case e.KeyCode
            ' Enter sends the typed text to Navigate unchanged, and BeforeNavigate2
            ' then checks it.
            Case Keys.Enter
                BrowseTo(cmbAddress.Text)
        End Select

    End Sub

    Private Sub txtGoogleSearch_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtGoogleSearch.KeyDown

        Select Case e.KeyCode
            Case Keys.Enter
                ' The query is URL-encoded with spaces as plus signs: "red apples" is sent as
                ' red+apples, and "a&b" as a%26b.
                BrowseTo("http://www.google.com/search?sourceid=navclient&ie=UTF-8&oe=UTF-8&q=" & Uri.EscapeDataString(txtGoogleSearch.Text).Replace("%20", "+"))
                ' Selects the whole search text so the next query typed replaces it.
                txtGoogleSearch.Select(0, txtGoogleSearch.Text.Length)
        End Select

    End Sub

    Private Sub webBrowser_NavigateComplete2(ByVal sender As Object, ByVal e As AxSHDocVw.DWebBrowserEvents2_NavigateComplete2Event) Handles webBrowser.NavigateComplete2

        ' Shows the address the browser actually reached, which can differ from what was typed.
        cmbAddress.Text = e.uRL.ToString
        webBrowser.Focus()

    End Sub

    ''' <summary>
    ''' Exceptions from Navigate are swallowed, so a bad address just leaves the current page. The
    ''' blocking of local and network paths happens later, in BeforeNavigate2.
    ''' </summary>
    Friend Sub BrowseTo(ByVal URL As String)

        Try
            webBrowser.Navigate(URL)
        Catch ex As Exception
        End Try

    End Sub

#End Region

#Region "Window Open"

    Private Sub webBrowser_DocumentComplete(ByVal sender As Object, ByVal e As AxSHDocVw.DWebBrowserEvents2_DocumentCompleteEvent) Handles webBrowser.DocumentComplete
        ' picLogoStill was added to pnlLogo before picLogoAnimated at the same spot, so it sits in
        ' front. Hiding it in BeforeNavigate2 reveals the animation, and showing it here ends the
        ' animation.
        picLogoStill.Visible = True
        SetUIHandler()
    End Sub

    ''' <summary>
    ''' Stores the current size as LastSize so the new window's tmrShow_Tick opens at the same size.
    ''' A maximized window stores (0, 0), which makes the new window open maximized. The new form is
    ''' not shown here.
    ''' </summary>
    Friend Sub OpenNewWindow(ByVal URL As String)

        If WindowState = FormWindowState.Maximized Then
            My.Settings.LastSize = New Point(0, 0)
        Else
            My.Settings.LastSize = New Point(Me.Size)
        End If

        Dim frmNewWindow As New frmMain(WindowTypes.NewWindow)
        frmNewWindow.BrowseTo(URL)

    End Sub

    ''' <summary>
    ''' With a link under the cursor, both the favorite's name and its URL are the link's href.
    ''' Otherwise it uses the current page's name and address. The menu is reloaded afterwards so a
    ''' newly saved file appears.
    ''' </summary>
    Private Sub AddFavorite()

        Dim L As mshtml.HTMLAnchorElement = GetActiveBrowserObjectAnchorLink()
        Dim strName As String
        Dim strURL As String

        If Not L Is Nothing Then
            strName = L.href
            strURL = L.href
        Else
            strName = webBrowser.LocationName
            strURL = webBrowser.LocationURL
        End If

        Dim frmAddFav As New frmAddFavorite(strName, strURL)
        frmAddFav.ShowDialog()

        RefreshFavorites()

    End Sub

#End Region

#End Region

#Region "Menu"

#Region "Disable AutoCollapseOnClick To Allow Context Menus"

    ''' <summary>
    ''' Turns off auto-collapse on each context menu and two levels of its items. ItemClick
    ''' collapses these menus itself after running the command and only then clears
    ''' objActiveBrowserObject, so commands such as mOpen can still read the element under the
    ''' cursor.
    ''' </summary>
    Private Sub DisableAutoCollapseOnContextMenus()

        For Each I As DevComponents.DotNetBar.BaseItem In DotNetBarMenu.ContextMenus
            I.AutoCollapseOnClick = False
            For Each II As DevComponents.DotNetBar.BaseItem In I.SubItems
                II.AutoCollapseOnClick = False
                For Each III As DevComponents.DotNetBar.BaseItem In II.SubItems
                    III.AutoCollapseOnClick = False
                Next
            Next
        Next

    End Sub

#End Region

#Region "ItemClick"

    ''' <summary>
    ''' One handler dispatches by item name, so an item with the same name on a toolbar, a menu or a
    ''' context menu runs the same command. Sender types other than ButtonItem are ignored.
    ''' </summary>
    Private Sub DotNetBarMenu_ItemClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles DotNetBarMenu.ItemClick

        If TypeOf sender Is DevComponents.DotNetBar.ButtonItem Then
            Dim B As DevComponents.DotNetBar.ButtonItem = CType(sender, DevComponents.DotNetBar.ButtonItem)
            Select Case B.Name
                Case "mNewWindow"
                    OpenNewWindow(webBrowser.LocationURL)
                Case "mHome"
                    webBrowser.GoHome()
                Case "mSearch"
                    BrowseTo("http://www.google.com")
                Case "mCopy"
                    webBrowser.ExecWB(SHDocVw.OLECMDID.OLECMDID_COPY, SHDocVw.OLECMDEXECOPT.OLECMDEXECOPT_DODEFAULT)
                Case "mPaste"
                    If Not Convert.ToBoolean(Form.ModifierKeys And Keys.Control) Then _
                        webBrowser.ExecWB(SHDocVw.OLECMDID.OLECMDID_PASTE, SHDocVw.OLECMDEXECOPT.OLECMDEXECOPT_DODEFAULT)
                Case "mCut"
                    webBrowser.ExecWB(SHDocVw.OLECMDID.OLECMDID_CUT, SHDocVw.OLECMDEXECOPT.OLECMDEXECOPT_DODEFAULT)
                Case "mDelete"
                    webBrowser.ExecWB(SHDocVw.OLECMDID.OLECMDID_DELETE, SHDocVw.OLECMDEXECOPT.OLECMDEXECOPT_DODEFAULT)
                Case "mUndo"
                    webBrowser.ExecWB(SHDocVw.OLECMDID.OLECMDID_UNDO, SHDocVw.OLECMDEXECOPT.OLECMDEXECOPT_DODEFAULT)
                Case "mRefresh"
                    Try
                        webBrowser.Refresh2()
                    Catch
                    End Try
                Case "mStop"
                    ' Only acts while loading: it stops the page and steps back in history. The
                    ' exception GoBack raises when there is no earlier page is ignored.
                    If webBrowser.Busy Then
                        webBrowser.Stop()
                        Try
                            webBrowser.GoBack()
                        Catch
                        End Try
                    End If
                Case "mForward"
                    Try
                        webBrowser.GoForward()
                    Catch
                    End Try
                Case "mBack"
                    Try
                        GoingBack = True
                        webBrowser.GoBack()
                    Catch
                    End Try
                    GoingBack = False
                Case "mClose"
                    ' Sends the close command to the control before closing the form.
                    webBrowser.ExecWB(SHDocVw.OLECMDID.OLECMDID_CLOSE, SHDocVw.OLECMDEXECOPT.OLECMDEXECOPT_DODEFAULT)
                    Me.Close()
                Case "mFind"
                    webBrowser.ExecWB(SHDocVw.OLECMDID.OLECMDID_SHOWFIND, SHDocVw.OLECMDEXECOPT.OLECMDEXECOPT_DODEFAULT)
                Case "mSelectAll"
                    webBrowser.ExecWB(SHDocVw.OLECMDID.OLECMDID_SELECTALL, SHDocVw.OLECMDEXECOPT.OLECMDEXECOPT_DODEFAULT)
                Case "mPrint"
                    ' DONTPROMPTUSER prints straight away without the print dialog. The
                    ' context-menu print command below does the same.
                    webBrowser.ExecWB(SHDocVw.OLECMDID.OLECMDID_PRINT, SHDocVw.OLECMDEXECOPT.OLECMDEXECOPT_DONTPROMPTUSER)
                Case "mPrintFromContext"
                    webBrowser.ExecWB(SHDocVw.OLECMDID.OLECMDID_PRINT, SHDocVw.OLECMDEXECOPT.OLECMDEXECOPT_DONTPROMPTUSER)
                Case "mPrintPreview"
                    webBrowser.ExecWB(SHDocVw.OLECMDID.OLECMDID_PRINTPREVIEW, SHDocVw.OLECMDEXECOPT.OLECMDEXECOPT_DODEFAULT)
                Case "mPageSetup"
                    webBrowser.ExecWB(SHDocVw.OLECMDID.OLECMDID_PAGESETUP, SHDocVw.OLECMDEXECOPT.OLECMDEXECOPT_DODEFAULT)
                Case "mAddFavorite"
                    AddFavorite()
                Case "mFavoriteLink"
                    ' The Tag holds the shortcut's URL, as read from the file in RefreshFavorites.
                    If Not B.Tag Is Nothing Then BrowseTo(B.Tag.ToString)
                Case "mAbout"
                    Dim frm As New frmAbout
                    frm.ShowDialog(Me)
                Case "mToolbarStandardButtons"
                    B.Checked = Not B.Checked
                    DotNetBarMenu.Bars("barStandard").Visible = B.Checked
                Case "mToolbarGoogle"
                    B.Checked = Not B.Checked
                    DotNetBarMenu.Bars("barGoogle").Visible = B.Checked
                Case "mToolbarAddress"
                    B.Checked = Not B.Checked
                    DotNetBarMenu.Bars("barAddress").Visible = B.Checked
                Case "mStatusbar"
                    B.Checked = Not B.Checked
                    StatusBar1.Visible = B.Checked
                Case "mProperties"
                    webBrowser.ExecWB(SHDocVw.OLECMDID.OLECMDID_PROPERTIES, SHDocVw.OLECMDEXECOPT.OLECMDEXECOPT_DODEFAULT)

                Case "mCopyShortCut", "mPrintTarget"

                Case "mOpenInNewWindow"
                    Dim A As mshtml.HTMLAnchorElement = GetActiveBrowserObjectAnchorLink()
                    If Not A Is Nothing Then OpenNewWindow(A.href)

                Case "mFavoritesButton"
                    ' Period 0 makes the timer fire once, 1 ms later on a thread-pool thread.
                    ' ShowFavoritesPopup then moves to the UI thread to expand the button.
                    tmrShowFavorites = New Threading.Timer(AddressOf ShowFavoritesPopup, Nothing, 1, 0)

                Case "mAddressGo"
                    BrowseTo(cmbAddress.Text)

                Case "mOpen"
                    Dim A As mshtml.HTMLAnchorElement = GetActiveBrowserObjectAnchorLink()
                    If Not A Is Nothing Then BrowseTo(A.href)

            End Select

            'History
            If B.Name.StartsWith("mHistoryItem") Then
                ' History entries are sub-items of the mBack button.
                Dim P As DevComponents.DotNetBar.BaseItem = DotNetBarMenu.Bars("barStandard").Items("mBack")
                Dim intHistoryIndex As Integer = P.SubItems.IndexOf(B)
                ' Removes the clicked entry and every entry above it, going from high index to low
                ' so the lower indices stay valid. A click on index 2 removes 2, 1 and 0, and the
                ' browser then goes to the clicked entry's Tag.
                For I As Integer = intHistoryIndex To 0 Step -1
                    P.SubItems.Remove(I)
                Next
                P = Nothing
                BrowseTo(B.Tag.ToString)
            End If

            ' Items whose auto-collapse was turned off (the context menus) are closed here, and
            ' the element under the cursor is forgotten.
            If Not B.AutoCollapseOnClick Then
                objActiveBrowserObject = Nothing
                DevComponents.DotNetBar.BaseItem.CollapseAll(B)
            End If

        End If

    End Sub

    Private Delegate Sub delShowFavoritesPopup(ByVal state As Object)

    ''' <summary>
    ''' The first call comes on the timer's thread. InvokeRequired is then True, so it calls itself
    ''' again on the UI thread, and that second call opens the favorites drop-down.
    ''' </summary>
    Private Sub ShowFavoritesPopup(ByVal state As Object)

        tmrShowFavorites = Nothing
        If Me.InvokeRequired Then
            Me.Invoke(New delShowFavoritesPopup(AddressOf ShowFavoritesPopup), state)
        Else
            DotNetBarMenu.Bars("barStandard").Items("mFavoritesButton").Expanded = True
        End If

    End Sub

#End Region

#Region "Favorites"

    Private Function GetTopContextMenu(ByVal B As DevComponents.DotNetBar.ButtonItem) As DevComponents.DotNetBar.ButtonItem

        If Not B.Parent Is Nothing Then
            If Not B.Parent.AutoCollapseOnClick Then
                GetTopContextMenu = CType(B.Parent, DevComponents.DotNetBar.ButtonItem)
            Else
                If Not B.Parent.Parent Is Nothing Then
                    If Not B.Parent.Parent.AutoCollapseOnClick Then
                        GetTopContextMenu = CType(B.Parent.Parent, DevComponents.DotNetBar.ButtonItem)
                    End If
                End If
            End If
        End If

    End Function

    ''' <summary>
    ''' Keeps the first sub-item of the Favorites menu and deletes the rest by removing index 1
    ''' repeatedly. With 5 items, Count - 1 = 4 removals leave one. Each file directly in the user's
    ''' Favorites folder is then read as an INI file, and its InternetShortcut URL becomes the new
    ''' item's Tag; subfolders are not read.
    ''' </summary>
    Private Sub RefreshFavorites()

        With DotNetBarMenu.Bars("barMainMenu").Items("mFavorites").SubItems
            For I As Integer = 1 To .Count - 1
                .Remove(1)
            Next
        End With

        Dim FavoritesDir As New DirectoryInfo(modMain.FavoritesFolder)
        For Each F As FileInfo In FavoritesDir.GetFiles
            Dim INI As New clsINIReader(F.FullName)
            'Favorites
            Dim B As New DevComponents.DotNetBar.ButtonItem("mFavoriteLink")
            ' A file without an InternetShortcut URL key gets an empty string as its Tag.
            B.Tag = INI.ReadString("InternetShortcut", "URL", "")
            B.Text = Path.GetFileNameWithoutExtension(F.FullName)
            B.Icon = Me.icoFavorite
            ' Only the first favorite added, when just the kept item remains, starts a group, so a
            ' separator splits it from the kept item.
            If DotNetBarMenu.Bars("barMainMenu").Items("mFavorites").SubItems.Count = 1 Then B.BeginGroup = True
            DotNetBarMenu.Bars("barMainMenu").Items("mFavorites").SubItems.Add(B)
        Next

    End Sub

#End Region

#End Region

#Region "WebBrowser Control Events"

    ''' <summary>
    ''' Saves this window's size for the new one, as OpenNewWindow does. It then gives the control
    ''' the new form's browser through ppDisp, so the requested page opens in that form, which its
    ''' own tmrShow shows.
    ''' </summary>
    Private Sub webBrowser_NewWindow3(ByVal sender As Object, ByVal e As AxSHDocVw.DWebBrowserEvents2_NewWindow3Event) Handles webBrowser.NewWindow3

        If WindowState = FormWindowState.Maximized Then
            My.Settings.LastSize = New Point(0, 0)
        Else
            My.Settings.LastSize = New Point(Me.Size)
        End If

        Dim frmNewWindow As New frmMain(WindowTypes.NewWindow)
        e.ppDisp = frmNewWindow.webBrowser.Application

    End Sub

    Private Sub webBrowser_StatusTextChange(ByVal sender As Object, ByVal e As AxSHDocVw.DWebBrowserEvents2_StatusTextChangeEvent) Handles webBrowser.StatusTextChange
        ' Panel 0 is pnlStatus; the leading space keeps the text clear of its icon.
        StatusBar1.Panels(0).Text = " " & e.text
    End Sub

    Private Sub cmbAddress_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbAddress.Enter
        ' Selects the whole address when the box gets focus, so typing replaces it.
        cmbAddress.Select(0, cmbAddress.Text.Length)
    End Sub

    Private Sub webBrowser_OnMenuBar(ByVal sender As Object, ByVal e As AxSHDocVw.DWebBrowserEvents2_OnMenuBarEvent) Handles webBrowser.OnMenuBar
        ' The address bar and the search bar are shown only if the page's window features allow a
        ' menu bar and the user has their View menu items checked.
        DotNetBarMenu.Bars("barAddress").Visible = e.menuBar And CType(DotNetBarMenu.Bars("barMainMenu").Items("mView").SubItems("mToolbars").SubItems("mToolbarAddress"), DevComponents.DotNetBar.ButtonItem).Checked
        DotNetBarMenu.Bars("barMainMenu").Visible = e.menuBar
        DotNetBarMenu.Bars("barGoogle").Visible = e.menuBar And CType(DotNetBarMenu.Bars("barMainMenu").Items("mView").SubItems("mToolbars").SubItems("mToolbarGoogle"), DevComponents.DotNetBar.ButtonItem).Checked
    End Sub

    Private Sub webBrowser_ProgressChange(ByVal sender As Object, ByVal e As AxSHDocVw.DWebBrowserEvents2_ProgressChangeEvent) Handles webBrowser.ProgressChange

        ' A progressMax of 0 means loading has ended: the bar is hidden and the panel shrinks to
        ' 26. Otherwise the bar is laid over the pnlProgress panel. The panel is widened to the
        ' bar's width plus 5 (95 + 5 = 100) and the bar is placed one pixel right of pnlStatus.
        ' The new maximum comes first, and the value is kept within 0 and it: the engine's progress
        ' is -1 once the page is loaded.
        prgrsPageload.Maximum = e.progressMax
        prgrsPageload.Value = Math.Max(0, Math.Min(e.progress, e.progressMax))
        If e.progressMax = 0 Then
            prgrsPageload.Visible = False
            pnlProgress.Width = 26
        Else
            ' Follows the status bar's visibility, so the progress bar stays hidden while the
            ' status bar is hidden.
            prgrsPageload.Visible = StatusBar1.Visible
            pnlProgress.Width = prgrsPageload.Width + 5
            prgrsPageload.Left = pnlStatus.Width + 1
            prgrsPageload.Refresh()
        End If

    End Sub

    Private Sub webBrowser_WindowSetTop(ByVal sender As Object, ByVal e As AxSHDocVw.DWebBrowserEvents2_WindowSetTopEvent) Handles webBrowser.WindowSetTop
        ' This handler and the three below apply the window position and size a page asks for.
        Me.Top = e.top
    End Sub

    Private Sub webBrowser_WindowSetLeft(ByVal sender As Object, ByVal e As AxSHDocVw.DWebBrowserEvents2_WindowSetLeftEvent) Handles webBrowser.WindowSetLeft
        Me.Left = e.left
    End Sub

    Private Sub webBrowser_WindowSetHeight(ByVal sender As Object, ByVal e As AxSHDocVw.DWebBrowserEvents2_WindowSetHeightEvent) Handles webBrowser.WindowSetHeight
        Me.Height = e.height
    End Sub

    Private Sub webBrowser_WindowSetWidth(ByVal sender As Object, ByVal e As AxSHDocVw.DWebBrowserEvents2_WindowSetWidthEvent) Handles webBrowser.WindowSetWidth
        Me.Width = e.width
        ' A width set by the page marks this window as a pop-up, so its size is not saved on
        ' closing.
        WindowType = WindowTypes.Popup
    End Sub

    Private Sub webBrowser_WindowClosing(ByVal sender As Object, ByVal e As AxSHDocVw.DWebBrowserEvents2_WindowClosingEvent) Handles webBrowser.WindowClosing
        ' Closes the form when a page closes its own window.
        Me.Close()
    End Sub

    Private Sub webBrowser_WindowSetResizable(ByVal sender As Object, ByVal e As AxSHDocVw.DWebBrowserEvents2_WindowSetResizableEvent) Handles webBrowser.WindowSetResizable
        If e.resizable Then
            FormBorderStyle = FormBorderStyle.Sizable
        Else
            FormBorderStyle = FormBorderStyle.FixedSingle
        End If
        ' The maximize box is offered only when the window can be resized.
        MaximizeBox = FormBorderStyle = FormBorderStyle.Sizable
    End Sub

    Private Sub webBrowser_TitleChange(ByVal sender As Object, ByVal e As AxSHDocVw.DWebBrowserEvents2_TitleChangeEvent) Handles webBrowser.TitleChange
        Me.Text = e.text & " - Ixbetix Internet Explorer"
    End Sub

    Private Sub webBrowser_SetSecureLockIcon(ByVal sender As Object, ByVal e As AxSHDocVw.DWebBrowserEvents2_SetSecureLockIconEvent) Handles webBrowser.SetSecureLockIcon
        ' Any value above 0 is a secure level, and 0 means unsecure, so the cached lock icon shows
        ' only on secure pages.
        If e.secureLockIcon > 0 Then
            pnlSecureLock.Icon = icoSecureLock
        Else
            pnlSecureLock.Icon = Nothing
        End If
    End Sub

    Private Sub webBrowser_OnToolBar(ByVal sender As Object, ByVal e As AxSHDocVw.DWebBrowserEvents2_OnToolBarEvent) Handles webBrowser.OnToolBar
        ' The standard toolbar needs both the page's permission and the user's View menu check;
        ' the logo panel is shown and hidden with it.
        DotNetBarMenu.Bars("barStandard").Visible = e.toolBar And CType(DotNetBarMenu.Bars("barMainMenu").Items("mView").SubItems("mToolbars").SubItems("mToolbarStandardButtons"), DevComponents.DotNetBar.ButtonItem).Checked
        pnlLogo.Visible = DotNetBarMenu.Bars("barStandard").Visible
    End Sub

    Private Sub webBrowser_OnStatusBar(ByVal sender As Object, ByVal e As AxSHDocVw.DWebBrowserEvents2_OnStatusBarEvent) Handles webBrowser.OnStatusBar
        ' Keeps the View menu's status bar check in step with what the page asked for.
        CType(DotNetBarMenu.Bars("barMainMenu").Items("mView").SubItems("mStatusbar"), DevComponents.DotNetBar.ButtonItem).Checked = e.statusBar
        StatusBar1.Visible = e.statusBar
    End Sub

    Private Sub RefreshWebBrowser()
        ' Keeps the browser at the panel's top-left after any size change.
        webBrowser.Location = New Point(0, 0)
    End Sub

    Private Sub webBrowser_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles webBrowser.SizeChanged
        RefreshWebBrowser()
    End Sub

    Private Sub webBrowser_CommandStateChange(ByVal sender As Object, ByVal e As AxSHDocVw.DWebBrowserEvents2_CommandStateChangeEvent) Handles webBrowser.CommandStateChange

        Select Case e.command
            ' The control reports 2 for back and 1 for forward; the toolbar buttons' Enabled state
            ' is also what UpdateContextMenus copies into the context menus. The value -1 is a
            ' general command update and is ignored.
            Case 2 'GoBack
                DotNetBarMenu.Bars("barStandard").Items("mBack").Enabled = e.enable
            Case 1 'GoForward
                DotNetBarMenu.Bars("barStandard").Items("mForward").Enabled = e.enable
            Case -1
            Case Else
                MessageBox.Show(e.command & " == " & e.enable.ToString)
        End Select

    End Sub

    ''' <summary>
    ''' Registers a clsDocHostUIHandler for this form on the current document so the form can take
    ''' over context menus. UIHandlerCreated limits this to once per form.
    ''' </summary>
    Private Sub SetUIHandler()
        If Not UIHandlerCreated Then
            With CType(webBrowser.Document, clsIDoc.ICustomDoc)
                .SetUIHandler(New clsDocHostUIHandler(Me))
                UIHandlerCreated = True
            End With
        End If
    End Sub

    ''' <summary>
    ''' Called with the MSHTML menu kind and the element under the cursor. The element is stored for
    ''' the menu commands. Default (0) uses mContext0. Image (1) and link (5) use mContext5. Control
    ''' (2) and text selection (4) share mContext2, with print enabled only for a selection.
    ''' Any other kind, such as a scroll bar, uses mContext0 too.
    ''' </summary>
    Friend Sub ShowContextMenu(ByVal dwID As Integer, ByRef P As Point, ByVal pcmdtReserved As Object, ByVal pdispReserved As Object)

        objActiveBrowserObject = pdispReserved

        Select Case dwID
            Case 0
                UpdateContextMenus(DotNetBarMenu.ContextMenus("mContext0"))
                CType(DotNetBarMenu.ContextMenus("mContext0"), DevComponents.DotNetBar.ButtonItem).Popup(P)
            Case 1
                UpdateContextMenus(DotNetBarMenu.ContextMenus("mContext5"))
                CType(DotNetBarMenu.ContextMenus("mContext5"), DevComponents.DotNetBar.ButtonItem).Popup(P)
            Case 2
                UpdateContextMenus(DotNetBarMenu.ContextMenus("mContext2"))
                DotNetBarMenu.ContextMenus("mContext2").SubItems("mPrintFromContext").Enabled = False
                CType(DotNetBarMenu.ContextMenus("mContext2"), DevComponents.DotNetBar.ButtonItem).Popup(P)
            Case 4
                UpdateContextMenus(DotNetBarMenu.ContextMenus("mContext2"))
                DotNetBarMenu.ContextMenus("mContext2").SubItems("mPrintFromContext").Enabled = True
                CType(DotNetBarMenu.ContextMenus("mContext2"), DevComponents.DotNetBar.ButtonItem).Popup(P)
            Case 5
                UpdateContextMenus(DotNetBarMenu.ContextMenus("mContext5"))
                CType(DotNetBarMenu.ContextMenus("mContext5"), DevComponents.DotNetBar.ButtonItem).Popup(P)
            Case Else
                ' Other kinds, such as a scroll bar, get the page's menu.
                UpdateContextMenus(DotNetBarMenu.ContextMenus("mContext0"))
                CType(DotNetBarMenu.ContextMenus("mContext0"), DevComponents.DotNetBar.ButtonItem).Popup(P)
        End Select

    End Sub

    ''' <summary>
    ''' Enables each item present in the given menu from the control's current command status. Back
    ''' and forward are copied from the toolbar buttons, and the open items depend on whether a link
    ''' is under the cursor. Contains checks are needed because each menu holds a different set of
    ''' items.
    ''' </summary>
    Private Sub UpdateContextMenus(ByVal B As DevComponents.DotNetBar.ButtonItem)

        ' QueryStatusWB returns flags, and only the enabled bit decides the item's state.
        Dim bolCut As Boolean = Convert.ToBoolean(webBrowser.QueryStatusWB(SHDocVw.OLECMDID.OLECMDID_CUT) And SHDocVw.OLECMDF.OLECMDF_ENABLED)
        Dim bolPaste As Boolean = Convert.ToBoolean(webBrowser.QueryStatusWB(SHDocVw.OLECMDID.OLECMDID_PASTE) And SHDocVw.OLECMDF.OLECMDF_ENABLED)
        Dim bolCopy As Boolean = Convert.ToBoolean(webBrowser.QueryStatusWB(SHDocVw.OLECMDID.OLECMDID_COPY) And SHDocVw.OLECMDF.OLECMDF_ENABLED)
        Dim bolUndo As Boolean = Convert.ToBoolean(webBrowser.QueryStatusWB(SHDocVw.OLECMDID.OLECMDID_UNDO) And SHDocVw.OLECMDF.OLECMDF_ENABLED)
        Dim bolDelete As Boolean = Convert.ToBoolean(webBrowser.QueryStatusWB(SHDocVw.OLECMDID.OLECMDID_DELETE) And SHDocVw.OLECMDF.OLECMDF_ENABLED)
        Dim bolProperties As Boolean = Convert.ToBoolean(webBrowser.QueryStatusWB(SHDocVw.OLECMDID.OLECMDID_PROPERTIES) And SHDocVw.OLECMDF.OLECMDF_ENABLED)
        Dim bolLinkAtCursor As Boolean = Not GetActiveBrowserObjectAnchorLink() Is Nothing

        Dim bolBack As Boolean = DotNetBarMenu.Bars("barStandard").Items("mBack").Enabled
        Dim bolForward As Boolean = DotNetBarMenu.Bars("barStandard").Items("mForward").Enabled

        If B.SubItems.Contains("mOpen") Then B.SubItems("mOpen").Enabled = bolLinkAtCursor
        If B.SubItems.Contains("mOpenInNewWindow") Then B.SubItems("mOpenInNewWindow").Enabled = bolLinkAtCursor
        If B.SubItems.Contains("mProperties") Then B.SubItems("mProperties").Enabled = bolProperties
        If B.SubItems.Contains("mBack") Then B.SubItems("mBack").Enabled = bolBack
        If B.SubItems.Contains("mForward") Then B.SubItems("mForward").Enabled = bolForward
        If B.SubItems.Contains("mCut") Then B.SubItems("mCut").Enabled = bolCut
        If B.SubItems.Contains("mPaste") Then B.SubItems("mPaste").Enabled = bolPaste
        If B.SubItems.Contains("mCopy") Then B.SubItems("mCopy").Enabled = bolCopy
        If B.SubItems.Contains("mUndo") Then B.SubItems("mUndo").Enabled = bolUndo
        If B.SubItems.Contains("mDelete") Then B.SubItems("mDelete").Enabled = bolDelete

    End Sub

    ''' <summary>
    ''' The link that the element under the cursor (objActiveBrowserObject) is, else Nothing.
    ''' </summary>
    Private Function GetActiveBrowserObjectAnchorLink() As mshtml.HTMLAnchorElement
        Return TryCast(objActiveBrowserObject, mshtml.HTMLAnchorElement)
    End Function

    Private Sub webBrowser_PropertyChange(ByVal sender As Object, ByVal e As AxSHDocVw.DWebBrowserEvents2_PropertyChangeEvent) Handles webBrowser.PropertyChange

    End Sub

#End Region

#Region "Context Menu Handling"

    Private Sub frmMain_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseDown
        If e.Button = MouseButtons.Right Then CType(DotNetBarMenu.Bars("barMainMenu").Items("mEdit"), DevComponents.DotNetBar.ButtonItem).Popup(New Point(e.X, e.Y))
    End Sub

    Private Sub webBrowser_BeforeNavigate2(ByVal sender As Object, ByVal e As AxSHDocVw.DWebBrowserEvents2_BeforeNavigate2Event) Handles webBrowser.BeforeNavigate2

        ' Hiding the still logo uncovers the animated one until DocumentComplete.
        picLogoStill.Visible = False

        If Not URLIsValid(e.uRL.ToString) Then
            e.cancel = True
            MessageBox.Show("The entered URL is not valid." & Environment.NewLine & "Please try again.", "Invalid URL", MessageBoxButtons.OK, MessageBoxIcon.Information)
        ElseIf GoingBack Then
            ' The page returned to is the newest of the back button's history items.
            With DotNetBarMenu.Bars("barStandard").Items("mBack").SubItems
                If .Count > 0 Then .Remove(0)
            End With
        ElseIf webBrowser.LocationURL <> "" AndAlso e.uRL.ToString <> "" Then
            ' The page being left becomes the newest of the back button's history items.
            Dim H As New DevComponents.DotNetBar.ButtonItem("mHistoryItem", webBrowser.LocationName)
            H.Tag = webBrowser.LocationURL
            DotNetBarMenu.Bars("barStandard").Items("mBack").SubItems.Insert(0, H)
        End If

    End Sub

    Private Function URLIsValid(ByVal U As String) As Boolean

        U = U.Trim

        If U.ToLower.StartsWith("file:") Then
            Return False
        ElseIf U.IndexOf(":\") > -1 And U.IndexOf(":\") < 10 Then
            Return False
        ElseIf U.StartsWith("\\") Then
            Return False
        End If

        Return True

    End Function

#End Region

#Region "Menu Control Events"

    ''' <summary>
    ''' Each time the favorites button drops down, its items are rebuilt from clones of the main
    ''' Favorites menu's items, kept item included, so both lists always match what RefreshFavorites
    ''' last loaded.
    ''' </summary>
    Private Sub DotNetBarMenu_PopupOpen(ByVal sender As Object, ByVal e As DevComponents.DotNetBar.PopupOpenEventArgs) Handles DotNetBarMenu.PopupOpen

        If TypeOf sender Is DevComponents.DotNetBar.ButtonItem Then
            With CType(sender, DevComponents.DotNetBar.ButtonItem)
                Select Case .Name
                    Case "mFavoritesButton"
                        .SubItems.Clear()
                        For Each II As DevComponents.DotNetBar.BaseItem In DotNetBarMenu.Bars("barMainMenu").Items("mFavorites").SubItems
                            .SubItems.Add(II.Clone())
                        Next
                End Select
            End With
        End If

    End Sub

    Private Sub DotNetBarMenu_PopupClose(ByVal sender As Object, ByVal e As System.EventArgs) Handles DotNetBarMenu.PopupClose
        ' Forgets the element under the cursor once any popup closes.
        objActiveBrowserObject = Nothing
    End Sub

#End Region

#Region "Form Control Events"

    ''' <summary>
    ''' Set while either resize handler is resizing, so that the panel-to-browser and
    ''' browser-to-form size updates do not trigger each other in a loop.
    ''' </summary>
    Private bolResizingBrowser As Boolean

    Private Sub pnlBrowser_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles pnlBrowser.Resize
        bolResizingBrowser = True
        ' Fits the browser to the panel, which fills the area between the toolbars and the status
        ' bar.
        webBrowser.Size = pnlBrowser.Size
        bolResizingBrowser = False
    End Sub

    Private Sub webBrowser_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles webBrowser.Resize
        ' A browser size change that did not come from the panel handler becomes the form's client
        ' size. A maximized or minimized window is restored to normal so that size takes effect.
        If Not bolResizingBrowser Then
            bolResizingBrowser = True
            Me.ClientSize = New Size(webBrowser.Width, webBrowser.Height)
            If WindowState = FormWindowState.Maximized Or WindowState = FormWindowState.Minimized Then WindowState = FormWindowState.Normal
            bolResizingBrowser = False
        End If
    End Sub

    Private Sub frmMain_MouseWheel(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseWheel
        Try
            ' Gives the page focus so the wheel scrolls the page; the error raised when no
            ' document is loaded is ignored.
            CType(webBrowser.Document, mshtml.HTMLDocumentClass).focus()
        Catch
        End Try
    End Sub

    Private Sub frmMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Navigates at load only if the address box already holds text.
        If cmbAddress.Text.Length > 0 Then BrowseTo(cmbAddress.Text)
    End Sub

    Private Sub frmMain_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing

        ' The browser control is disposed first. Every window except a pop-up then saves its size,
        ' or (0, 0) when maximized, for the next window to use.
        webBrowser.Dispose()

        If WindowType <> WindowTypes.Popup Then
            If WindowState = FormWindowState.Maximized Then
                My.Settings.LastSize = New Point(0, 0)
            Else
                My.Settings.LastSize = New Point(Me.Size)
            End If
        End If

    End Sub

    Private Sub tmrShow_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrShow.Tick
        ' Stopped on its first tick, so this runs once per form, soon after it was built. Main and
        ' new windows take ForceStartSize, else LastSize, else open maximized. Pop-ups keep the
        ' size the page set.
        tmrShow.Stop()

        Select Case WindowType
            Case WindowTypes.Main, WindowTypes.NewWindow
                If Not My.Settings.ForceStartSize.Equals(New Point(0, 0)) Then
                    Me.Size = New Drawing.Size(My.Settings.ForceStartSize)
                ElseIf Not My.Settings.LastSize.Equals(New Point(0, 0)) Then
                    Me.Size = New Drawing.Size(My.Settings.LastSize)
                Else
                    WindowState = FormWindowState.Maximized
                End If
        End Select

        ' Each form shown here counts once; frmMain_Closed takes it off again.
        WindowCount += 1
        Me.Show()
    End Sub

#End Region

    Private Sub webBrowser_DownloadBegin(ByVal sender As Object, ByVal e As System.EventArgs) Handles webBrowser.DownloadBegin
        ' The UI handler is also installed here because the document can exist before
        ' DocumentComplete.
        SetUIHandler()
    End Sub

    Private Sub webBrowser_FileDownload(ByVal sender As Object, ByVal e As AxSHDocVw.DWebBrowserEvents2_FileDownloadEvent) Handles webBrowser.FileDownload
    End Sub

    Private Sub frmMain_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Closed
        ' The handler detaches itself, so a later Closed event on the same form cannot reduce the
        ' count twice.
        RemoveHandler Me.Closed, AddressOf Me.frmMain_Closed
        WindowCount -= 1
        ' When the last counted window closes, the application exits and End stops the process at
        ' once.
        If WindowCount = 0 Then
            Application.Exit()
            End
        End If
    End Sub

    Private Sub webBrowser_HandleDestroyed(ByVal sender As Object, ByVal e As System.EventArgs) Handles webBrowser.HandleDestroyed
        ' When the browser's window handle goes away, the form closes too. Pending messages are
        ' handled first, and the Destroying flag stops the nested Close from coming back in here.
        If Not Destroying Then
            Destroying = True
            Application.DoEvents()
            Me.Close()
            Destroying = False
        End If
    End Sub

End Class
