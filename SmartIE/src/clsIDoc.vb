Imports System.Windows.Forms
Imports System.Drawing

Imports System
Imports System.Runtime.InteropServices
Imports mshtml.tagRECT
Imports mshtml.tagPOINT

''' <summary>
''' Acts only as a container for COM interop interfaces, structures and enums, which other code
''' names as clsIDoc.X. It has no members of its own.
''' </summary>
Public Class clsIDoc

#Region "Interfaces"

    ''' <summary>
    ''' ComImport with this Guid binds the interface to the engine's IDocHostUIHandler.
    ''' InterfaceIsIUnknown means the engine calls methods by vtable slot in declaration order, so
    ''' the fifteen methods must stay exactly in this order; moving one makes the engine call the
    ''' wrong method. Methods marked PreserveSig hand their Integer straight back as the HRESULT.
    ''' Interop maps the results of the others, so they report success unless they throw, and a
    ''' thrown exception becomes a failing HRESULT.
    ''' </summary>
    <ComImport()> _
    <Guid("bd3f23c0-d43e-11cf-893b-00aa00bdce1a")> _
    <ComVisible(True)> _
    <InterfaceType(ComInterfaceType.InterfaceIsIUnknown)> _
    Public Interface IDocHostUIHandler

        ' Summary:
        '     Gets the show context menu.
        '
        ' Parameters:
        '   dwID:
        '     The Id.
        '
        ' Returns:
        '     The context menu show if 0, else if 1.
        <PreserveSig()> _
        Function ShowContextMenu(ByVal dwID As Integer, ByRef ppt As mshtml.tagPOINT, <MarshalAs(UnmanagedType.IUnknown)> ByVal pcmdtReserved As Object, <MarshalAs(UnmanagedType.IDispatch)> ByVal pdispReserved As Object) As Integer

        ' Summary:
        '     Gets the information of the host.
        '
        ' Parameters:
        '   pInfo:
        '     The DOCHOSTUIINFO instance that will get the information.
        Sub GetHostInfo(ByRef pInfo As DOCHOSTUIINFO)

        ' Summary:
        '     Shows the UI based on the IOleInPlaceActiveObject, IOleCommandTarget,
        '     IOleInPlaceFrame and IOleInPlaceUIWindow objects.
        '
        ' Parameters:
        '   dwID:
        '     The Id.
        '
        '   pActiveObject:
        '     The IOleInPlaceActiveObject instance.
        '
        '   pCommandTarget:
        '     The IOleCommandTarget instance.
        '
        '   pFrame:
        '     The IOleInPlaceFrame instance.
        '
        '   pDoc:
        '     The IOleInPlaceUIWindow instance.
        '
        ' Returns:
        '     0 if the host displays its own UI, 1 if it does not.
        <PreserveSig()> _
        Function ShowUI(ByVal dwID As Integer, ByVal pActiveObject As IOleInPlaceActiveObject, ByVal pCommandTarget As IOleCommandTarget, ByVal pFrame As IOleInPlaceFrame, ByVal pDoc As IOleInPlaceUIWindow) As Integer

        ' Summary:
        '     Hides the current UI.
        Sub HideUI()

        ' Summary:
        '     Updates the current UI.
        Sub UpdateUI()

        ' Summary:
        '     Enables the modeless dialog UI.
        '
        ' Parameters:
        '   fEnable:
        '     Determines if the modeless UI will be enabled, true by default.
        Sub EnableModeless(ByVal fEnable As Boolean)

        ' Summary:
        '     Activates the window's document.
        '
        ' Parameters:
        '   fActivate:
        '     Determines if the document will be activated or desactivated, it is true
        '     if it is activated, false if not.
        Sub OnDocWindowActivate(ByVal fActivate As Boolean)

        ' Summary:
        '     Activates the window's frame.
        '
        ' Parameters:
        '   fActivate:
        '     Determines if the frame will be activated or desactivated.
        Sub OnFrameWindowActivate(ByVal fActivate As Boolean)

        ' Summary:
        '     Resizes the border of the given items.
        '
        ' Parameters:
        '   prcBorder:
        '     The RECT object with the information.
        '
        '   pUIWindow:
        '     The given IOleInPlaceUIWindow object.
        '
        '   fFrameWindow:
        '     Determines if the given item will be used in the frame window.
        Sub ResizeBorder(ByRef prcBorder As mshtml.tagRECT, ByVal pUIWindow As IOleInPlaceUIWindow, ByVal fFrameWindow As Boolean)

        ' Summary:
        '     Translates the given key combinations in the accelerators.
        '
        ' Parameters:
        '   lpMsg:
        '     The lpMsg value.
        '
        '   pguidCmdGroup:
        '     The GUID parameter.
        '
        '   nCmdID:
        '     The integer value for the command Id.
        '
        ' Returns:
        '     0 if the key combination was handled, 1 if it was not.
        <PreserveSig()> _
        Function TranslateAccelerator(ByRef lpMsg As MSG, ByRef pguidCmdGroup As Guid, ByVal nCmdID As Integer) As Integer

        ' Summary:
        '     Gets a general UI option from the registry.
        '
        ' Parameters:
        '   pchKey:
        '     The string with the path to the option.
        '
        '   dw:
        '     The data of the option.
        Sub GetOptionKeyPath(ByRef pchKey As String, ByVal dw As Integer)

        ' Summary:
        '     Lets the host supply a drop target to replace the document's own.
        '
        ' Parameters:
        '   pDropTarget:
        '     The IDropTarget object.
        '
        '   ppDropTarget:
        '     The IDropTarget object.
        Sub GetDropTarget(ByVal pDropTarget As IDropTarget, ByRef ppDropTarget As IDropTarget)

        ' Summary:
        '     Receives the original object's IDispatch interface, if it is necessary.
        '
        ' Parameters:
        '   ppDispatch:
        '     The object's IDispatch object.
        Sub GetExternal(<MarshalAs(UnmanagedType.IDispatch)> ByRef ppDispatch As Object)

        ' Summary:
        '     Translates the given item.
        '
        ' Parameters:
        '   dwTranslate:
        '     The integer parameter with the data to translate.
        '
        '   pchURLIn:
        '     The string value which contains the data to translate.
        '
        '   ppchURLOut:
        '     The translated string.
        <PreserveSig()> _
        Function TranslateUrl(ByVal dwTranslate As Integer, ByRef pchURLIn As UInt16, ByVal ppchURLOut As IntPtr) As Integer

        ' Summary:
        '     Sets the window's data to the clipboard's data.
        '
        ' Parameters:
        '   pDO:
        '     The IDataObject instance with the document's information.
        '
        '   ppDORet:
        '     The windows's IDataObject instance.
        '
        ' Returns:
        '     The integer result code of the operation.
        <PreserveSig()> _
        Function FilterDataObject(ByVal pDO As ComTypes.IDataObject, ByRef ppDORet As ComTypes.IDataObject) As Integer

    End Interface

    ''' <summary>
    ''' An MSHTML document that supports this interface can be cast to it, and SetUIHandler can be
    ''' given an IDocHostUIHandler implementation such as clsDocHostUIHandler. From then on the
    ''' engine calls that handler for host info, context menus and keys. The single method fills the
    ''' first slot after IUnknown, and without PreserveSig a failing call surfaces as an exception.
    ''' </summary>
    <ComImport()> _
    <Guid("3050f3f0-98b5-11cf-bb82-00aa00bdce0b")> _
    <ComVisible(True)> _
    <InterfaceType(ComInterfaceType.InterfaceIsIUnknown)> _
        Public Interface ICustomDoc

        ' Summary:
        '     Sets the document's UI.
        '
        ' Parameters:
        '   pUIHandler:
        '     The IDocHostUIHandler object.
        Sub SetUIHandler(ByVal pUIHandler As IDocHostUIHandler)

    End Interface

    ''' <summary>
    ''' Standard OLE drop-target interface; DragEnter, DragOver, DragLeave and Drop must keep this
    ''' slot order. Here it appears only as the parameter type of GetDropTarget, whose
    ''' implementation in clsDocHostUIHandler leaves ppDropTarget untouched. Points are passed by
    ''' value as tagPOINT. In DragEnter, DragOver and Drop, pdwEffect is ByRef so the target can write back
    ''' the effect it chooses. No method uses PreserveSig, so failures come back as exceptions.
    ''' </summary>
    <ComImport()> _
    <Guid("00000122-0000-0000-C000-000000000046")> _
    <ComVisible(True)> _
    <InterfaceType(ComInterfaceType.InterfaceIsIUnknown)> _
        Public Interface IDropTarget

        ' Summary:
        '     Indicates when the cursor it is in the drop target's area.
        '
        ' Parameters:
        '   pDataObj:
        '     The data object.
        '
        '   grfKeyState:
        '     The state of the keyboard.
        '
        '   pt:
        '     The position of the cursor.
        '
        '   pdwEffect:
        '     The type of copy that is currently selected.
        Sub DragEnter(ByVal pDataObj As ComTypes.IDataObject, ByVal grfKeyState As Integer, ByVal pt As mshtml.tagPOINT, ByRef pdwEffect As Integer)

        ' Summary:
        '     Indicates whether a drop can be accepted, and the effect of drop.
        '
        ' Parameters:
        '   grfKeyState:
        '     The state of the keyboard.
        '
        '   pt:
        '     The position of the cursor.
        '
        '   pdwEffect:
        '     The type of copy that is currently selected.
        Sub DragOver(ByVal grfKeyState As Integer, ByVal pt As mshtml.tagPOINT, ByRef pdwEffect As Integer)

        ' Summary:
        '     Indicates the cursor has left the drop target's area.
        Sub DragLeave()

        ' Summary:
        '     Drops the object at the place where it is selected.
        '
        ' Parameters:
        '   pDataObj:
        '     The data object.
        '
        '   grfKeyState:
        '     The state of the keyboard.
        '
        '   pt:
        '     The position of the cursor.
        '
        '   pdwEffect:
        '     The type of copy that is currently selected.
        Sub Drop(ByVal pDataObj As ComTypes.IDataObject, ByVal grfKeyState As Integer, ByVal pt As mshtml.tagPOINT, ByRef pdwEffect As Integer)

    End Interface

    ''' <summary>
    ''' Command-routing interface with QueryStatus in the first slot after IUnknown and Exec in the
    ''' second. In this code it only types the pCommandTarget argument of ShowUI, which the handler
    ''' ignores. Neither method uses PreserveSig, so a failing HRESULT arrives as an exception.
    ''' </summary>
    <ComImport()> _
    <Guid("b722bccb-4e68-101b-a2bc-00aa00404770")> _
    <InterfaceType(ComInterfaceType.InterfaceIsIUnknown)> _
        Public Interface IOleCommandTarget

        ' Summary:
        '     Queries the state of the binded object.
        '
        ' Parameters:
        '   pguidCmdGroup:
        '     The binded object's GUID.
        '
        '   cCmds:
        '     The number of commands.
        '
        '   prgCmds:
        '     The commands.
        '
        '   pCmdText:
        '     The text of the commands.
        Sub QueryStatus(ByRef pguidCmdGroup As Guid, ByVal cCmds As UInteger, <MarshalAs(UnmanagedType.LPArray, SizeParamIndex:=1)> ByVal prgCmds As Object, ByRef pCmdText As Object)

        ' Summary:
        '     Executes a given command in the IOleCommandTarget interface.
        '
        ' Parameters:
        '   pguidCmdGroup:
        '     The GUID for the command group name.
        '
        '   nCmdId:
        '     The member ID of the command.
        '
        '   nCmdExecOpt:
        '     Determines if the command will be executed or displayed.
        '
        '   pvaIn:
        '     The IN arguments.
        '
        '   pvaOut:
        '     The OUT arguments.
        Sub Exec(ByRef pguidCmdGroup As Guid, ByVal nCmdId As UInteger, ByVal nCmdExecOpt As UInteger, ByRef pvaIn As Object, ByRef pvaOut As Object)

    End Interface

    ''' <summary>
    ''' The CLR does not lay out a ComImport interface's inherited methods in its vtable. So
    ''' although this interface Inherits IOleWindow, GetWindow and ContextSensitiveHelp are declared
    ''' again first to fill the slots after IUnknown. The four border and active-object methods
    ''' follow in the engine's order. Removing the redeclared pair would shift every later method by
    ''' two slots.
    ''' </summary>
    <ComImport()> _
    <Guid("00000115-0000-0000-C000-000000000046")> _
    <ComVisible(True)> _
    <InterfaceType(ComInterfaceType.InterfaceIsIUnknown)> _
        Public Interface IOleInPlaceUIWindow
        Inherits IOleWindow

        ' Summary:
        '     Gets the window.
        '
        ' Parameters:
        '   phwnd:
        '     The window parameter.
        Sub GetWindow(ByRef phwnd As IntPtr)

        ' Summary:
        '     Enters or leaves the mode for context-sensitive help.
        '
        ' Parameters:
        '   fEnterMode:
        '     Determines the help mode.
        Sub ContextSensitiveHelp(ByVal fEnterMode As Boolean)

        ' Summary:
        '     Returns the rectangle in which the object can place border adornments.
        '
        ' Parameters:
        '   lprectBorder:
        '     The rectangle in which tools can be placed.
        Sub GetBorder(ByRef lprectBorder As mshtml.tagRECT)

        ' Summary:
        '     Asks the object if it could add border space.
        '
        ' Parameters:
        '   pborderwidths:
        '     The required space.
        Sub RequestBorderSpace(ByRef pborderwidths As mshtml.tagRECT)

        ' Summary:
        '     Allocates space for the renders and tools to be added in the object.
        '
        ' Parameters:
        '   pborderwidths:
        '     The structure of the RECT object with the space information.
        Sub SetBorderSpace(ByRef pborderwidths As mshtml.tagRECT)

        ' Summary:
        '     Informs the container if the in-place object is initiated on a Windows
        '     Forms.
        '
        ' Parameters:
        '   pActiveObject:
        '     The in-place object.
        '
        '   pszObjName:
        '     The name of the object.
        Sub SetActiveObject(ByVal pActiveObject As IOleInPlaceActiveObject, ByVal pszObjName As String)

    End Interface

    ''' <summary>
    ''' Base of the in-place interfaces: GetWindow and ContextSensitiveHelp come right after the
    ''' three IUnknown slots. Every interface here that Inherits it repeats these two at the top of
    ''' its own declaration, and each copy must keep the same order.
    ''' </summary>
    <ComImport()> _
    <Guid("00000114-0000-0000-C000-000000000046")> _
    <ComVisible(True)> _
    <InterfaceType(ComInterfaceType.InterfaceIsIUnknown)> _
        Public Interface IOleWindow

        ' Summary:
        '     Gets the window.
        '
        ' Parameters:
        '   phwnd:
        '     The window parameters.
        Sub GetWindow(ByRef phwnd As IntPtr)

        ' Summary:
        '     Enters or leaves the mode for context-sensitive help.
        '
        ' Parameters:
        '   fEnterMode:
        '     Determines the help mode.
        Sub ContextSensitiveHelp(ByVal fEnterMode As Boolean)

    End Interface

    ''' <summary>
    ''' Like IOleInPlaceUIWindow, it repeats the two IOleWindow methods before its own five:
    ''' TranslateAccelerator, OnFrameWindowActivate, OnDocWindowActivate, ResizeBorder and
    ''' EnableModeless, in that slot order. It derives from IOleWindow directly, not from
    ''' IOleInPlaceUIWindow, so no border methods come before its own. In this code it types
    ''' ShowUI's pActiveObject and the argument of SetActiveObject.
    ''' </summary>
    <ComImport()> _
    <Guid("00000117-0000-0000-C000-000000000046")> _
    <ComVisible(True)> _
    <InterfaceType(ComInterfaceType.InterfaceIsIUnknown)> _
        Public Interface IOleInPlaceActiveObject
        Inherits IOleWindow

        ' Summary:
        '     Gets the window.
        '
        ' Parameters:
        '   phwnd:
        '     The window parameters.
        Sub GetWindow(ByRef phwnd As IntPtr)

        ' Summary:
        '     Enters or leaves the mode for context-sensitive help.
        '
        ' Parameters:
        '   fEnterMode:
        '     Determines the help mode.
        Sub ContextSensitiveHelp(ByVal fEnterMode As Boolean)

        ' Summary:
        '     Translates the window message.
        '
        ' Parameters:
        '   lpmsg:
        '     The message to translate.
        Sub TranslateAccelerator(ByRef lpmsg As MSG)

        ' Summary:
        '     Notifies the object if the fFrameWindow member contains the top-level
        '     parent frame's window.
        '
        ' Parameters:
        '   fActivate:
        '     Determines if the window ObjectFrame will be activated or disabled.
        Sub OnFrameWindowActivate(ByVal fActivate As Boolean)

        ' Summary:
        '     Notifies the object when the container's document window is activated
        '     or deactivated.
        '
        ' Parameters:
        '   fActivate:
        '     Determines if the document window will be activated or disabled.
        Sub OnDocWindowActivate(ByVal fActivate As Boolean)

        ' Summary:
        '     Learns the dimensions of the object's border space.
        '
        ' Parameters:
        '   prcBorder:
        '     The rectangle with the border space information.
        '
        '   pUIWindow:
        '     Determines if there is an active in-place frame window.
        '
        '   fFrameWindow:
        '     Determines if the parent container is the top-level parent frame.
        '
        ' Remarks:
        '     This function applies and crops the object's border space, when the application
        '     shows that the container can't resolve its border space.
        Sub ResizeBorder(ByRef prcBorder As mshtml.tagRECT, ByVal pUIWindow As IOleInPlaceUIWindow, ByVal fFrameWindow As Boolean)

        ' Summary:
        '     Enables or disables modeless dialog boxes.
        '
        ' Parameters:
        '   fEnable:
        '     Enables or disables the modeless dialog boxes.
        Sub EnableModeless(ByVal fEnable As Boolean)

    End Interface

    ''' <summary>
    ''' Derives from IOleInPlaceUIWindow, so its vtable must carry the two IOleWindow methods and
    ''' then the four IOleInPlaceUIWindow methods, redeclared in that order, before the six frame
    ''' methods from InsertMenus to TranslateAccelerator. That gives twelve slots after IUnknown.
    ''' Any change to the order or count of the repeated block misaligns the frame methods. Here it
    ''' only types ShowUI's pFrame argument.
    ''' </summary>
    <ComImport()> _
    <Guid("00000116-0000-0000-C000-000000000046")> _
    <ComVisible(True)> _
    <InterfaceType(ComInterfaceType.InterfaceIsIUnknown)> _
        Public Interface IOleInPlaceFrame
        Inherits IOleInPlaceUIWindow

        ' Summary:
        '     Gets the window.
        '
        ' Parameters:
        '   phwnd:
        '     The window parameter.
        Sub GetWindow(ByRef phwnd As IntPtr)

        ' Summary:
        '     Enters or leaves the mode for context-sensitive help.
        '
        ' Parameters:
        '   fEnterMode:
        '     Determines the help mode.
        Sub ContextSensitiveHelp(ByVal fEnterMode As Boolean)

        ' Summary:
        '     Returns the rectangle in which the object can place border adornments.
        '
        ' Parameters:
        '   lprectBorder:
        '     The rectangle in which tools can be placed.
        Sub GetBorder(ByRef lprectBorder As mshtml.tagRECT)

        ' Summary:
        '     Asks the object if it could add border space.
        '
        ' Parameters:
        '   pborderwidths:
        '     The required space.
        Sub RequestBorderSpace(ByRef pborderwidths As mshtml.tagRECT)

        ' Summary:
        '     Allocates space for the renders and tools to be added in the object.
        '
        ' Parameters:
        '   pborderwidths:
        '     The structure of the RECT object with the space information.
        Sub SetBorderSpace(ByRef pborderwidths As mshtml.tagRECT)

        ' Summary:
        '     Informs the container of the active in-place object.
        '
        ' Parameters:
        '   pActiveObject:
        '     The in-place object.
        '
        '   pszObjName:
        '     The name of the object.
        Sub SetActiveObject(ByVal pActiveObject As IOleInPlaceActiveObject, ByVal pszObjName As String)

        ' Summary:
        '     Inserts the menu's group to ShareMenu.
        '
        ' Parameters:
        '   hmenuShared:
        '     The ShareMenu's handle.
        '
        '   lpMenuWidths:
        '     The structure of the ShareMenu's menu group.
        Sub InsertMenus(ByVal hmenuShared As IntPtr, ByRef lpMenuWidths As OLEMENUGROUPWIDTHS)

        ' Summary:
        '     Sets the menu on the host window and merges In-Place Object's menu if
        '     it is necessary
        '
        ' Parameters:
        '   hmenuShared:
        '     The ShareMenu's handle.
        '
        '   holemenu:
        '     The In-Place Object's menu's handle.
        '
        '   hwndActiveObject:
        '     The In-Place Object's window handle.
        Sub SetMenu(ByVal hmenuShared As IntPtr, ByVal holemenu As IntPtr, ByVal hwndActiveObject As IntPtr)

        ' Summary:
        '     Used to request removal of the shared menu.
        '
        ' Parameters:
        '   hmenuShared:
        '     The handle of the menu to remove.
        Sub RemoveMenus(ByVal hmenuShared As IntPtr)

        ' Summary:
        '     Sets and displays status text about the In-Place Object in the container's
        '     frame window status line, if and only if, the container's status line
        '     is inactive.
        '
        ' Parameters:
        '   pszStatusText:
        '     The status text.
        Sub SetStatusText(ByVal pszStatusText As String)

        ' Summary:
        '     Used to enable or disable the container's frame window.
        '
        ' Parameters:
        '   fEnable:
        '     Determines if the frame window is enabled or disabled.
        Sub EnableModeless(ByVal fEnable As Boolean)

        ' Summary:
        '     Determines if the container has the specific accelerator.
        '
        ' Parameters:
        '   lpmsg:
        '     The accelerator.
        '
        '   wID:
        '     The 16-bit integer which identifies the accelerator.
        Sub TranslateAccelerator(ByRef lpmsg As MSG, ByVal wID As UInt16)

    End Interface

