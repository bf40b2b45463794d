Imports System.Windows.Forms
Imports System.Drawing
Imports System.Threading
Partial Public Class clsDocHostUIHandler
    Implements clsIDoc.IDocHostUIHandler
    ''' <summary>
    ''' Holds the one-shot timer that ShowContextMenu creates; keeping it in a field keeps the timer
    ''' referenced until it fires, and each new right-click replaces the previous timer stored here.
    ''' </summary>
    Private tmrShowContext As System.Threading.Timer

    ''' <summary>
    ''' HRESULT success code; when ShowContextMenu returns it, the engine takes the menu as handled
    ''' by the host and shows none of its own.
    ''' </summary>
    Private Const S_OK As Integer = 0 '&H0
    ''' <summary>
    ''' HRESULT meaning "not handled"; TranslateAccelerator returns it so the engine goes on
    ''' processing every key itself.
    ''' </summary>
    Private Const S_FALSE As Integer = 1 '&H1
    Private Parent As frmMain

    ''' <summary>
    ''' The parameter order matches the object array that ShowContextMenu passes as timer state:
    ''' menu id, point, then the two reserved objects.
    ''' </summary>
    Private Delegate Sub delShowContextMenu(ByVal dwID As Integer, ByRef P As Point, ByVal pcmdtReserved As Object, ByVal pdispReserved As Object)

    ''' <summary>
    ''' The form is kept so that context menus can be handed on to it; nothing here checks it for
    ''' Nothing.
    ''' </summary>
    Public Sub New(ByVal Parent As frmMain)
        Me.Parent = Parent
    End Sub

    Public Sub EnableModeless(ByVal fEnable As Boolean) Implements clsIDoc.IDocHostUIHandler.EnableModeless
    End Sub

    Public Function FilterDataObject(ByVal pDO As System.Runtime.InteropServices.ComTypes.IDataObject, ByRef ppDORet As System.Runtime.InteropServices.ComTypes.IDataObject) As Integer Implements clsIDoc.IDocHostUIHandler.FilterDataObject
    End Function

    Public Sub GetDropTarget(ByVal pDropTarget As clsIDoc.IDropTarget, ByRef ppDropTarget As clsIDoc.IDropTarget) Implements clsIDoc.IDocHostUIHandler.GetDropTarget
    End Sub

    Public Sub GetExternal(ByRef ppDispatch As Object) Implements clsIDoc.IDocHostUIHandler.GetExternal
    End Sub

    ''' <summary>
    ''' The engine passes in its own structure and reads it back. cbSize comes from Len of the
    ''' structure. dwFlags is replaced with the theme flag alone, which clears any flags the engine
    ''' had set. The two string fields are left as they arrive.
    ''' </summary>
    Public Sub GetHostInfo(ByRef pInfo As clsIDoc.DOCHOSTUIINFO) Implements clsIDoc.IDocHostUIHandler.GetHostInfo
        With pInfo
            .cbSize = Len(pInfo)
            .dwFlags = clsIDoc.DOCHOSTUIFLAG.DOCHOSTUIFLAG_THEME
            .dwDoubleClick = clsIDoc.DOCHOSTUIDBLCLK.DOCHOSTUIDBLCLK_DEFAULT
        End With
    End Sub

    Public Sub GetOptionKeyPath(ByRef pchKey As String, ByVal dw As Integer) Implements clsIDoc.IDocHostUIHandler.GetOptionKeyPath
    End Sub

    Public Sub HideUI() Implements clsIDoc.IDocHostUIHandler.HideUI
    End Sub

    Public Sub OnDocWindowActivate(ByVal fActivate As Boolean) Implements clsIDoc.IDocHostUIHandler.OnDocWindowActivate
    End Sub

    Public Sub OnFrameWindowActivate(ByVal fActivate As Boolean) Implements clsIDoc.IDocHostUIHandler.OnFrameWindowActivate
    End Sub

    Public Sub ResizeBorder(ByRef prcBorder As mshtml.tagRECT, ByVal pUIWindow As clsIDoc.IOleInPlaceUIWindow, ByVal fFrameWindow As Boolean) Implements clsIDoc.IDocHostUIHandler.ResizeBorder
    End Sub

    Public Function ShowContextMenu(ByVal dwID As Integer, ByRef ppt As mshtml.tagPOINT, ByVal pcmdtReserved As Object, ByVal pdispReserved As Object) As Integer Implements clsIDoc.IDocHostUIHandler.ShowContextMenu
        ' A due time of 1 and an infinite period make the timer fire once, on a thread-pool thread,
        ' after this call has already returned to the engine. The engine's tagPOINT is copied into
        ' a System.Drawing.Point here. Because the callback runs off the UI thread, anything it
        ' does to the form must be marshalled to the form's thread.
        tmrShowContext = New System.Threading.Timer(AddressOf ShowContextMenuOnParent, New Object() {dwID, New Point(ppt.x, ppt.y), pcmdtReserved, pdispReserved}, 1, Timeout.Infinite)
        ' Returned at once, before the timer fires, whatever the menu id, so the engine's own menu
        ' is suppressed in every case.
        Return clsDocHostUIHandler.S_OK
    End Function

    ''' <summary>
    ''' The timer callback of ShowContextMenu: hands the menu id, point and reserved objects on to the form's
    ''' ShowContextMenu on the form's thread.
    ''' </summary>
    Private Sub ShowContextMenuOnParent(ByVal state As Object)
        Parent.Invoke(New delShowContextMenu(AddressOf Parent.ShowContextMenu), CType(state, Object()))
    End Sub

    Public Function TranslateAccelerator(ByRef lpMsg As clsIDoc.MSG, ByRef pguidCmdGroup As System.Guid, ByVal nCmdID As Integer) As Integer Implements clsIDoc.IDocHostUIHandler.TranslateAccelerator
        Return clsDocHostUIHandler.S_FALSE
    End Function

    Public Function TranslateUrl(ByVal dwTranslate As Integer, ByRef pchURLIn As UInt16, ByVal ppchURLOut As IntPtr) As Integer Implements clsIDoc.IDocHostUIHandler.TranslateUrl
    End Function

    Public Sub UpdateUI() Implements clsIDoc.IDocHostUIHandler.UpdateUI
    End Sub

    Public Function ShowUI(ByVal dwID As Integer, ByVal pActiveObject As clsIDoc.IOleInPlaceActiveObject, ByVal pCommandTarget As clsIDoc.IOleCommandTarget, ByVal pFrame As clsIDoc.IOleInPlaceFrame, ByVal pDoc As clsIDoc.IOleInPlaceUIWindow) As Integer Implements clsIDoc.IDocHostUIHandler.ShowUI
        Return clsDocHostUIHandler.S_OK
    End Function
End Class
