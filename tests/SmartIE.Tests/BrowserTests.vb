' Drives the browser's windows from xUnit tests. UI's shared constructor starts an HttpListener on
' a fixed loopback port, serving three kinds of page. It also starts a background STA thread that
' runs a message loop and owns a hidden control. Every read or change of a form goes through Run
' or Post, which marshal onto that thread through the control's Invoke or BeginInvoke. WaitFor
' polls a condition on that thread, because page loads and new windows finish asynchronously. Each
' BrowserTests instance opens a fresh main window and Dispose closes every open one; all tests
' share the process-wide window count and the favorites folder.
Imports System.Net
Imports System.Reflection
Imports System.Threading

''' <summary>
''' Runs the SmartIE windows on one UI thread with its own message loop, as the program does, and serves the
''' test pages on loopback; the search bar's fixed address reaches the same server through http_proxy.
''' </summary>
Public Class UI

    Public Const Port As Integer = 18031
    Public Shared ReadOnly Root As String = "http://127.0.0.1:" & Port & "/"
    ''' <summary>
    ''' The current process id is part of the name, so separate test processes get separate
    ''' favorites folders.
    ''' </summary>
    Public Shared ReadOnly Favorites As String = Path.Combine(Path.GetTempPath, "SmartIE.Tests." & Process.GetCurrentProcess.Id)
    Private Shared Ctl As Control

    Shared Sub New()
        ' The default-browser prompt would wait for an answer.
        SmartIE.My.MySettings.Default("CheckDefaultBrowser") = False
        ' Requests to the search bar's fixed address are sent to Root, where Serve answers
        ' "/search".
        Environment.SetEnvironmentVariable("http_proxy", Root)
        ' Mono names no Favorites folder: SmartIE then uses the one under the application data folder.
        Environment.SetEnvironmentVariable("XDG_CONFIG_HOME", Favorites)
        Dim Listener As New HttpListener
        ' The wildcard host accepts a request whatever Host header it carries, so proxied requests
        ' that name another site's host still reach this listener.
        Listener.Prefixes.Add("http://*:" & Port & "/")
        Listener.Start()
        Dim Server As New Thread(Sub() Serve(Listener))
        ' A background thread does not keep the test process alive; Serve loops forever.
        Server.IsBackground = True
        Server.Start()

        ' The shared constructor blocks on Ready until the control's handle exists. Invoke and
        ' BeginInvoke need a created handle, so Run would fail if it were called earlier.
        Dim Ready As New ManualResetEvent(False)
        Dim C As Control = Nothing
        Dim T As New Thread(
            Sub()
                C = New Control
                C.CreateControl()
                ' A window of the tests' own keeps the count above 0, so closing SmartIE's windows never ends the runner.
                SmartIE.modMain.WindowCount += 1
                Ready.Set()
                ' Runs a message loop with no main form. Every window that Run or Post creates on
                ' this thread is pumped here.
                Application.Run()
            End Sub)
        T.IsBackground = True
        ' STA is required for the ActiveX web browser that the windows host.
        T.SetApartmentState(ApartmentState.STA)
        T.Start()
        Ready.WaitOne()
        ' C is assigned inside the thread's lambda, and it is read only after WaitOne, when the
        ' assignment has happened.
        Ctl = C
    End Sub

    ''' <summary>Page /a links to /b (also with target _blank); a search answers with its query as the title.</summary>
    Private Shared Sub Serve(ByVal Listener As HttpListener)
        Do
            Dim C As HttpListenerContext = Listener.GetContext
            Dim strHTML As String
            ' For example "/search?q=red apples" gives the title "Search red apples", which the
            ' search test waits for. Any path other than /search and /a, such as /c, gets the Page
            ' B answer.
            If C.Request.Url.AbsolutePath = "/search" Then
                strHTML = "<title>Search " & C.Request.QueryString("q") & "</title>Results"
            ElseIf C.Request.Url.AbsolutePath = "/a" Then
                strHTML = "<html><head><title>Page A</title></head><body><p>First page</p><a href=""/b"">Go to B</a> <a href=""/b"" target=""_blank"">B in a new window</a> <a href=""javascript:void(0)"">Run a script</a></body></html>"
            Else
                strHTML = "<title>Page B</title><p>Second page</p>"
            End If
            Dim B() As Byte = Text.Encoding.UTF8.GetBytes(strHTML)
            C.Response.ContentType = "text/html; charset=utf-8"
            C.Response.ContentLength64 = B.Length
            C.Response.OutputStream.Write(B, 0, B.Length)
            C.Response.Close()
        Loop
    End Sub

    Public Shared Function Run(Of T)(ByVal F As Func(Of T)) As T
        ' Invoke blocks until F has run on the UI thread and returns its result as Object; CType
        ' converts it back to T.
        Return CType(Ctl.Invoke(F), T)
    End Function

    Public Shared Sub Run(ByVal A As Action)
        Ctl.Invoke(A)
    End Sub

    ''' <summary>Starts the action on the UI thread without waiting, for one that opens a modal dialog.</summary>
    Public Shared Sub Post(ByVal A As Action)
        ' BeginInvoke returns at once. A modal dialog runs its own loop on the UI thread, so
        ' Invoke would block until the dialog closed, while the test thread must keep polling.
        Ctl.BeginInvoke(A)
    End Sub

    Public Shared Sub WaitFor(ByVal F As Func(Of Boolean), ByVal What As String)
        ' The deadline is 20 seconds from the call. Each check runs through Run because form state
        ' must be read on the UI thread, and the test thread sleeps 50 ms between checks.
        Dim Limit As Date = Now.AddSeconds(20)
        Do Until Run(F)
            If Now > Limit Then Throw New TimeoutException("Waiting for: " & What)
            Thread.Sleep(50)
        Loop
    End Sub

    Public Shared Function OpenForm(Of T As Form)(ByVal Match As Func(Of T, Boolean)) As T
        ' Returns Nothing when no open form of type T matches, so callers can poll it inside
        ' WaitFor.
        Return Run(Function() Application.OpenForms.OfType(Of T).FirstOrDefault(Match))
    End Function

    ''' <summary>Raises a control's protected event (OnKeyDown, OnMouseUp, OnLinkClicked) as the user's key or click does.</summary>
    Public Shared Sub Raise(ByVal C As Control, ByVal Method As String, ByVal E As EventArgs)
        ' NonPublic or Instance finds the protected On* method. A misspelt name makes GetMethod
        ' return Nothing, and the Invoke then throws.
        Run(Sub() C.GetType.GetMethod(Method, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(C, New Object() {E}))
    End Sub

End Class

Public Class BrowserTests
    Implements IDisposable

    Private ReadOnly frm As SmartIE.frmMain

    Public Sub New()
        ' A new main window for each test, since xUnit builds a new instance per test.
        frm = NewWindow(SmartIE.frmMain.WindowTypes.Main)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        UI.Run(Sub()
                   ' ToArray copies the list first, because closing a form removes it from
                   ' OpenForms while the loop runs.
                   For Each F As SmartIE.frmMain In Application.OpenForms.OfType(Of SmartIE.frmMain).ToArray
                       F.Close()
                   Next
               End Sub)
    End Sub

    Private Shared Function NewWindow(ByVal WindowType As SmartIE.frmMain.WindowTypes) As SmartIE.frmMain
        Dim F As SmartIE.frmMain = UI.Run(Function() New SmartIE.frmMain(WindowType))
        ' Returns only once the window reports Visible, so no test acts on a window that is not
        ' yet shown.
        UI.WaitFor(Function() F.Visible, "the window shown")
        Return F
    End Function

    ''' <summary>
    ''' The first name is looked up in the bar's Items and each later one in the previous item's
    ''' SubItems. For example "mView", "mToolbars", "mToolbarAddress" reaches the address-bar
    ''' toggle.
    ''' </summary>
    Private Shared Function Item(ByVal F As SmartIE.frmMain, ByVal Bar As String, ByVal ParamArray Names() As String) As DevComponents.DotNetBar.BaseItem
        Return UI.Run(Function()
                          Dim I As DevComponents.DotNetBar.BaseItem = F.DotNetBarMenu.Bars(Bar).Items(Names(0))
                          For Each N As String In Names.Skip(1)
                              I = I.SubItems(N)
                          Next
                          Return I
                      End Function)
    End Function

    Private Shared Sub Click(ByVal I As DevComponents.DotNetBar.BaseItem)
        UI.Run(Sub() I.RaiseClick())
    End Sub

    Private Shared Sub Browse(ByVal F As SmartIE.frmMain, ByVal URL As String)
        UI.Run(Sub() F.BrowseTo(URL))
        ' LocationURL can already equal the target while the page is still loading, so the wait
        ' also requires Busy to be false.
        UI.WaitFor(Function() F.webBrowser.LocationURL = URL AndAlso Not F.webBrowser.Busy, URL)
    End Sub

    <Fact>
    Public Sub AddressBarGoShowsPageAddressAndTitle()
        UI.Run(Sub() frm.cmbAddress.Text = UI.Root & "a")
        Click(Item(frm, "barAddress", "mAddressGo"))
        ' The title is the page's own title followed by the window's fixed suffix.
        UI.WaitFor(Function() frm.Text = "Page A - Ixbetix Internet Explorer", "the title")
        Assert.Equal(UI.Root & "a", UI.Run(Function() frm.cmbAddress.Text))
    End Sub

    <Fact>
    Public Sub FileDriveAndUNCAddressesAreRefused()
        Browse(frm, UI.Root & "a")
        For Each strURL As String In {"file:///etc/hosts", "C:\boot.ini", "\\server\share\page.htm"}
            ' Post is used because the refusal is a modal dialog titled "Invalid URL". After
            ' closing it, the browser must still be at page A.
            UI.Post(Sub() frm.BrowseTo(strURL))
            UI.WaitFor(Function() UI.OpenForm(Of Form)(Function(F) F.Text = "Invalid URL") IsNot Nothing, "the refusal of " & strURL)
            UI.Run(Sub() UI.OpenForm(Of Form)(Function(F) F.Text = "Invalid URL").Close())
            Assert.Equal(UI.Root & "a", UI.Run(Function() frm.webBrowser.LocationURL))
        Next
    End Sub

    <Fact>
    Public Sub BackAndForwardAreEnabledAndGo()
        Browse(frm, UI.Root & "a")
        Assert.False(UI.Run(Function() Item(frm, "barStandard", "mBack").Enabled))
        Browse(frm, UI.Root & "b")
        Dim Back As DevComponents.DotNetBar.BaseItem = Item(frm, "barStandard", "mBack")
        Assert.True(UI.Run(Function() Back.Enabled))
        ' The page left is the newest history item under the back button.
        Assert.Equal(UI.Root & "a", UI.Run(Function() Back.SubItems(0).Tag.ToString))

        Click(Back)
        UI.WaitFor(Function() frm.Text = "Page A - Ixbetix Internet Explorer", "back at page A")
        UI.WaitFor(Function() Item(frm, "barStandard", "mForward").Enabled, "forward enabled")
        Click(Item(frm, "barStandard", "mForward"))
        UI.WaitFor(Function() frm.Text = "Page B - Ixbetix Internet Explorer", "forward at page B")
    End Sub

    <Fact>
    Public Sub BackDropDownListsThePagesBackReturnsTo()
        Browse(frm, UI.Root & "a")
        Browse(frm, UI.Root & "b")
        Browse(frm, UI.Root & "c")
        Dim Back As DevComponents.DotNetBar.BaseItem = Item(frm, "barStandard", "mBack")
        Click(Back)
        UI.WaitFor(Function() frm.webBrowser.LocationURL = UI.Root & "b" AndAlso Not frm.webBrowser.Busy, "back at page B")
        ' Reads the Tag of every item under the back button each time it is called, so the list
        ' can be compared before and after the Enter below.
        Dim Entries As Func(Of String()) = Function() Back.SubItems.Cast(Of DevComponents.DotNetBar.BaseItem).Select(Function(I) I.Tag.ToString).ToArray
        Dim Listed() As String = UI.Run(Entries)
        Assert.Equal(UI.Root & "a", Listed(0))
        ' Enter on an empty address bar goes nowhere and adds nothing.
        UI.Run(Sub() frm.cmbAddress.Text = "")
        ' Raise calls OnKeyDown directly, as a key press would.
        UI.Raise(frm.cmbAddress, "OnKeyDown", New KeyEventArgs(Keys.Enter))
        Assert.Equal(Listed, UI.Run(Entries))
    End Sub

    <Fact>
    Public Sub SearchBoxKeepsItsSizeAndEnterShowsTheAnswerPage()
        ' The designer's 144 pixels, scaled by Mono like the rest of the form.
        Assert.True(UI.Run(Function() frm.txtGoogleSearch.Width) >= 144)
        UI.Run(Sub()
                   frm.txtGoogleSearch.Focus()
                   frm.txtGoogleSearch.Text = "red apples"
               End Sub)
        UI.Raise(frm.txtGoogleSearch, "OnKeyDown", New KeyEventArgs(Keys.Enter))
        UI.WaitFor(Function() frm.Text = "Search red apples - Ixbetix Internet Explorer", "the search page")
        ' The space in the query is encoded as "+".
        Assert.EndsWith("&q=red+apples", UI.Run(Function() frm.cmbAddress.Text))
        ' 10 is the length of "red apples", so the whole search text is selected after the search.
        Assert.Equal(10, UI.Run(Function() frm.txtGoogleSearch.SelectionLength))
    End Sub

    <Fact>
    Public Sub AJavascriptLinkDoesNothing()
        Browse(frm, UI.Root & "a")
        ' LinkLabelLinkClickedEventArgs(Nothing) carries no link; the test checks that the click
        ' leaves the address unchanged and the browser not busy.
        UI.Raise(PagePart(frm, "Run a script"), "OnLinkClicked", New LinkLabelLinkClickedEventArgs(Nothing))
        Assert.Equal(UI.Root & "a", UI.Run(Function() frm.webBrowser.LocationURL))
        Assert.False(UI.Run(Function() frm.webBrowser.Busy))
    End Sub

    <Fact>
    Public Sub ViewItemsHideAndShowTheirBars()
        Dim AddressBar As DevComponents.DotNetBar.BaseItem = Item(frm, "barMainMenu", "mView", "mToolbars", "mToolbarAddress")
        Click(AddressBar)
        Assert.False(UI.Run(Function() frm.cmbAddress.Visible))
        Click(AddressBar)
        Assert.True(UI.Run(Function() frm.cmbAddress.Visible))

        Dim StatusBar As DevComponents.DotNetBar.BaseItem = Item(frm, "barMainMenu", "mView", "mStatusbar")
        Click(StatusBar)
        Assert.False(UI.Run(Function() frm.StatusBar1.Visible))
        Click(StatusBar)
        Assert.True(UI.Run(Function() frm.StatusBar1.Visible))
    End Sub

    Private Shared Function PagePart(ByVal F As SmartIE.frmMain, ByVal Text As String) As Control
        ' Looks among the children of the browser's first child control for the one whose Text
        ' equals the link text; First throws when none matches.
        Return UI.Run(Function() F.webBrowser.Controls(0).Controls.Cast(Of Control).First(Function(C) C.Text = Text))
    End Function

    Private Shared Function OtherWindow(ByVal F As SmartIE.frmMain, ByVal URL As String) As SmartIE.frmMain
        ' Waits for a visible window other than F whose address is URL, then returns the first
        ' window other than F.
        UI.WaitFor(Function() UI.OpenForm(Of SmartIE.frmMain)(Function(W) W IsNot F AndAlso W.Visible AndAlso W.webBrowser.LocationURL = URL) IsNot Nothing, "a new window at " & URL)
        Return UI.OpenForm(Of SmartIE.frmMain)(Function(W) W IsNot F)
    End Function

    ''' <summary>
    ''' The size a window given that size before it is first shown has once shown: Mono scales the designer's
    ''' AutoScaleBaseSize to its own fonts.
    ''' </summary>
    Private Shared Function ShownSize(ByVal Size As Size) As Size
        ' The expected size is measured on this platform rather than fixed at 700x500. The
        ' one-second sleep gives the shown form time to apply its scaling before its size is read.
        Dim F As Form = UI.Run(Function() New Form With {.AutoScaleBaseSize = New Size(5, 13), .Size = Size})
        UI.Run(Sub() F.Show())
        Threading.Thread.Sleep(1000)
        Return UI.Run(Function()
                          F.Close()
                          Return F.Size
                      End Function)
    End Function

    <Fact>
    Public Sub FavoritesAreListedOpenedAndAdded()
        Dim strFolder As String = Path.Combine(UI.Favorites, "Favorites")
        Directory.CreateDirectory(strFolder)
        ' A minimal internet shortcut file whose name, without ".url", is the text the Favorites
        ' menu is expected to show.
        File.WriteAllText(Path.Combine(strFolder, "Page B.url"), "[InternetShortcut]" & vbCrLf & "URL=" & UI.Root & "b" & vbCrLf)
        Dim F As SmartIE.frmMain = NewWindow(SmartIE.frmMain.WindowTypes.NewWindow)
        Dim Favorites As DevComponents.DotNetBar.BaseItem = Item(F, "barMainMenu", "mFavorites")
        Click(UI.Run(Function() Favorites.SubItems.Cast(Of DevComponents.DotNetBar.BaseItem).First(Function(I) I.Text = "Page B")))
        UI.WaitFor(Function() F.webBrowser.LocationURL = UI.Root & "b" AndAlso Not F.webBrowser.Busy, "the favorite's page")

        ' Post, because the add-favorite dialog is modal.
        UI.Post(Sub() Favorites.SubItems("mAddFavorite").RaiseClick())
        UI.WaitFor(Function() UI.OpenForm(Of SmartIE.frmAddFavorite)(Function(D) D.Visible) IsNot Nothing, "the add-favorite dialog")
        UI.Run(Sub()
                   Dim D As SmartIE.frmAddFavorite = UI.OpenForm(Of SmartIE.frmAddFavorite)(Function(X) True)
                   Assert.Equal("Page B", D.txtName.Text)
                   D.txtName.Text = "Second"
                   D.btnOK.PerformClick()
               End Sub)
        UI.WaitFor(Function() Favorites.SubItems.Cast(Of DevComponents.DotNetBar.BaseItem).Any(Function(I) I.Text = "Second" AndAlso I.Tag.ToString = UI.Root & "b"), "the added favorite listed")
        ' The new favorite is checked both in the menu and in the "Second.url" file written to the
        ' folder.
        Assert.Equal(UI.Root & "b", New SmartIE.clsINIReader(Path.Combine(strFolder, "Second.url")).ReadString("InternetShortcut", "URL", ""))
    End Sub

    <Fact>
    Public Sub NewWindowsKeepTheSizeAndClosingThemCountsDown()
        Browse(frm, UI.Root & "a")
        UI.Run(Sub()
                   frm.WindowState = FormWindowState.Normal
                   frm.Size = New Size(700, 500)
               End Sub)
        ' For example, with a count of n: the new window makes it n+1 and closing it gives n
        ' again. The _blank link makes it n+1 once more, and closing frm brings it back to n.
        Dim intCount As Integer = UI.Run(Function() SmartIE.modMain.WindowCount)

        ' From the menu
        Click(Item(frm, "barMainMenu", "mFile", "mNewWindow"))
        Dim F2 As SmartIE.frmMain = OtherWindow(frm, UI.Root & "a")
        Dim Expected As Size = ShownSize(New Size(700, 500))
        UI.WaitFor(Function() F2.Size = Expected, "the new window at " & Expected.ToString & ", not " & F2.Size.ToString)
        Assert.Equal(intCount + 1, UI.Run(Function() SmartIE.modMain.WindowCount))
        UI.Run(Sub() F2.Close())
        Assert.Equal(intCount, UI.Run(Function() SmartIE.modMain.WindowCount))

        ' When the page asks for one (a link with target _blank)
        Dim Link As LinkLabel = CType(PagePart(frm, "B in a new window"), LinkLabel)
        UI.Raise(Link, "OnLinkClicked", New LinkLabelLinkClickedEventArgs(Nothing))
        Dim F3 As SmartIE.frmMain = OtherWindow(frm, UI.Root & "b")
        UI.WaitFor(Function() F3.Size = Expected, "the new window at " & Expected.ToString & ", not " & F3.Size.ToString)
        UI.Run(Sub() frm.Close())
        Assert.Equal(intCount, UI.Run(Function() SmartIE.modMain.WindowCount))
    End Sub

    <Fact>
    Public Sub RightClickOnALinkOffersToOpenItInANewWindow()
        Browse(frm, UI.Root & "a")
        ' Right button, one click, at x 3, y 3, with no wheel delta.
        UI.Raise(PagePart(frm, "Go to B"), "OnMouseUp", New MouseEventArgs(MouseButtons.Right, 1, 3, 3, 0))
        Dim Menu As DevComponents.DotNetBar.BaseItem = UI.Run(Function() frm.DotNetBarMenu.ContextMenus("mContext5"))
        UI.WaitFor(Function() Menu.Expanded, "the link's context menu")
        Assert.True(UI.Run(Function() Menu.SubItems("mOpen").Enabled))
        Click(UI.Run(Function() Menu.SubItems("mOpenInNewWindow")))
        OtherWindow(frm, UI.Root & "b")
        ' Choosing an item must also close the context menu.
        Assert.False(UI.Run(Function() Menu.Expanded))
    End Sub

    <Fact>
    Public Sub AMenuKindWithNoMenuOfItsOwnGetsThePageMenu()
        Browse(frm, UI.Root & "a")
        ' 12 is the engine's kind for a right-click on the vertical scroll bar.
        UI.Run(Function() New SmartIE.clsDocHostUIHandler(frm).ShowContextMenu(12, New mshtml.tagPOINT With {.x = 50, .y = 50}, Nothing, Nothing))
        Dim Menu As DevComponents.DotNetBar.BaseItem = UI.Run(Function() frm.DotNetBarMenu.ContextMenus("mContext0"))
        UI.WaitFor(Function() Menu.Expanded, "the page's context menu")
        UI.Run(Sub() Menu.Expanded = False)
    End Sub

    ''' <summary>The engine's progress can pass the maximum it gave before, and is -1 once the page is loaded.</summary>
    <Fact>
    Public Sub ProgressBeyondTheBarsRangeIsShownWithinIt()
        Dim Handler As MethodInfo = GetType(SmartIE.frmMain).GetMethod("webBrowser_ProgressChange", BindingFlags.NonPublic Or BindingFlags.Instance)
        ' Traced: (0, 100) and then (150, 200) leave the bar at 150, so the larger maximum was
        ' taken in. Then (-1, 200) resets it to 0.
        UI.Run(Sub() Handler.Invoke(frm, New Object() {frm.webBrowser, New AxSHDocVw.DWebBrowserEvents2_ProgressChangeEvent(0, 100)}))
        UI.Run(Sub() Handler.Invoke(frm, New Object() {frm.webBrowser, New AxSHDocVw.DWebBrowserEvents2_ProgressChangeEvent(150, 200)}))
        Assert.Equal(150, UI.Run(Function() frm.prgrsPageload.Value))
        UI.Run(Sub() Handler.Invoke(frm, New Object() {frm.webBrowser, New AxSHDocVw.DWebBrowserEvents2_ProgressChangeEvent(-1, 200)}))
        Assert.Equal(0, UI.Run(Function() frm.prgrsPageload.Value))
    End Sub

End Class
