' Stand-in for the Internet Explorer browser control (AxSHDocVw.AxWebBrowser), a renderer that can't be had here.
' It fetches pages over HTTP, shows their text and links, keeps its own history and raises the DWebBrowserEvents2
' events its host handles. Its home page is the "HomePage" appSetting of the program's .config (else about:blank).
' A link with target="_blank" asks the host for a new window (NewWindow3); a right-click hands the menu kind, the
' point and the link under the cursor to the UI handler registered on its Document, as the engine does.
Imports System.ComponentModel
Imports System.Drawing.Printing
Imports System.Net
Imports System.Text.RegularExpressions
Imports System.Linq

Namespace Global.AxSHDocVw

    Public Class AxWebBrowser
        Inherits Control
        Implements ISupportInitialize

        Public Event BeforeNavigate2(ByVal sender As Object, ByVal e As DWebBrowserEvents2_BeforeNavigate2Event)
        Public Event NavigateComplete2(ByVal sender As Object, ByVal e As DWebBrowserEvents2_NavigateComplete2Event)
        Public Event DocumentComplete(ByVal sender As Object, ByVal e As DWebBrowserEvents2_DocumentCompleteEvent)
        Public Event NewWindow3(ByVal sender As Object, ByVal e As DWebBrowserEvents2_NewWindow3Event)
        Public Event StatusTextChange(ByVal sender As Object, ByVal e As DWebBrowserEvents2_StatusTextChangeEvent)
        Public Event TitleChange(ByVal sender As Object, ByVal e As DWebBrowserEvents2_TitleChangeEvent)
        Public Event ProgressChange(ByVal sender As Object, ByVal e As DWebBrowserEvents2_ProgressChangeEvent)
        Public Event CommandStateChange(ByVal sender As Object, ByVal e As DWebBrowserEvents2_CommandStateChangeEvent)
        Public Event SetSecureLockIcon(ByVal sender As Object, ByVal e As DWebBrowserEvents2_SetSecureLockIconEvent)
        Public Event DownloadBegin As EventHandler
        Public Event DownloadComplete As EventHandler
        ''' <summary>
        ''' OnMenuBar through FileDownload are declared so the host's handlers can attach, but this
        ''' stub never raises them, so those handlers never run.
        ''' </summary>
        Public Event OnMenuBar(ByVal sender As Object, ByVal e As DWebBrowserEvents2_OnMenuBarEvent)
        Public Event OnToolBar(ByVal sender As Object, ByVal e As DWebBrowserEvents2_OnToolBarEvent)
        Public Event OnStatusBar(ByVal sender As Object, ByVal e As DWebBrowserEvents2_OnStatusBarEvent)
        Public Event WindowSetTop(ByVal sender As Object, ByVal e As DWebBrowserEvents2_WindowSetTopEvent)
        Public Event WindowSetLeft(ByVal sender As Object, ByVal e As DWebBrowserEvents2_WindowSetLeftEvent)
        Public Event WindowSetHeight(ByVal sender As Object, ByVal e As DWebBrowserEvents2_WindowSetHeightEvent)
        Public Event WindowSetWidth(ByVal sender As Object, ByVal e As DWebBrowserEvents2_WindowSetWidthEvent)
        Public Event WindowSetResizable(ByVal sender As Object, ByVal e As DWebBrowserEvents2_WindowSetResizableEvent)
        Public Event WindowClosing(ByVal sender As Object, ByVal e As DWebBrowserEvents2_WindowClosingEvent)
        Public Event PropertyChange(ByVal sender As Object, ByVal e As DWebBrowserEvents2_PropertyChangeEvent)
        Public Event FileDownload(ByVal sender As Object, ByVal e As DWebBrowserEvents2_FileDownloadEvent)

        ''' <summary>
        ''' Only stored; the stub never reads it, unlike AxHost, whose OcxState setter restores the
        ''' control's saved properties.
        ''' </summary>
        Public Property OcxState As AxHost.State
        ''' <summary>The handler given to the document's SetUIHandler; it is asked to show the context menus.</summary>
        Friend UIHandler As Object

        Private ReadOnly Page As New FlowLayoutPanel
        Private ReadOnly History As New List(Of String)
        Private intIndex As Integer = -1
        Private strURL As String = ""
        Private strTitle As String = ""
        Private strText As String = ""
        Private bolBusy As Boolean
        Private bolSelected As Boolean
        Private Client As WebClient
        Private objDocument As Object
        Private Pending As Tuple(Of String, Integer)

        Public Sub New()
            Page.Dock = DockStyle.Fill
            Page.AutoScroll = True
            Page.BackColor = Color.White
            Page.Padding = New Padding(8)
            AddHandler Page.MouseUp, AddressOf Page_MouseUp
            AddHandler Page.Resize, Sub() FitText()
            Controls.Add(Page)
            Dim D As New mshtml.HTMLDocumentClass
            D.Browser = Me
            objDocument = New mshtml.DocumentProxy(D).GetTransparentProxy
        End Sub

        ''' <summary>
        ''' Under Mono the X server reports each change of the control's window again later, at times with a size
        ''' since replaced, which the host would take for the page resizing its window: the control keeps the size
        ''' it is given and leaves those reports out (WM_WINDOWPOSCHANGED).
        ''' </summary>
        Protected Overrides Sub WndProc(ByRef m As Message)
            If m.Msg = &H47 Then Return
            MyBase.WndProc(m)
        End Sub

        ''' <summary>
        ''' BeginInit and EndInit do nothing here, unlike AxHost, where EndInit goes on to create
        ''' the ActiveX control.
        ''' </summary>
        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub

        Public ReadOnly Property LocationURL As String
            Get
                Return strURL
            End Get
        End Property

        Public ReadOnly Property LocationName As String
            Get
                Return strTitle
            End Get
        End Property

        Public ReadOnly Property Busy As Boolean
            Get
                Return bolBusy
            End Get
        End Property

        Public ReadOnly Property Document As Object
            Get
                Return objDocument
            End Get
        End Property

        ''' <summary>The browser itself; handed back through NewWindow3's ppDisp it receives the new window's page.</summary>
        Public ReadOnly Property Application As Object
            Get
                Return Me
            End Get
        End Property

        Public Sub Navigate(ByVal URL As String)
            Go(URL, 0)
        End Sub

        Public Sub GoBack()
            ' Throws InvalidOperationException. The engine instead fails with a COMException when
            ' there is no earlier page, so a host that catches only COMException will not catch
            ' this.
            If intIndex < 1 Then Throw New InvalidOperationException("There is no earlier page.")
            Go(History(intIndex - 1), -1)
        End Sub

        Public Sub GoForward()
            If intIndex >= History.Count - 1 Then Throw New InvalidOperationException("There is no later page.")
            Go(History(intIndex + 1), 1)
        End Sub

        Public Sub GoHome()
            Navigate(If(System.Configuration.ConfigurationManager.AppSettings("HomePage"), "about:blank"))
        End Sub

        Public Sub Refresh2()
            ' A reload skips BeforeNavigate2, as the engine does. Unlike the engine's Refresh2, it
            ' still raises NavigateComplete2 and DocumentComplete through Loaded. It does nothing
            ' before the first page has loaded.
            If strURL <> "" Then Go(strURL, 2)
        End Sub

        Public Sub [Stop]()
            If Client IsNot Nothing Then Client.CancelAsync()
            Client = Nothing
            If bolBusy Then
                bolBusy = False
                RaiseEvent ProgressChange(Me, New DWebBrowserEvents2_ProgressChangeEvent(0, 0))
                RaiseEvent StatusTextChange(Me, New DWebBrowserEvents2_StatusTextChangeEvent(""))
            End If
        End Sub

        ''' <summary>Like the engine, the control starts navigating once its window exists.</summary>
        Protected Overrides Sub OnHandleCreated(ByVal e As EventArgs)
            MyBase.OnHandleCreated(e)
            If Pending IsNot Nothing Then
                Dim P As Tuple(Of String, Integer) = Pending
                Pending = Nothing
                Go(P.Item1, P.Item2)
            End If
        End Sub

        ''' <summary>Step: 0 a new page, -1 back, 1 forward, 2 reload of the current page.</summary>
        Private Sub Go(ByVal URL As String, ByVal HistoryStep As Integer)
            ' Before the window exists, the navigation is only queued, and a later call replaces
            ' the queued one. AxHost instead throws InvalidActiveXStateException when the control
            ' is used before its ActiveX control is created.
            If Not IsHandleCreated Then
                Pending = Tuple.Create(URL, HistoryStep)
                Return
            End If
            If HistoryStep <> 2 Then
                Dim E As New DWebBrowserEvents2_BeforeNavigate2Event(Application, URL, 0, "", Nothing, "", False)
                RaiseEvent BeforeNavigate2(Me, E)
                If E.cancel Then Return
            End If
            If Not URL.Contains("://") AndAlso Not URL.StartsWith("about:") Then URL = "http://" & URL
            Dim Target As New Uri(URL)
            [Stop]()
            bolBusy = True
            RaiseEvent DownloadBegin(Me, EventArgs.Empty)
            RaiseEvent StatusTextChange(Me, New DWebBrowserEvents2_StatusTextChangeEvent("Opening page " & Target.ToString & "..."))
            RaiseEvent ProgressChange(Me, New DWebBrowserEvents2_ProgressChangeEvent(0, 100))
            If Target.Scheme = "about" Then
                BeginInvoke(New Action(Sub() Loaded(Target, HistoryStep, "")))
                Return
            End If
            If Threading.SynchronizationContext.Current Is Nothing Then Threading.SynchronizationContext.SetSynchronizationContext(New WindowsFormsSynchronizationContext)
            Dim C As New WebClient
            C.Encoding = System.Text.Encoding.UTF8
            Client = C
            AddHandler C.DownloadStringCompleted,
                Sub(s, a)
                    If a.Cancelled OrElse Client IsNot C Then Return
                    Client = Nothing
                    If a.Error Is Nothing Then
                        Loaded(Target, HistoryStep, a.Result)
                    Else
                        Loaded(Target, HistoryStep, "<title>Cannot find server</title>The page cannot be displayed.<br>" & WebUtility.HtmlEncode(a.Error.Message))
                    End If
                End Sub
            C.DownloadStringAsync(Target)
        End Sub

        Private Sub Loaded(ByVal Target As Uri, ByVal HistoryStep As Integer, ByVal HTML As String)
            Select Case HistoryStep
                Case 0
                    History.RemoveRange(intIndex + 1, History.Count - intIndex - 1)
                    History.Add(Target.ToString)
                    intIndex += 1
                Case -1, 1
                    intIndex += HistoryStep
            End Select
            strURL = Target.ToString
            Render(Target, HTML)
            RaiseEvent ProgressChange(Me, New DWebBrowserEvents2_ProgressChangeEvent(100, 100))
            RaiseEvent NavigateComplete2(Me, New DWebBrowserEvents2_NavigateComplete2Event(Application, strURL))
            RaiseEvent CommandStateChange(Me, New DWebBrowserEvents2_CommandStateChangeEvent(2, intIndex > 0))
            RaiseEvent CommandStateChange(Me, New DWebBrowserEvents2_CommandStateChangeEvent(1, intIndex < History.Count - 1))
            RaiseEvent SetSecureLockIcon(Me, New DWebBrowserEvents2_SetSecureLockIconEvent(If(Target.Scheme = "https", 2, 0)))
            RaiseEvent TitleChange(Me, New DWebBrowserEvents2_TitleChangeEvent(strTitle))
            bolBusy = False
            RaiseEvent DownloadComplete(Me, EventArgs.Empty)
            RaiseEvent DocumentComplete(Me, New DWebBrowserEvents2_DocumentCompleteEvent(Application, strURL))
            RaiseEvent ProgressChange(Me, New DWebBrowserEvents2_ProgressChangeEvent(0, 0))
            RaiseEvent StatusTextChange(Me, New DWebBrowserEvents2_StatusTextChangeEvent("Done"))
        End Sub

#Region "Showing the page"

        ''' <summary>Shows the page's text as labels and its links as link labels, breaking lines at block tags.</summary>
        Private Sub Render(ByVal Base As Uri, ByVal HTML As String)
            Dim T As Match = Regex.Match(HTML, "<title[^>]*>(.*?)</title>", RegexOptions.IgnoreCase Or RegexOptions.Singleline)
            strTitle = If(T.Success, WebUtility.HtmlDecode(T.Groups(1).Value).Trim, strURL)
            HTML = Regex.Replace(HTML, "<(script|style|title|head)[^>]*>.*?</\1>", "", RegexOptions.IgnoreCase Or RegexOptions.Singleline)
            bolSelected = False
            Page.SuspendLayout()
            For Each C As Control In Page.Controls.Cast(Of Control).ToArray
                C.Dispose()
            Next
            Dim B As New System.Text.StringBuilder
            Dim A As mshtml.HTMLAnchorElement = Nothing
            Dim strTarget As String = ""
            Dim strLink As String = ""
            For Each M As Match In Regex.Matches(HTML, "<(/?)(\w+)([^>]*)>|([^<]+)")
                If M.Groups(4).Success Then
                    Dim S As String = WebUtility.HtmlDecode(Regex.Replace(M.Value, "\s+", " "))
                    If A IsNot Nothing Then
                        strLink &= S
                    ElseIf S.Trim <> "" Then
                        AddPart(New Label, S, Nothing)
                        B.Append(S)
                    End If
                    Continue For
                End If
                Dim strTag As String = M.Groups(2).Value.ToLower
                If strTag = "a" AndAlso M.Groups(1).Value = "" Then
                    Dim H As Match = Regex.Match(M.Groups(3).Value, "href\s*=\s*[""']?([^""'\s>]+)", RegexOptions.IgnoreCase)
                    If H.Success Then
                        A = New mshtml.HTMLAnchorElement With {.href = New Uri(Base, WebUtility.HtmlDecode(H.Groups(1).Value)).ToString}
                        strTarget = Regex.Match(M.Groups(3).Value, "target\s*=\s*[""']?([^""'\s>]+)", RegexOptions.IgnoreCase).Groups(1).Value
                        strLink = ""
                    End If
                ElseIf strTag = "a" AndAlso A IsNot Nothing Then
                    A.innerText = If(strLink.Trim = "", A.href, strLink.Trim)
                    Dim L As New LinkLabel
                    L.Name = strTarget
                    AddHandler L.LinkClicked, AddressOf Link_LinkClicked
                    AddHandler L.MouseEnter, Sub() RaiseEvent StatusTextChange(Me, New DWebBrowserEvents2_StatusTextChangeEvent(CType(L.Tag, mshtml.HTMLAnchorElement).href))
                    AddHandler L.MouseLeave, Sub() RaiseEvent StatusTextChange(Me, New DWebBrowserEvents2_StatusTextChangeEvent(""))
                    AddPart(L, A.innerText, A)
                    B.Append(A.innerText)
                    A = Nothing
                ElseIf Regex.IsMatch(strTag, "^(br|p|div|h\d|li|tr|table|ul|ol|hr|form|body)$") Then
                    If Page.Controls.Count > 0 Then Page.SetFlowBreak(Page.Controls(Page.Controls.Count - 1), True)
                    B.AppendLine()
                End If
            Next
            strText = B.ToString
            FitText()
            Page.ResumeLayout()
        End Sub

        Private Sub AddPart(ByVal C As Label, ByVal Text As String, ByVal Anchor As mshtml.HTMLAnchorElement)
            C.Text = Text
            C.Tag = Anchor
            C.AutoSize = True
            C.Margin = New Padding(0, 2, 0, 2)
            C.UseMnemonic = False
            AddHandler C.MouseUp, AddressOf Page_MouseUp
            Page.Controls.Add(C)
        End Sub

        Private Sub FitText()
            For Each C As Control In Page.Controls
                C.MaximumSize = New Size(Math.Max(Page.ClientSize.Width - 30, 100), 0)
            Next
        End Sub

        Private Sub Link_LinkClicked(ByVal sender As Object, ByVal e As LinkLabelLinkClickedEventArgs)
            ' A right-click asks for the context menu only.
            If e.Button = MouseButtons.Right Then Return
            Dim L As LinkLabel = CType(sender, LinkLabel)
            Dim A As mshtml.HTMLAnchorElement = CType(L.Tag, mshtml.HTMLAnchorElement)
            ' No scripts are run: a javascript: link does nothing.
            If A.href.ToLower.StartsWith("javascript:") Then Return
            If L.Name.ToLower = "_blank" Then
                Dim E2 As New DWebBrowserEvents2_NewWindow3Event(Nothing, False, 0, strURL, A.href)
                RaiseEvent NewWindow3(Me, E2)
                If Not E2.cancel AndAlso TypeOf E2.ppDisp Is AxWebBrowser Then CType(E2.ppDisp, AxWebBrowser).Navigate(A.href)
            Else
                Navigate(A.href)
            End If
        End Sub

        ''' <summary>A right-click asks the UI handler for the menu: 5 on a link, 4 on a selection, else 0.</summary>
        Private Sub Page_MouseUp(ByVal sender As Object, ByVal e As MouseEventArgs)
            If e.Button <> MouseButtons.Right Then
                If bolSelected Then ShowSelection(False)
                Return
            End If
            If UIHandler Is Nothing Then Return
            Dim A As mshtml.HTMLAnchorElement = TryCast(CType(sender, Control).Tag, mshtml.HTMLAnchorElement)
            Dim P As Point = CType(sender, Control).PointToScreen(e.Location)
            Dim pt As New mshtml.tagPOINT With {.x = P.X, .y = P.Y}
            UIHandler.ShowContextMenu(If(A IsNot Nothing, 5, If(bolSelected, 4, 0)), pt, Nothing, A)
        End Sub

        Private Sub ShowSelection(ByVal Selected As Boolean)
            bolSelected = Selected
            For Each C As Control In Page.Controls
                C.BackColor = If(Selected, SystemColors.Highlight, Color.Transparent)
            Next
        End Sub

#End Region

#Region "Commands"

        Public Function QueryStatusWB(ByVal cmdID As SHDocVw.OLECMDID) As SHDocVw.OLECMDF
            Dim bolEnabled As Boolean
            Select Case cmdID
                Case SHDocVw.OLECMDID.OLECMDID_COPY
                    bolEnabled = bolSelected
                Case SHDocVw.OLECMDID.OLECMDID_CUT, SHDocVw.OLECMDID.OLECMDID_PASTE, SHDocVw.OLECMDID.OLECMDID_DELETE, SHDocVw.OLECMDID.OLECMDID_UNDO
                    ' The shown page has no editable field.
                    bolEnabled = False
                Case Else
                    bolEnabled = strURL <> ""
            End Select
            Return SHDocVw.OLECMDF.OLECMDF_SUPPORTED Or If(bolEnabled, SHDocVw.OLECMDF.OLECMDF_ENABLED, 0)
        End Function

        Public Sub ExecWB(ByVal cmdID As SHDocVw.OLECMDID, ByVal cmdexecopt As SHDocVw.OLECMDEXECOPT)
            Select Case cmdID
                Case SHDocVw.OLECMDID.OLECMDID_SELECTALL
                    ShowSelection(True)
                Case SHDocVw.OLECMDID.OLECMDID_COPY
                    If bolSelected Then Clipboard.SetText(strText)
                Case SHDocVw.OLECMDID.OLECMDID_SHOWFIND
                    Find(InputBox("Find what:", "Find"))
                Case SHDocVw.OLECMDID.OLECMDID_PROPERTIES
                    MessageBox.Show(strTitle & Environment.NewLine & strURL, "Properties")
                Case SHDocVw.OLECMDID.OLECMDID_PRINT, SHDocVw.OLECMDID.OLECMDID_PRINTPREVIEW, SHDocVw.OLECMDID.OLECMDID_PAGESETUP
                    Print(cmdID, cmdexecopt)
            End Select
        End Sub

        Private Sub Find(ByVal What As String)
            If What = "" Then Return
            For Each C As Control In Page.Controls
                If C.Text.IndexOf(What, StringComparison.CurrentCultureIgnoreCase) > -1 Then
                    C.BackColor = Color.Yellow
                    Page.ScrollControlIntoView(C)
                    Return
                End If
            Next
            MessageBox.Show("Finished searching the page.", "Find")
        End Sub

        Private Sub Print(ByVal cmdID As SHDocVw.OLECMDID, ByVal cmdexecopt As SHDocVw.OLECMDEXECOPT)
            Dim D As New PrintDocument
            D.DocumentName = strTitle
            ' Prints only the page's plain text, in the control's font, on a single page with no
            ' further pages. The engine prints the rendered page.
            AddHandler D.PrintPage, Sub(s, e) e.Graphics.DrawString(strText, Font, Brushes.Black, e.MarginBounds)
            Try
                Select Case cmdID
                    Case SHDocVw.OLECMDID.OLECMDID_PRINTPREVIEW
                        Using P As New PrintPreviewDialog With {.Document = D}
                            P.ShowDialog(Me)
                        End Using
                    Case SHDocVw.OLECMDID.OLECMDID_PAGESETUP
                        Using P As New PageSetupDialog With {.Document = D}
                            P.ShowDialog(Me)
                        End Using
                    Case Else
                        If cmdexecopt = SHDocVw.OLECMDEXECOPT.OLECMDEXECOPT_PROMPTUSER Then
                            Using P As New PrintDialog With {.Document = D}
                                If P.ShowDialog(Me) <> DialogResult.OK Then Return
                            End Using
                        End If
                        D.Print()
                End Select
            Catch ex As Exception
                MessageBox.Show(ex.Message, "Print")
            End Try
        End Sub

#End Region

    End Class

End Namespace