#End Region

#Region "Structure"
    ' Summary:
    '     Contains window message information.
    Structure MSG
        ''' <summary>
        ''' Fields follow the Win32 MSG layout in order. VB structures default to sequential layout,
        ''' which interop relies on to map each field, so reordering or inserting fields breaks
        ''' marshalling of lpMsg in every TranslateAccelerator declaration here.
        ''' </summary>
        Dim hwnd As IntPtr
        ''' <summary>
        ''' The message number the window received; TranslateAccelerator in clsDocHostUIHandler
        ''' returns S_FALSE without reading it.
        ''' </summary>
        Dim message As Integer
        Dim wParam As Integer
        Dim lParam As Integer
        ''' <summary>
        ''' When the message was posted, as a millisecond tick count from Windows.
        ''' </summary>
        Dim time As Integer
        ''' <summary>
        ''' Cursor position when the message was posted, in screen coordinates, held as the same
        ''' tagPOINT type the context-menu call receives.
        ''' </summary>
        Dim pt As mshtml.tagPOINT
    End Structure

    ' Summary:
    '     Contains the width of the items of the menu.
    Structure OLEMENUGROUPWIDTHS
        ''' <summary>
        ''' ByValArray with SizeConst 6 marshals the array inline as six Integers rather than as a
        ''' pointer, one count per menu group. An array field in a structure is Nothing until
        ''' allocated, so it must be sized to six elements before it is passed, for example ReDim
        ''' width(5) for indexes 0 to 5.
        ''' </summary>
        <MarshalAs(UnmanagedType.ByValArray, SizeConst:=6)> Dim width() As Integer
    End Structure

    ' Summary:
    '     Contains information of the DocHostUI.
    Structure DOCHOSTUIINFO
        ''' <summary>
        ''' Structure size in bytes. GetHostInfo sets it with Len(pInfo) rather than a fixed number,
        ''' so the value follows any change to the fields.
        ''' </summary>
        Dim cbSize As Integer
        ''' <summary>
        ''' Bit field: DOCHOSTUIFLAG values combine with Or. For example, DOCHOSTUIFLAG_THEME Or
        ''' DOCHOSTUIFLAG_NO3DBORDER gives 262144 + 4 = 262148. GetHostInfo assigns THEME alone.
        ''' </summary>
        Dim dwFlags As DOCHOSTUIFLAG
        ''' <summary>
        ''' Holds one DOCHOSTUIDBLCLK value and is not a bit field; GetHostInfo chooses
        ''' DOCHOSTUIDBLCLK_DEFAULT.
        ''' </summary>
        Dim dwDoubleClick As DOCHOSTUIDBLCLK
        ''' <summary>
        ''' Host style sheet text for the engine; GetHostInfo leaves this field and pchHostNS as the
        ''' engine passed them.
        ''' </summary>
        Dim pchHostCss As String
        Dim pchHostNS As String
    End Structure

