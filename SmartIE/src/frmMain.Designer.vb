Partial Class frmMain
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Friend WithEvents DotNetBarMenu As DevComponents.DotNetBar.DotNetBarManager
    Friend WithEvents barLeftDockSite As DevComponents.DotNetBar.DockSite
    Friend WithEvents barRightDockSite As DevComponents.DotNetBar.DockSite
    Friend WithEvents barTopDockSite As DevComponents.DotNetBar.DockSite
    Friend WithEvents barBottomDockSite As DevComponents.DotNetBar.DockSite
    Friend WithEvents StatusBar1 As System.Windows.Forms.StatusBar
    Friend WithEvents webBrowser As AxSHDocVw.AxWebBrowser
    Friend WithEvents cmbAddress As System.Windows.Forms.ComboBox
    Friend WithEvents txtGoogleSearch As System.Windows.Forms.TextBox
    Friend WithEvents picLogo As System.Windows.Forms.PictureBox
    Friend WithEvents picLogoAnimated As System.Windows.Forms.PictureBox
    Friend WithEvents pnlStatus As System.Windows.Forms.StatusBarPanel
    Friend WithEvents pnlProgress As System.Windows.Forms.StatusBarPanel
    Friend WithEvents prgrsPageload As System.Windows.Forms.ProgressBar
    Friend WithEvents pnlZone As System.Windows.Forms.StatusBarPanel
    Friend WithEvents pnlBrowser As System.Windows.Forms.Panel
    Friend WithEvents pnlLogo As System.Windows.Forms.Panel
    Friend WithEvents pnlSecureLock As System.Windows.Forms.StatusBarPanel
    Friend WithEvents picLogoStill As System.Windows.Forms.PictureBox
    Friend WithEvents tmrShow As System.Windows.Forms.Timer
    <DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Me.DotNetBarMenu = New DevComponents.DotNetBar.DotNetBarManager(Me.components)
        Me.barBottomDockSite = New DevComponents.DotNetBar.DockSite
        Me.barLeftDockSite = New DevComponents.DotNetBar.DockSite
        Me.barRightDockSite = New DevComponents.DotNetBar.DockSite
        Me.barTopDockSite = New DevComponents.DotNetBar.DockSite
        Me.pnlBrowser = New System.Windows.Forms.Panel
        Me.webBrowser = New AxSHDocVw.AxWebBrowser
        Me.picLogoAnimated = New System.Windows.Forms.PictureBox
        Me.txtGoogleSearch = New System.Windows.Forms.TextBox
        Me.cmbAddress = New System.Windows.Forms.ComboBox
        Me.StatusBar1 = New System.Windows.Forms.StatusBar
        Me.pnlStatus = New System.Windows.Forms.StatusBarPanel
        Me.pnlProgress = New System.Windows.Forms.StatusBarPanel
        Me.pnlSecureLock = New System.Windows.Forms.StatusBarPanel
        Me.pnlZone = New System.Windows.Forms.StatusBarPanel
        Me.picLogo = New System.Windows.Forms.PictureBox
        Me.prgrsPageload = New System.Windows.Forms.ProgressBar
        Me.pnlLogo = New System.Windows.Forms.Panel
        Me.picLogoStill = New System.Windows.Forms.PictureBox
        Me.tmrShow = New System.Windows.Forms.Timer(Me.components)
        Me.pnlBrowser.SuspendLayout()
        CType(Me.webBrowser, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picLogoAnimated, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pnlStatus, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pnlProgress, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pnlSecureLock, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pnlZone, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picLogo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlLogo.SuspendLayout()
        CType(Me.picLogoStill, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'DotNetBarMenu
        '
        Me.DotNetBarMenu.AllowUserBarCustomize = False
        Me.DotNetBarMenu.AutoDispatchShortcuts.Add(DevComponents.DotNetBar.eShortcut.F1)
        Me.DotNetBarMenu.AutoDispatchShortcuts.Add(DevComponents.DotNetBar.eShortcut.CtrlC)
        Me.DotNetBarMenu.AutoDispatchShortcuts.Add(DevComponents.DotNetBar.eShortcut.CtrlA)
        Me.DotNetBarMenu.AutoDispatchShortcuts.Add(DevComponents.DotNetBar.eShortcut.CtrlV)
        Me.DotNetBarMenu.AutoDispatchShortcuts.Add(DevComponents.DotNetBar.eShortcut.CtrlX)
        Me.DotNetBarMenu.AutoDispatchShortcuts.Add(DevComponents.DotNetBar.eShortcut.CtrlZ)
        Me.DotNetBarMenu.AutoDispatchShortcuts.Add(DevComponents.DotNetBar.eShortcut.Del)
        Me.DotNetBarMenu.AutoDispatchShortcuts.Add(DevComponents.DotNetBar.eShortcut.Ins)
        Me.DotNetBarMenu.BottomDockSite = Me.barBottomDockSite
        Me.DotNetBarMenu.DefinitionName = "frmMain.DotNetBarMenu.xml"
        Me.DotNetBarMenu.LeftDockSite = Me.barLeftDockSite
        Me.DotNetBarMenu.ParentForm = Me
        Me.DotNetBarMenu.RightDockSite = Me.barRightDockSite
        Me.DotNetBarMenu.ThemeAware = True
        Me.DotNetBarMenu.TopDockSite = Me.barTopDockSite
        '
        'barBottomDockSite
        '
        Me.barBottomDockSite.AccessibleRole = System.Windows.Forms.AccessibleRole.Window
        Me.barBottomDockSite.BackgroundImageAlpha = CType(255, Byte)
        Me.barBottomDockSite.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.barBottomDockSite.Location = New System.Drawing.Point(0, 646)
        Me.barBottomDockSite.Name = "barBottomDockSite"
        Me.barBottomDockSite.Size = New System.Drawing.Size(856, 0)
        Me.barBottomDockSite.TabIndex = 3
        Me.barBottomDockSite.TabStop = False
        '
        'barLeftDockSite
        '
        Me.barLeftDockSite.AccessibleRole = System.Windows.Forms.AccessibleRole.Window
        Me.barLeftDockSite.BackgroundImageAlpha = CType(255, Byte)
        Me.barLeftDockSite.Dock = System.Windows.Forms.DockStyle.Left
        Me.barLeftDockSite.Location = New System.Drawing.Point(0, 86)
        Me.barLeftDockSite.Name = "barLeftDockSite"
        Me.barLeftDockSite.Size = New System.Drawing.Size(0, 560)
        Me.barLeftDockSite.TabIndex = 0
        Me.barLeftDockSite.TabStop = False
        '
        'barRightDockSite
        '
        Me.barRightDockSite.AccessibleRole = System.Windows.Forms.AccessibleRole.Window
        Me.barRightDockSite.BackgroundImageAlpha = CType(255, Byte)
        Me.barRightDockSite.Dock = System.Windows.Forms.DockStyle.Right
        Me.barRightDockSite.Location = New System.Drawing.Point(856, 86)
        Me.barRightDockSite.Name = "barRightDockSite"
        Me.barRightDockSite.Size = New System.Drawing.Size(0, 560)
        Me.barRightDockSite.TabIndex = 1
        Me.barRightDockSite.TabStop = False
        '
        'barTopDockSite
        '
        Me.barTopDockSite.AccessibleRole = System.Windows.Forms.AccessibleRole.Window
        Me.barTopDockSite.BackgroundImageAlpha = CType(255, Byte)
        Me.barTopDockSite.Dock = System.Windows.Forms.DockStyle.Top
        Me.barTopDockSite.Location = New System.Drawing.Point(0, 0)
        Me.barTopDockSite.Name = "barTopDockSite"
        Me.barTopDockSite.Size = New System.Drawing.Size(856, 86)
        Me.barTopDockSite.TabIndex = 2
        Me.barTopDockSite.TabStop = False
        '
        'pnlBrowser
        '
        Me.pnlBrowser.BackColor = System.Drawing.Color.White
        Me.pnlBrowser.Controls.Add(Me.webBrowser)
        Me.pnlBrowser.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlBrowser.Location = New System.Drawing.Point(0, 86)
        Me.pnlBrowser.Name = "pnlBrowser"
        Me.pnlBrowser.Size = New System.Drawing.Size(856, 538)
        Me.pnlBrowser.TabIndex = 4
        '
        'webBrowser
        '
        Me.webBrowser.Enabled = True
        Me.webBrowser.Location = New System.Drawing.Point(0, 0)
        Me.webBrowser.OcxState = CType(resources.GetObject("webBrowser.OcxState"), System.Windows.Forms.AxHost.State)
        Me.webBrowser.Size = New System.Drawing.Size(808, 474)
        '
        'picLogoAnimated
        '
        Me.picLogoAnimated.Image = CType(resources.GetObject("picLogoAnimated.Image"), System.Drawing.Image)
        Me.picLogoAnimated.Location = New System.Drawing.Point(6, 1)
        Me.picLogoAnimated.Name = "picLogoAnimated"
        Me.picLogoAnimated.Size = New System.Drawing.Size(30, 20)
        Me.picLogoAnimated.TabIndex = 1
        Me.picLogoAnimated.TabStop = False
        '
        'txtGoogleSearch
        '
        Me.txtGoogleSearch.Location = New System.Drawing.Point(520, 64)
        Me.txtGoogleSearch.Name = "txtGoogleSearch"
        Me.txtGoogleSearch.Size = New System.Drawing.Size(144, 20)
        Me.txtGoogleSearch.TabIndex = 2
        '
        'cmbAddress
        '
        Me.cmbAddress.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmbAddress.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.AllUrl
        Me.cmbAddress.FormattingEnabled = True
        Me.cmbAddress.Location = New System.Drawing.Point(64, 64)
        Me.cmbAddress.Name = "cmbAddress"
        Me.cmbAddress.Size = New System.Drawing.Size(680, 21)
        Me.cmbAddress.TabIndex = 1
        '
        'StatusBar1
        '
        Me.StatusBar1.Location = New System.Drawing.Point(0, 624)
        Me.StatusBar1.Name = "StatusBar1"
        Me.StatusBar1.Panels.AddRange(New System.Windows.Forms.StatusBarPanel() {Me.pnlStatus, Me.pnlProgress, Me.pnlSecureLock, Me.pnlZone})
        Me.StatusBar1.ShowPanels = True
        Me.StatusBar1.Size = New System.Drawing.Size(856, 22)
        Me.StatusBar1.TabIndex = 5
        Me.StatusBar1.Text = "StatusBar1"
        '
        'pnlStatus
        '
        Me.pnlStatus.AutoSize = System.Windows.Forms.StatusBarPanelAutoSize.Spring
        Me.pnlStatus.Icon = CType(resources.GetObject("pnlStatus.Icon"), System.Drawing.Icon)
        Me.pnlStatus.Name = "pnlStatus"
        Me.pnlStatus.Text = "Ready"
        Me.pnlStatus.Width = 613
        '
        'pnlProgress
        '
        Me.pnlProgress.Name = "pnlProgress"
        '
        'pnlSecureLock
        '
        Me.pnlSecureLock.Icon = CType(resources.GetObject("pnlSecureLock.Icon"), System.Drawing.Icon)
        Me.pnlSecureLock.Name = "pnlSecureLock"
        Me.pnlSecureLock.Width = 26
        '
        'pnlZone
        '
        Me.pnlZone.Name = "pnlZone"
        '
        'picLogo
        '
        Me.picLogo.BackColor = System.Drawing.Color.Red
        Me.picLogo.Image = CType(resources.GetObject("picLogo.Image"), System.Drawing.Image)
        Me.picLogo.Location = New System.Drawing.Point(0, 0)
        Me.picLogo.Name = "picLogo"
        Me.picLogo.Size = New System.Drawing.Size(40, 24)
        Me.picLogo.TabIndex = 3
        Me.picLogo.TabStop = False
        '
        'prgrsPageload
        '
        Me.prgrsPageload.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.prgrsPageload.Location = New System.Drawing.Point(622, 628)
        Me.prgrsPageload.Name = "prgrsPageload"
        Me.prgrsPageload.Size = New System.Drawing.Size(95, 16)
        Me.prgrsPageload.TabIndex = 7
        '
        'pnlLogo
        '
        Me.pnlLogo.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlLogo.Controls.Add(Me.picLogoStill)
        Me.pnlLogo.Controls.Add(Me.picLogoAnimated)
        Me.pnlLogo.Controls.Add(Me.picLogo)
        Me.pnlLogo.Location = New System.Drawing.Point(816, 0)
        Me.pnlLogo.Name = "pnlLogo"
        Me.pnlLogo.Size = New System.Drawing.Size(64, 24)
        Me.pnlLogo.TabIndex = 8
        '
        'picLogoStill
        '
        Me.picLogoStill.Image = CType(resources.GetObject("picLogoStill.Image"), System.Drawing.Image)
        Me.picLogoStill.Location = New System.Drawing.Point(6, 1)
        Me.picLogoStill.Name = "picLogoStill"
        Me.picLogoStill.Size = New System.Drawing.Size(27, 20)
        Me.picLogoStill.TabIndex = 6
        Me.picLogoStill.TabStop = False
        '
        'tmrShow
        '
        Me.tmrShow.Enabled = True
        '
        'frmMain
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(856, 646)
        Me.Controls.Add(Me.pnlBrowser)
        Me.Controls.Add(Me.StatusBar1)
        Me.Controls.Add(Me.pnlLogo)
        Me.Controls.Add(Me.prgrsPageload)
        Me.Controls.Add(Me.cmbAddress)
        Me.Controls.Add(Me.txtGoogleSearch)
        Me.Controls.Add(Me.barLeftDockSite)
        Me.Controls.Add(Me.barRightDockSite)
        Me.Controls.Add(Me.barTopDockSite)
        Me.Controls.Add(Me.barBottomDockSite)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmMain"
        Me.Text = "SmartIE"
        Me.pnlBrowser.ResumeLayout(False)
        CType(Me.webBrowser, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picLogoAnimated, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pnlStatus, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pnlProgress, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pnlSecureLock, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pnlZone, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picLogo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlLogo.ResumeLayout(False)
        CType(Me.picLogoStill, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
