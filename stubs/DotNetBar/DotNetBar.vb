' Stand-in for DevComponents DotNetBar (menu bars, tool bars and context menus), which can't be had here.
' Only the members SmartIE calls: the DotNetBarManager loads its bars and context menus from the XML
' definition named by DefinitionName (a resource of the parent form's assembly ending in that name, else a
' file beside the program) and shows them as plain Windows Forms menu strips, tool strips and context menu
' strips in the form's top dock site. Item names, states and clicks are kept and raised as the callers expect.
Imports System.Collections.Generic
Imports System.ComponentModel
Imports System.IO
Imports System.Xml

Namespace Global.DevComponents.DotNetBar

    ''' <summary>
    ''' This stub defines only these few keys, while DotNetBar's eShortcut has many more.
    ''' </summary>
    Public Enum eShortcut
        None
        F1
        CtrlA
        CtrlC
        CtrlV
        CtrlX
        CtrlZ
        Del
        Ins
    End Enum

    Public Class PopupOpenEventArgs
        Inherits EventArgs
        Public Cancel As Boolean
    End Class

    ''' <summary>A form edge that holds bars; its height follows the visible bars in it.</summary>
    Public Class DockSite
        Inherits Panel
        Public Property BackgroundImageAlpha As Byte = 255
        Friend ReadOnly Docked As New List(Of Bar)

        Friend Sub Relayout()
            Dim H As Integer = 0
            For Each B As Bar In Docked
                If B.Visible Then H += B.Strip.Height
            Next
            Height = H
        End Sub
    End Class

    Public Class Bar
        Public Property Name As String
        Public Property Text As String
        Public ReadOnly Property Items As ItemCollection
        Friend Strip As ToolStrip
        Friend Site As DockSite
        Private bolVisible As Boolean = True

        Friend Sub New(ByVal Manager As DotNetBarManager)
            Items = New ItemCollection(Nothing, Manager)
        End Sub

        Public Property Visible As Boolean
            Get
                Return bolVisible
            End Get
            Set(ByVal value As Boolean)
                bolVisible = value
                If Strip IsNot Nothing Then
                    Strip.Visible = value
                    ' A hosted control is hidden with its strip and has to be shown again with it.
                    For Each I As ToolStripItem In Strip.Items
                        If TypeOf I Is ToolStripControlHost Then CType(I, ToolStripControlHost).Control.Visible = value
                    Next
                    Site.Relayout()
                End If
            End Set
        End Property
    End Class

    Public Class BarCollection
        Implements IEnumerable
        Private ReadOnly List As New List(Of Bar)

        Friend Sub Add(ByVal B As Bar)
            List.Add(B)
        End Sub

        Default Public ReadOnly Property Item(ByVal Index As Integer) As Bar
            Get
                Return List(Index)
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal Name As String) As Bar
            Get
                Return List.Find(Function(B) B.Name = Name)
            End Get
        End Property

        Public ReadOnly Property Count As Integer
            Get
                Return List.Count
            End Get
        End Property

        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return List.ToArray.GetEnumerator
        End Function
    End Class

    ''' <summary>The items of a bar, the sub-items of an item, or the context menus; an item is found by index or name.</summary>
    Public Class ItemCollection
        Implements IEnumerable
        Private ReadOnly List As New List(Of BaseItem)
        Private ReadOnly Owner As BaseItem
        Private ReadOnly Manager As DotNetBarManager

        Friend Sub New(ByVal Owner As BaseItem, ByVal Manager As DotNetBarManager)
            Me.Owner = Owner
            Me.Manager = Manager
        End Sub

        Default Public ReadOnly Property Item(ByVal Index As Integer) As BaseItem
            Get
                Return List(Index)
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal Name As String) As BaseItem
            Get
                Return List.Find(Function(I) I.Name = Name)
            End Get
        End Property

        Public ReadOnly Property Count As Integer
            Get
                Return List.Count
            End Get
        End Property

        Public Function Add(ByVal I As BaseItem) As Integer
            Insert(List.Count, I)
            Return List.Count - 1
        End Function

        Public Sub Insert(ByVal Index As Integer, ByVal I As BaseItem)
            I.Parent = Owner
            I.RootManager = Manager
            List.Insert(Index, I)
            Changed()
        End Sub

        Public Sub Remove(ByVal I As BaseItem)
            If List.Remove(I) Then Changed()
        End Sub

        Public Sub Remove(ByVal Index As Integer)
            List.RemoveAt(Index)
            Changed()
        End Sub

        Public Sub Remove(ByVal Name As String)
            Remove(Item(Name))
        End Sub

        Public Sub Clear()
            List.Clear()
            Changed()
        End Sub

        Public Function Contains(ByVal Name As String) As Boolean
            Return IndexOf(Name) > -1
        End Function

        Public Function Contains(ByVal I As BaseItem) As Boolean
            Return List.Contains(I)
        End Function

        Public Function IndexOf(ByVal I As BaseItem) As Integer
            Return List.IndexOf(I)
        End Function

        Public Function IndexOf(ByVal Name As String) As Integer
            Return List.FindIndex(Function(I) I.Name = Name)
        End Function

        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return List.ToArray.GetEnumerator
        End Function

        Private Sub Changed()
            If Owner IsNot Nothing Then Owner.SyncDropDown()
        End Sub
    End Class

    Public Class BaseItem
        Public Property Name As String
        Public Property Tag As Object
        Public Property BeginGroup As Boolean
        Public Property AutoCollapseOnClick As Boolean = True
        ''' <summary>On a tool bar, shows the item as a button with a drop-down of its sub-items.</summary>
        Public Property PopupButton As Boolean
        Private colSubItems As ItemCollection
        Public Property Parent As BaseItem
        Friend RootManager As DotNetBarManager
        Friend Shown As ToolStripItem
        Friend Separator As ToolStripSeparator
        Private strText As String = ""
        Private bolVisible As Boolean = True
        Private bolEnabled As Boolean = True

        Public Sub New()
            colSubItems = New ItemCollection(Me, Nothing)
        End Sub

        Public ReadOnly Property SubItems As ItemCollection
            Get
                Return colSubItems
            End Get
        End Property

        Public Property Text As String
            Get
                Return strText
            End Get
            Set(ByVal value As String)
                strText = value
                Sync()
            End Set
        End Property

        Public Property Visible As Boolean
            Get
                Return bolVisible
            End Get
            Set(ByVal value As Boolean)
                bolVisible = value
                Sync()
            End Set
        End Property

        Public Property Enabled As Boolean
            Get
                Return bolEnabled
            End Get
            Set(ByVal value As Boolean)
                bolEnabled = value
                Sync()
            End Set
        End Property

        Friend Function Manager() As DotNetBarManager
            If Parent IsNot Nothing Then Return Parent.Manager
            Return RootManager
        End Function

        ''' <summary>Raises the manager's ItemClick for this item, as a click on it does.</summary>
        Public Sub RaiseClick()
            If Manager() IsNot Nothing Then Manager.OnItemClick(Me)
        End Sub

        ''' <summary>Whether the item's drop-down or pop-up is open; setting it opens or closes it.</summary>
        Public Overridable Property Expanded As Boolean
            Get
                Return TypeOf Shown Is ToolStripDropDownItem AndAlso CType(Shown, ToolStripDropDownItem).DropDown.Visible
            End Get
            Set(ByVal value As Boolean)
                If TypeOf Shown Is ToolStripDropDownItem Then
                    If value Then
                        CType(Shown, ToolStripDropDownItem).ShowDropDown()
                    Else
                        CType(Shown, ToolStripDropDownItem).HideDropDown()
                    End If
                End If
            End Set
        End Property

        Public Shared Sub CollapseAll(ByVal Item As BaseItem)
            Do While Item IsNot Nothing
                Item.Expanded = False
                Item = Item.Parent
            Loop
        End Sub

        Public Overridable Function Clone() As BaseItem
            Dim I As BaseItem = CType(MemberwiseClone(), BaseItem)
            I.Shown = Nothing
            I.Separator = Nothing
            I.Parent = Nothing
            I.RootManager = Nothing
            I.colSubItems = New ItemCollection(I, Nothing)
            For Each S As BaseItem In SubItems
                I.SubItems.Add(S.Clone)
            Next
            Return I
        End Function

        Friend Overridable Sub Sync()
            If Shown Is Nothing Then Return
            If Not TypeOf Shown Is ToolStripControlHost Then Shown.Text = Text
            Shown.Enabled = Enabled
            Shown.Available = Visible
            If Separator IsNot Nothing Then Separator.Available = Visible
        End Sub

        ''' <summary>Rebuilds the shown drop-down from the sub-items.</summary>
        Friend Overridable Sub SyncDropDown()
            If TypeOf Shown Is ToolStripDropDownItem Then Fill(CType(Shown, ToolStripDropDownItem).DropDownItems, SubItems, True)
        End Sub

        Friend Shared Sub Fill(ByVal Target As ToolStripItemCollection, ByVal Items As ItemCollection, ByVal OnMenu As Boolean)
            Target.Clear()
            For Each I As BaseItem In Items
                I.Separator = Nothing
                If I.BeginGroup AndAlso Target.Count > 0 Then
                    I.Separator = New ToolStripSeparator
                    Target.Add(I.Separator)
                End If
                Target.Add(I.MakeShown(OnMenu))
            Next
        End Sub

        Friend Overridable Function MakeShown(ByVal OnMenu As Boolean) As ToolStripItem
            If OnMenu Then
                Shown = New ToolStripMenuItem
                AddHandler Shown.Click, AddressOf Shown_Click
            ElseIf PopupButton OrElse SubItems.Count > 0 Then
                Shown = New ToolStripSplitButton
                AddHandler CType(Shown, ToolStripSplitButton).ButtonClick, AddressOf Shown_Click
            Else
                Shown = New ToolStripButton
                AddHandler Shown.Click, AddressOf Shown_Click
            End If
            If TypeOf Shown Is ToolStripDropDownItem Then
                With CType(Shown, ToolStripDropDownItem)
                    AddHandler .DropDownOpening, AddressOf Shown_DropDownOpening
                    AddHandler .DropDownClosed, AddressOf Shown_DropDownClosed
                End With
                SyncDropDown()
            End If
            Sync()
            Return Shown
        End Function

        Private Sub Shown_Click(ByVal sender As Object, ByVal e As EventArgs)
            If SubItems.Count = 0 OrElse Not TypeOf sender Is ToolStripMenuItem Then RaiseClick()
        End Sub

        Private Sub Shown_DropDownOpening(ByVal sender As Object, ByVal e As EventArgs)
            If Manager() IsNot Nothing Then Manager.OnPopupOpen(Me)
        End Sub

        Friend Sub Shown_DropDownClosed(ByVal sender As Object, ByVal e As EventArgs)
            If Manager() IsNot Nothing Then Manager.OnPopupClose(Me)
        End Sub
    End Class

    Public Class ButtonItem
        Inherits BaseItem
        Private bolChecked As Boolean
        Private imgImage As Image
        Private icoIcon As Icon
        ''' <summary>
        ''' Nothing in this stub ever puts this image on the shown item, so a disabled item keeps
        ''' its normal image; DotNetBar shows DisabledImage while the item is disabled.
        ''' </summary>
        Public Property DisabledImage As Image
        ''' <summary>The context menu shown by Popup.</summary>
        Friend Menu As ContextMenuStrip

        Public Sub New()
            MyBase.New()
        End Sub

        Public Sub New(ByVal Name As String)
            MyBase.New()
            Me.Name = Name
        End Sub

        Public Sub New(ByVal Name As String, ByVal Text As String)
            Me.New(Name)
            Me.Text = Text
        End Sub

        Public Property Checked As Boolean
            Get
                Return bolChecked
            End Get
            Set(ByVal value As Boolean)
                bolChecked = value
                Sync()
            End Set
        End Property

        Public Property Image As Image
            Get
                Return imgImage
            End Get
            Set(ByVal value As Image)
                imgImage = value
                Sync()
            End Set
        End Property

        Public Property Icon As Icon
            Get
                Return icoIcon
            End Get
            Set(ByVal value As Icon)
                icoIcon = value
                Sync()
            End Set
        End Property

        ''' <summary>Shows the sub-items as a context menu at the given screen point.</summary>
        Public Sub Popup(ByVal P As Point)
            If Menu Is Nothing Then
                Menu = New ContextMenuStrip
                AddHandler Menu.Closed, AddressOf Shown_DropDownClosed
            End If
            If Manager() IsNot Nothing Then Manager.OnPopupOpen(Me)
            Fill(Menu.Items, SubItems, True)
            Menu.Show(P)
        End Sub

        Public Overrides Property Expanded As Boolean
            Get
                Return (Menu IsNot Nothing AndAlso Menu.Visible) OrElse MyBase.Expanded
            End Get
            Set(ByVal value As Boolean)
                If Not value AndAlso Menu IsNot Nothing Then Menu.Close()
                MyBase.Expanded = value
            End Set
        End Property

        Public Overrides Function Clone() As BaseItem
            Dim B As ButtonItem = CType(MyBase.Clone(), ButtonItem)
            B.Menu = Nothing
            Return B
        End Function

        Friend Overrides Sub Sync()
            MyBase.Sync()
            If Shown Is Nothing Then Return
            If Image IsNot Nothing Then
                Shown.Image = Image
            ElseIf Icon IsNot Nothing Then
                Shown.Image = Icon.ToBitmap
            End If
            If TypeOf Shown Is ToolStripMenuItem Then CType(Shown, ToolStripMenuItem).Checked = Checked
            If TypeOf Shown Is ToolStripButton Then CType(Shown, ToolStripButton).Checked = Checked
        End Sub
    End Class

    ''' <summary>An item that hosts a form's control, handed to it in the manager's ContainerLoadControl event.</summary>
    Public Class ControlContainerItem
        Inherits BaseItem
        Public Property Control As Control

        Friend Overrides Function MakeShown(ByVal OnMenu As Boolean) As ToolStripItem
            If Control Is Nothing Then
                Shown = New ToolStripLabel
            Else
                Shown = New HostItem(Control)
                ' The control keeps the size its form gave it.
                Shown.AutoSize = False
                Shown.Size = Control.Size
            End If
            Sync()
            Return Shown
        End Function

        ''' <summary>Mono's tool strip lays an item out at its preferred size, even one that doesn't size itself: here the control's.</summary>
        Private Class HostItem
            Inherits ToolStripControlHost

            Public Sub New(ByVal Control As Control)
                MyBase.New(Control)
            End Sub

            Public Overrides Function GetPreferredSize(ByVal constrainingSize As Size) As Size
                Return Control.Size
            End Function
        End Class
    End Class

    Public Class DotNetBarManager
        Inherits Component
        Public Event ItemClick As EventHandler
        Public Event PopupOpen(ByVal sender As Object, ByVal e As PopupOpenEventArgs)
        Public Event PopupClose As EventHandler
        Public Event ContainerLoadControl As EventHandler

        Public Property AllowUserBarCustomize As Boolean
        ''' <summary>
        ''' Nothing in this stub reads this list, so no shortcut is passed on; in DotNetBar, the
        ''' shortcuts listed here are dispatched to the control that has the input focus.
        ''' </summary>
        Public ReadOnly Property AutoDispatchShortcuts As New List(Of eShortcut)
        Public Property DefinitionName As String
        Public Property ParentForm As Form
        Public Property ThemeAware As Boolean
        Public Property TopDockSite As DockSite
        ''' <summary>
        ''' Load puts every bar in TopDockSite, so the bottom, left and right sites never hold a bar
        ''' in this stub; DotNetBar docks each bar at the side its definition gives.
        ''' </summary>
        Public Property BottomDockSite As DockSite
        Public Property LeftDockSite As DockSite
        Public Property RightDockSite As DockSite
        Private ReadOnly colBars As New BarCollection
        Private colContextMenus As ItemCollection
        Private bolLoaded As Boolean

        Public Sub New()
            colContextMenus = New ItemCollection(Nothing, Me)
        End Sub

        Public Sub New(ByVal Container As IContainer)
            Me.New()
            Container.Add(Me)
        End Sub

        Public ReadOnly Property Bars As BarCollection
            Get
                Load()
                Return colBars
            End Get
        End Property

        Public ReadOnly Property ContextMenus As ItemCollection
            Get
                Load()
                Return colContextMenus
            End Get
        End Property

        Friend Sub OnItemClick(ByVal I As BaseItem)
            RaiseEvent ItemClick(I, EventArgs.Empty)
        End Sub

        Friend Sub OnPopupOpen(ByVal I As BaseItem)
            ' The arguments are dropped once the event returns, so a handler that sets Cancel
            ' still lets the pop-up open in this stub; in DotNetBar, setting Cancel keeps the
            ' pop-up from opening.
            RaiseEvent PopupOpen(I, New PopupOpenEventArgs)
        End Sub

        ''' <summary>Raised after the pending click of an item in the closing pop-up has been handled.</summary>
        Friend Sub OnPopupClose(ByVal I As BaseItem)
            If ParentForm IsNot Nothing AndAlso ParentForm.IsHandleCreated Then
                ParentForm.BeginInvoke(New Action(Sub() RaiseEvent PopupClose(I, EventArgs.Empty)))
            Else
                RaiseEvent PopupClose(I, EventArgs.Empty)
            End If
        End Sub

        ''' <summary>Reads the definition once and puts its bars into the top dock site.</summary>
        Private Sub Load()
            If bolLoaded OrElse DefinitionName Is Nothing Then Return
            bolLoaded = True
            Dim X As New XmlDocument
            Dim A As Reflection.Assembly = If(ParentForm Is Nothing, Reflection.Assembly.GetEntryAssembly, ParentForm.GetType.Assembly)
            Dim strResource As String = Array.Find(A.GetManifestResourceNames, Function(N) N.EndsWith(DefinitionName))
            If strResource Is Nothing Then
                X.Load(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, DefinitionName))
            Else
                Using S As Stream = A.GetManifestResourceStream(strResource)
                    X.Load(S)
                End Using
            End If

            For Each E As XmlElement In X.DocumentElement.SelectNodes("Bar")
                Dim B As New Bar(Me)
                B.Name = E.GetAttribute("Name")
                B.Text = E.GetAttribute("Text")
                For Each IE As XmlElement In E.SelectNodes("Item")
                    B.Items.Add(ReadItem(IE))
                Next
                B.Strip = If(E.GetAttribute("MenuBar") = "true", New MenuStrip, New ToolStrip)
                B.Strip.Dock = DockStyle.Top
                B.Strip.GripStyle = ToolStripGripStyle.Hidden
                B.Strip.Text = B.Text
                BaseItem.Fill(B.Strip.Items, B.Items, TypeOf B.Strip Is MenuStrip)
                B.Site = TopDockSite
                TopDockSite.Docked.Add(B)
                TopDockSite.Controls.Add(B.Strip)
                B.Strip.BringToFront()
                AddHandler B.Strip.SizeChanged, Sub() TopDockSite.Relayout()
                B.Visible = E.GetAttribute("Visible") <> "false"
                colBars.Add(B)
            Next
            For Each IE As XmlElement In X.DocumentElement.SelectNodes("ContextMenus/Item")
                colContextMenus.Add(ReadItem(IE))
            Next
        End Sub

        Private Function ReadItem(ByVal E As XmlElement) As BaseItem
            Dim I As BaseItem
            If E.GetAttribute("Type") = "Container" Then
                I = New ControlContainerItem
            Else
                I = New ButtonItem
                CType(I, ButtonItem).Checked = E.GetAttribute("Checked") = "true"
            End If
            I.Name = E.GetAttribute("Name")
            I.Text = E.GetAttribute("Text")
            I.BeginGroup = E.GetAttribute("BeginGroup") = "true"
            I.PopupButton = E.GetAttribute("Popup") = "true"
            I.Visible = E.GetAttribute("Visible") <> "false"
            I.Enabled = E.GetAttribute("Enabled") <> "false"
            For Each S As XmlElement In E.SelectNodes("Item")
                I.SubItems.Add(ReadItem(S))
            Next
            If TypeOf I Is ControlContainerItem Then RaiseEvent ContainerLoadControl(I, EventArgs.Empty)
            Return I
        End Function
    End Class

End Namespace
