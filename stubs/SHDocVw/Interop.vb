' Stand-in for the browser control's interop types (SHDocVw command ids and flags, mshtml points, rectangles,
' anchors and documents, and the AxSHDocVw event classes), which can't be had here. Only what SmartIE uses.
Imports System.Runtime.Remoting
Imports System.Runtime.Remoting.Messaging
Imports System.Runtime.Remoting.Proxies

Namespace Global.SHDocVw

    Public Enum OLECMDID
        OLECMDID_PRINT = 6
        OLECMDID_PRINTPREVIEW = 7
        OLECMDID_PAGESETUP = 8
        OLECMDID_PROPERTIES = 10
        OLECMDID_CUT = 11
        OLECMDID_COPY = 12
        OLECMDID_PASTE = 13
        OLECMDID_UNDO = 15
        OLECMDID_SELECTALL = 17
        OLECMDID_DELETE = 33
        OLECMDID_SHOWFIND = 42
        OLECMDID_CLOSE = 45
    End Enum

    <Flags()> Public Enum OLECMDF
        OLECMDF_SUPPORTED = 1
        OLECMDF_ENABLED = 2
    End Enum

    Public Enum OLECMDEXECOPT
        OLECMDEXECOPT_DODEFAULT = 0
        OLECMDEXECOPT_PROMPTUSER = 1
        OLECMDEXECOPT_DONTPROMPTUSER = 2
    End Enum

End Namespace

Namespace Global.mshtml

    Public Structure tagPOINT
        Public x As Integer
        Public y As Integer
    End Structure

    Public Structure tagRECT
        Public left As Integer
        Public top As Integer
        Public right As Integer
        Public bottom As Integer
    End Structure

    ''' <summary>A link of the shown page, handed to the UI handler as the element under the cursor.</summary>
    Public Class HTMLAnchorElement
        Public Property href As String
        Public Property innerText As String
    End Class

    ''' <summary>The shown page. The browser hands it out through a proxy that also takes ICustomDoc.SetUIHandler.</summary>
    Public Class HTMLDocumentClass
        Inherits MarshalByRefObject
        Friend Browser As AxSHDocVw.AxWebBrowser

        ''' <summary>
        ''' title and url can only be read here, and both come from the browser control; the mshtml
        ''' document lets both also be set.
        ''' </summary>
        Public ReadOnly Property title As String
            Get
                Return Browser.LocationName
            End Get
        End Property

        Public ReadOnly Property url As String
            Get
                Return Browser.LocationURL
            End Get
        End Property

        Public Sub focus()
            Browser.Focus()
        End Sub
    End Class

    ''' <summary>
    ''' Passes the host's cast of the document to its own ICustomDoc interface (which this assembly can't
    ''' reference) and keeps the handler given to SetUIHandler; every other call goes to the document.
    ''' </summary>
    Friend Class DocumentProxy
        Inherits RealProxy
        Implements IRemotingTypeInfo
        Private ReadOnly Doc As HTMLDocumentClass

        Friend Sub New(ByVal Doc As HTMLDocumentClass)
            MyBase.New(GetType(HTMLDocumentClass))
            Me.Doc = Doc
        End Sub

        Public Property TypeName As String Implements IRemotingTypeInfo.TypeName

        Public Function CanCastTo(ByVal fromType As Type, ByVal o As Object) As Boolean Implements IRemotingTypeInfo.CanCastTo
            Return fromType.IsAssignableFrom(GetType(HTMLDocumentClass)) OrElse fromType.GetMethod("SetUIHandler") IsNot Nothing
        End Function

        Public Overrides Function Invoke(ByVal msg As IMessage) As IMessage
            Dim M As IMethodCallMessage = CType(msg, IMethodCallMessage)
            If M.MethodName = "SetUIHandler" Then
                Doc.Browser.UIHandler = M.InArgs(0)
                Return New ReturnMessage(Nothing, Nothing, 0, M.LogicalCallContext, M)
            End If
            Return RemotingServices.ExecuteMessage(Doc, M)
        End Function
    End Class

End Namespace

Namespace Global.AxSHDocVw

    Public Class DWebBrowserEvents2_BeforeNavigate2Event
        Public pDisp, uRL, flags, targetFrameName, postData, headers As Object
        Public cancel As Boolean
        Public Sub New(ByVal pDisp As Object, ByVal uRL As Object, ByVal flags As Object, ByVal targetFrameName As Object, ByVal postData As Object, ByVal headers As Object, ByVal cancel As Boolean)
            Me.pDisp = pDisp : Me.uRL = uRL : Me.flags = flags : Me.targetFrameName = targetFrameName
            Me.postData = postData : Me.headers = headers : Me.cancel = cancel
        End Sub
    End Class

    Public Class DWebBrowserEvents2_NavigateComplete2Event
        Public pDisp, uRL As Object
        Public Sub New(ByVal pDisp As Object, ByVal uRL As Object)
            Me.pDisp = pDisp : Me.uRL = uRL
        End Sub
    End Class

    Public Class DWebBrowserEvents2_DocumentCompleteEvent
        Public pDisp, uRL As Object
        Public Sub New(ByVal pDisp As Object, ByVal uRL As Object)
            Me.pDisp = pDisp : Me.uRL = uRL
        End Sub
    End Class

    Public Class DWebBrowserEvents2_NewWindow3Event
        Public ppDisp As Object
        Public cancel As Boolean
        Public dwFlags As Integer
        Public bstrUrlContext, bstrUrl As String
        Public Sub New(ByVal ppDisp As Object, ByVal cancel As Boolean, ByVal dwFlags As Integer, ByVal bstrUrlContext As String, ByVal bstrUrl As String)
            Me.ppDisp = ppDisp : Me.cancel = cancel : Me.dwFlags = dwFlags : Me.bstrUrlContext = bstrUrlContext : Me.bstrUrl = bstrUrl
        End Sub
    End Class

    Public Class DWebBrowserEvents2_StatusTextChangeEvent
        Public text As String
        Public Sub New(ByVal text As String)
            Me.text = text
        End Sub
    End Class

    Public Class DWebBrowserEvents2_TitleChangeEvent
        Public text As String
        Public Sub New(ByVal text As String)
            Me.text = text
        End Sub
    End Class

    Public Class DWebBrowserEvents2_ProgressChangeEvent
        Public progress, progressMax As Integer
        Public Sub New(ByVal progress As Integer, ByVal progressMax As Integer)
            Me.progress = progress : Me.progressMax = progressMax
        End Sub
    End Class

    Public Class DWebBrowserEvents2_CommandStateChangeEvent
        Public command As Integer
        Public enable As Boolean
        Public Sub New(ByVal command As Integer, ByVal enable As Boolean)
            Me.command = command : Me.enable = enable
        End Sub
    End Class

    Public Class DWebBrowserEvents2_SetSecureLockIconEvent
        Public secureLockIcon As Integer
        Public Sub New(ByVal secureLockIcon As Integer)
            Me.secureLockIcon = secureLockIcon
        End Sub
    End Class

    ' Raised by script window features, which the stand-in has none of.
    Public Class DWebBrowserEvents2_OnMenuBarEvent
        ''' <summary>
        ''' From here to the end, the event classes have fields but no constructor. The classes
        ''' AxImp generates take each event value as a constructor argument, so here the fields can
        ''' only be set one by one.
        ''' </summary>
        Public menuBar As Boolean
    End Class
    Public Class DWebBrowserEvents2_OnToolBarEvent
        Public toolBar As Boolean
    End Class
    Public Class DWebBrowserEvents2_OnStatusBarEvent
        Public statusBar As Boolean
    End Class
    Public Class DWebBrowserEvents2_WindowSetTopEvent
        Public top As Integer
    End Class
    Public Class DWebBrowserEvents2_WindowSetLeftEvent
        Public left As Integer
    End Class
    Public Class DWebBrowserEvents2_WindowSetHeightEvent
        Public height As Integer
    End Class
    Public Class DWebBrowserEvents2_WindowSetWidthEvent
        Public width As Integer
    End Class
    Public Class DWebBrowserEvents2_WindowSetResizableEvent
        Public resizable As Boolean
    End Class
    Public Class DWebBrowserEvents2_WindowClosingEvent
        Public isChildWindow, cancel As Boolean
    End Class
    Public Class DWebBrowserEvents2_PropertyChangeEvent
        Public szProperty As String
    End Class
    Public Class DWebBrowserEvents2_FileDownloadEvent
        Public cancel As Boolean
    End Class

End Namespace
