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
    Public Shared ReadOnly Favorites As String = Path.Combine(Path.GetTempPath, "SmartIE.Tests." & Process.GetCurrentProcess.Id)
    Private Shared Ctl As Control

    Shared Sub New()
        ' The default-browser prompt would wait for an answer.
        SmartIE.My.MySettings.Default("CheckDefaultBrowser") = False
        Environment.SetEnvironmentVariable("http_proxy", Root)
        ' Mono names no Favorites folder: SmartIE then uses the one under the application data folder.
        Environment.SetEnvironmentVariable("XDG_CONFIG_HOME", Favorites)
        Dim Listener As New HttpListener
        Listener.Prefixes.Add("http://*:" & Port & "/")
        Listener.Start()
        Dim Server As New Thread(Sub() Serve(Listener))
        Server.IsBackground = True
        Server.Start()

        Dim Ready As New ManualResetEvent(False)
        Dim C As Control = Nothing
        Dim T As New Thread(
            Sub()
                C = New Control
                C.CreateControl()
                ' A window of the tests' own keeps the count above 0, so closing SmartIE's windows never ends the runner.
                SmartIE.modMain.WindowCount += 1
                Ready.Set()
                Application.Run()
            End Sub)
        T.IsBackground = True
        T.SetApartmentState(ApartmentState.STA)
        T.Start()
        Ready.WaitOne()
        Ctl = C
    End Sub

    ''' <summary>Page /a links to /b (also with target _blank); a search answers with its query as the title.</summary>
    Private Shared Sub Serve(ByVal Listener As HttpListener)
        Do
            Dim C As HttpListenerContext = Listener.GetContext
            Dim strHTML As String
            If C.Request.Url.AbsolutePath = "/search" Then
                strHTML = "<title>Search " & C.Request.QueryString("q") & "</title>Results"
            ElseIf C.Request.Url.AbsolutePath = "/a" Then
                strHTML = "<html><head><title>Page A</title></head><body><p>First page</p><a href=""/b"">Go to B</a> <a href=""/b"" target=""_blank"">B in a new window</a></body></html>"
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
        Return CType(Ctl.Invoke(F), T)
    End Function

    Public Shared Sub Run(ByVal A As Action)
        Ctl.Invoke(A)
    End Sub

    ''' <summary>Starts the action on the UI thread without waiting, for one that opens a modal dialog.</summary>
    Public Shared Sub Post(ByVal A As Action)
        Ctl.BeginInvoke(A)
    End Sub

    Public Shared Sub WaitFor(ByVal F As Func(Of Boolean), ByVal What As String)
        Dim Limit As Date = Now.AddSeconds(20)
        Do Until Run(F)
            If Now > Limit Then Throw New TimeoutException("Waiting for: " & What)
            Thread.Sleep(50)
        Loop
    End Sub

    Public Shared Function OpenForm(Of T As Form)(ByVal Match As Func(Of T, Boolean)) As T
        Return Run(Function() Application.OpenForms.OfType(Of T).FirstOrDefault(Match))
    End Function

    ''' <summary>Raises a control's protected input event (OnKeyDown, OnMouseUp) as the user's key or click does.</summary>
    Public Shared Sub Raise(ByVal C As Control, ByVal Method As String, ByVal E As EventArgs)
        Run(Sub() GetType(Control).GetMethod(Method, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(C, New Object() {E}))
    End Sub

End Class

Public Class BrowserTests
    Implements IDisposable

    Private ReadOnly frm As SmartIE.frmMain

    Public Sub New()
        frm = NewWindow(SmartIE.frmMain.WindowTypes.Main)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        UI.Run(Sub()
                   For Each F As SmartIE.frmMain In Application.OpenForms.OfType(Of SmartIE.frmMain).ToArray
                       F.Close()
                   Next
               End Sub)
    End Sub

    Private Shared Function NewWindow(ByVal WindowType As SmartIE.frmMain.WindowTypes) As SmartIE.frmMain
        Dim F As SmartIE.frmMain = UI.Run(Function() New SmartIE.frmMain(WindowType))
        UI.WaitFor(Function() F.Visible, "the window shown")
        Return F
    End Function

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
        UI.WaitFor(Function() F.webBrowser.LocationURL = URL AndAlso Not F.webBrowser.Busy, URL)
    End Sub

    <Fact>
    Public Sub AddressBarGoShowsPageAddressAndTitle()
        UI.Run(Sub() frm.cmbAddress.Text = UI.Root & "a")
        Click(Item(frm, "barAddress", "mAddressGo"))
        UI.WaitFor(Function() frm.Text = "Page A - Ixbetix Internet Explorer", "the title")
        Assert.Equal(UI.Root & "a", UI.Run(Function() frm.cmbAddress.Text))
    End Sub

    <Fact>
    Public Sub FileDriveAndUNCAddressesAreRefused()
        Browse(frm, UI.Root & "a")
        For Each strURL As String In {"file:///etc/hosts", "C:\boot.ini", "\\server\share\page.htm"}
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
    Public Sub SearchBarNavigatesToItsQuery()
        UI.Run(Sub() frm.txtGoogleSearch.Text = "red apples")
        UI.Raise(frm.txtGoogleSearch, "OnKeyDown", New KeyEventArgs(Keys.Enter))
        UI.WaitFor(Function() frm.Text = "Search red apples - Ixbetix Internet Explorer", "the search page")
        Assert.EndsWith("&q=red+apples", UI.Run(Function() frm.cmbAddress.Text))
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

End Class