#End Region

#Region "Enumerators"
    ' Summary:
    '     Contains the DocHostUI's flags.
    Enum DOCHOSTUIFLAG
        ' Summary:
        '     Determines if the DocHostUI's dialogs are used.
        DOCHOSTUIFLAG_DIALOG = 1
        ' Summary:
        '     Determines if the DocHostUI's menu help is disabled.
        DOCHOSTUIFLAG_DISABLE_HELP_MENU = 2
        ''' <summary>
        ''' Each member is a distinct power of two, so any set of them can be Or-ed into dwFlags
        ''' without overlap.
        ''' </summary>
        DOCHOSTUIFLAG_NO3DBORDER = 4
        DOCHOSTUIFLAG_SCROLL_NO = 8
        ' Summary:
        '     Determines if script is disabled while the DocHostUI is inactive.
        DOCHOSTUIFLAG_DISABLE_SCRIPT_INACTIVE = 16
        DOCHOSTUIFLAG_OPENNEWWIN = 32
        DOCHOSTUIFLAG_DISABLE_OFFSCREEN = 64
        DOCHOSTUIFLAG_FLAT_SCROLLBAR = 128
        DOCHOSTUIFLAG_DIV_BLOCKDEFAULT = 256
        DOCHOSTUIFLAG_ACTIVATE_CLIENTHIT_ONLY = 512
        DOCHOSTUIFLAG_OVERRIDEBEHAVIORFACTORY = 1024
        DOCHOSTUIFLAG_CODEPAGELINKEDFONTS = 2048
        DOCHOSTUIFLAG_URL_ENCODING_DISABLE_UTF8 = 4096
        DOCHOSTUIFLAG_URL_ENCODING_ENABLE_UTF8 = 8192
        ''' <summary>
        ''' This is bit 14 (16384), and the next member is 65536, so 32768 (bit 15) has no name
        ''' here; a flag value containing that bit would show as a plain number.
        ''' </summary>
        DOCHOSTUIFLAG_ENABLE_FORMS_AUTOCOMPLETE = 16384
        ' Summary:
        '     Determines if the DocHostUI's navigation inside the website is enabled.
        DOCHOSTUIFLAG_ENABLE_INPLACE_NAVIGATION = 65536
        DOCHOSTUIFLAG_IME_ENABLE_RECONVERSION = 131072
        ''' <summary>
        ''' 262144 is the only flag clsDocHostUIHandler.GetHostInfo sets. It and NOTHEME (524288)
        ''' are separate bits, so nothing in the type stops both being set at once.
        ''' </summary>
        DOCHOSTUIFLAG_THEME = 262144
        ' Summary:
        '     Determines if the DocHostUI's theme is disabled.
        DOCHOSTUIFLAG_NOTHEME = 524288
        DOCHOSTUIFLAG_NOPICS = 1048576
        ''' <summary>
        ''' The highest member is 2^21, so every member fits in the 32-bit Integer that backs
        ''' dwFlags.
        ''' </summary>
        DOCHOSTUIFLAG_NO3DOUTERBORDER = 2097152
    End Enum

    ' Summary:
    '     Contains the DocHostUI's double click events.
    Enum DOCHOSTUIDBLCLK
        ''' <summary>
        ''' The value GetHostInfo assigns, which leaves double-click handling to the engine's
        ''' default.
        ''' </summary>
        DOCHOSTUIDBLCLK_DEFAULT = 0
        ' Summary:
        '     It displays the Properties dialog box for the currently selected item.
        DOCHOSTUIDBLCLK_SHOWPROPERTIES = 1
        ''' <summary>
        ''' These members are consecutive values rather than bits, so dwDoubleClick holds exactly
        ''' one of them and they are not combined with Or.
        ''' </summary>
        DOCHOSTUIDBLCLK_SHOWCODE = 2
    End Enum
#End Region
End Class
