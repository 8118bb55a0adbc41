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

    Friend WithEvents MenuItem6 As System.Windows.Forms.MenuItem
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents dockOutput As TD.SandDock.DockableWindow
    Friend WithEvents MenuItem12 As System.Windows.Forms.MenuItem
    Friend WithEvents toolBarCompile As System.Windows.Forms.ToolBarButton
    Friend WithEvents MainMenu1 As System.Windows.Forms.MainMenu
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem4 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem5 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem7 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem8 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem2 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem10 As System.Windows.Forms.MenuItem
    Friend WithEvents toolBarNew As System.Windows.Forms.ToolBarButton
    Friend WithEvents MenuItem11 As System.Windows.Forms.MenuItem
    Friend WithEvents mainStatusBar As System.Windows.Forms.StatusBar
    Friend WithEvents MenuItem9 As System.Windows.Forms.MenuItem
    Friend WithEvents SandDockManager1 As TD.SandDock.SandDockManager
    Friend WithEvents leftSandDock As TD.SandDock.DockContainer
    Friend WithEvents rightSandDock As TD.SandDock.DockContainer
    Friend WithEvents bottomSandDock As TD.SandDock.DockContainer
    Friend WithEvents topSandDock As TD.SandDock.DockContainer
    Friend WithEvents textOutput As System.Windows.Forms.RichTextBox
    Friend WithEvents dlgOpen As System.Windows.Forms.OpenFileDialog
    Friend WithEvents MenuItem3 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem14 As System.Windows.Forms.MenuItem
    Friend WithEvents dlgSave As System.Windows.Forms.SaveFileDialog
    Friend WithEvents toolBarMain As System.Windows.Forms.ToolBar
    Friend WithEvents toolBarOpen As System.Windows.Forms.ToolBarButton
    Friend WithEvents MenuItem18 As System.Windows.Forms.MenuItem
    Friend WithEvents toolBarSave As System.Windows.Forms.ToolBarButton
    Friend WithEvents MenuItem17 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem16 As System.Windows.Forms.MenuItem
    Friend WithEvents ToolBarButton1 As System.Windows.Forms.ToolBarButton
    Friend WithEvents MenuItem15 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem13 As System.Windows.Forms.MenuItem

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmMain))
        Me.MainMenu1 = New System.Windows.Forms.MainMenu()
        Me.MenuItem1 = New System.Windows.Forms.MenuItem()
        Me.MenuItem4 = New System.Windows.Forms.MenuItem()
        Me.MenuItem5 = New System.Windows.Forms.MenuItem()
        Me.MenuItem10 = New System.Windows.Forms.MenuItem()
        Me.MenuItem6 = New System.Windows.Forms.MenuItem()
        Me.MenuItem7 = New System.Windows.Forms.MenuItem()
        Me.MenuItem11 = New System.Windows.Forms.MenuItem()
        Me.MenuItem8 = New System.Windows.Forms.MenuItem()
        Me.MenuItem13 = New System.Windows.Forms.MenuItem()
        Me.MenuItem14 = New System.Windows.Forms.MenuItem()
        Me.MenuItem2 = New System.Windows.Forms.MenuItem()
        Me.MenuItem9 = New System.Windows.Forms.MenuItem()
        Me.MenuItem12 = New System.Windows.Forms.MenuItem()
        Me.MenuItem15 = New System.Windows.Forms.MenuItem()
        Me.MenuItem16 = New System.Windows.Forms.MenuItem()
        Me.MenuItem17 = New System.Windows.Forms.MenuItem()
        Me.MenuItem18 = New System.Windows.Forms.MenuItem()
        Me.MenuItem3 = New System.Windows.Forms.MenuItem()
        Me.mainStatusBar = New System.Windows.Forms.StatusBar()
        Me.SandDockManager1 = New TD.SandDock.SandDockManager()
        Me.leftSandDock = New TD.SandDock.DockContainer()
        Me.rightSandDock = New TD.SandDock.DockContainer()
        Me.bottomSandDock = New TD.SandDock.DockContainer()
        Me.dockOutput = New TD.SandDock.DockableWindow()
        Me.textOutput = New System.Windows.Forms.RichTextBox()
        Me.topSandDock = New TD.SandDock.DockContainer()
        Me.dlgOpen = New System.Windows.Forms.OpenFileDialog()
        Me.dlgSave = New System.Windows.Forms.SaveFileDialog()
        Me.toolBarMain = New System.Windows.Forms.ToolBar()
        Me.toolBarNew = New System.Windows.Forms.ToolBarButton()
        Me.toolBarOpen = New System.Windows.Forms.ToolBarButton()
        Me.toolBarSave = New System.Windows.Forms.ToolBarButton()
        Me.ToolBarButton1 = New System.Windows.Forms.ToolBarButton()
        Me.toolBarCompile = New System.Windows.Forms.ToolBarButton()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.bottomSandDock.SuspendLayout()
        Me.dockOutput.SuspendLayout()
        Me.SuspendLayout()
        '
        'MainMenu1
        '
        Me.MainMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem1, Me.MenuItem13, Me.MenuItem2})
        '
        'MenuItem1
        '
        Me.MenuItem1.Index = 0
        Me.MenuItem1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem4, Me.MenuItem5, Me.MenuItem10, Me.MenuItem6, Me.MenuItem7, Me.MenuItem11, Me.MenuItem8})
        Me.MenuItem1.Text = "&File"
        '
        'MenuItem4
        '
        Me.MenuItem4.Index = 0
        Me.MenuItem4.Shortcut = System.Windows.Forms.Shortcut.CtrlN
        Me.MenuItem4.Text = "&New"
        '
        'MenuItem5
        '
        Me.MenuItem5.Index = 1
        Me.MenuItem5.Shortcut = System.Windows.Forms.Shortcut.CtrlO
        Me.MenuItem5.Text = "&Open"
        '
        'MenuItem10
        '
        Me.MenuItem10.Index = 2
        Me.MenuItem10.Text = "-"
        '
        'MenuItem6
        '
        Me.MenuItem6.Index = 3
        Me.MenuItem6.Shortcut = System.Windows.Forms.Shortcut.CtrlS
        Me.MenuItem6.Text = "&Save"
        '
        'MenuItem7
        '
        Me.MenuItem7.Index = 4
        Me.MenuItem7.Text = "&Save As"
        '
        'MenuItem11
        '
        Me.MenuItem11.Index = 5
        Me.MenuItem11.Text = "-"
        '
        'MenuItem8
        '
        Me.MenuItem8.Index = 6
        Me.MenuItem8.Text = "E&xit"
        '
        'MenuItem13
        '
        Me.MenuItem13.Index = 1
        Me.MenuItem13.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem14})
        Me.MenuItem13.Text = "&Build"
        '
        'MenuItem14
        '
        Me.MenuItem14.Index = 0
        Me.MenuItem14.Shortcut = System.Windows.Forms.Shortcut.CtrlB
        Me.MenuItem14.Text = "&Compile Shader"
        '
        'MenuItem2
        '
        Me.MenuItem2.Index = 2
        Me.MenuItem2.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem9, Me.MenuItem12, Me.MenuItem15, Me.MenuItem16, Me.MenuItem17, Me.MenuItem18, Me.MenuItem3})
        Me.MenuItem2.Text = "&Help"
        '
        'MenuItem9
        '
        Me.MenuItem9.Index = 0
        Me.MenuItem9.Shortcut = System.Windows.Forms.Shortcut.F1
        Me.MenuItem9.Text = "&Help Topics"
        '
        'MenuItem12
        '
        Me.MenuItem12.Index = 1
        Me.MenuItem12.Text = "-"
        '
        'MenuItem15
        '
        Me.MenuItem15.Index = 2
        Me.MenuItem15.Text = "&Contents..."
        '
        'MenuItem16
        '
        Me.MenuItem16.Index = 3
        Me.MenuItem16.Text = "&Index..."
        '
        'MenuItem17
        '
        Me.MenuItem17.Index = 4
        Me.MenuItem17.Text = "&Search..."
        '
        'MenuItem18
        '
        Me.MenuItem18.Index = 5
        Me.MenuItem18.Text = "-"
        '
        'MenuItem3
        '
        Me.MenuItem3.Index = 6
        Me.MenuItem3.Text = "About TV3D Simple FX Editor..."
        '
        'mainStatusBar
        '
        Me.mainStatusBar.Location = New System.Drawing.Point(0, 531)
        Me.mainStatusBar.Name = "mainStatusBar"
        Me.mainStatusBar.Size = New System.Drawing.Size(672, 22)
        Me.mainStatusBar.TabIndex = 1
        Me.mainStatusBar.Text = "No File ..."
        '
        'SandDockManager1
        '
        Me.SandDockManager1.DockSystemContainer = Me
        Me.SandDockManager1.OwnerForm = Me
        '
        'leftSandDock
        '
        Me.leftSandDock.Dock = System.Windows.Forms.DockStyle.Left
        Me.leftSandDock.LayoutSystem = New TD.SandDock.SplitLayoutSystem(250, 400, System.Windows.Forms.Orientation.Horizontal, New TD.SandDock.LayoutSystemBase() {})
        Me.leftSandDock.Location = New System.Drawing.Point(0, 58)
        Me.leftSandDock.Manager = Me.SandDockManager1
        Me.leftSandDock.Name = "leftSandDock"
        Me.leftSandDock.Size = New System.Drawing.Size(0, 297)
        Me.leftSandDock.TabIndex = 2
        '
        'rightSandDock
        '
        Me.rightSandDock.Dock = System.Windows.Forms.DockStyle.Right
        Me.rightSandDock.LayoutSystem = New TD.SandDock.SplitLayoutSystem(250, 400, System.Windows.Forms.Orientation.Horizontal, New TD.SandDock.LayoutSystemBase() {})
        Me.rightSandDock.Location = New System.Drawing.Point(672, 58)
        Me.rightSandDock.Manager = Me.SandDockManager1
        Me.rightSandDock.Name = "rightSandDock"
        Me.rightSandDock.Size = New System.Drawing.Size(0, 297)
        Me.rightSandDock.TabIndex = 3
        '
        'bottomSandDock
        '
        Me.bottomSandDock.Controls.Add(Me.dockOutput)
        Me.bottomSandDock.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.bottomSandDock.LayoutSystem = New TD.SandDock.SplitLayoutSystem(250, 400, System.Windows.Forms.Orientation.Vertical, New TD.SandDock.LayoutSystemBase() {New TD.SandDock.ControlLayoutSystem(672, 172, New TD.SandDock.DockControl() {Me.dockOutput}, Me.dockOutput)})
        Me.bottomSandDock.Location = New System.Drawing.Point(0, 355)
        Me.bottomSandDock.Manager = Me.SandDockManager1
        Me.bottomSandDock.Name = "bottomSandDock"
        Me.bottomSandDock.Size = New System.Drawing.Size(672, 176)
        Me.bottomSandDock.TabIndex = 4
        '
        'dockOutput
        '
        Me.dockOutput.Controls.Add(Me.textOutput)
        Me.dockOutput.Guid = New System.Guid("0bd0bd68-fc8b-4699-bba1-59a3f5a1471d")
        Me.dockOutput.Location = New System.Drawing.Point(0, 20)
        Me.dockOutput.Name = "dockOutput"
        Me.dockOutput.Size = New System.Drawing.Size(672, 132)
        Me.dockOutput.TabIndex = 0
        Me.dockOutput.Text = "Output"
        '
        'textOutput
        '
        Me.textOutput.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.textOutput.Dock = System.Windows.Forms.DockStyle.Fill
        Me.textOutput.Location = New System.Drawing.Point(0, 0)
        Me.textOutput.Name = "textOutput"
        Me.textOutput.ReadOnly = True
        Me.textOutput.Size = New System.Drawing.Size(672, 132)
        Me.textOutput.TabIndex = 0
        Me.textOutput.Text = ""
        Me.textOutput.WordWrap = False
        '
        'topSandDock
        '
        Me.topSandDock.Dock = System.Windows.Forms.DockStyle.Top
        Me.topSandDock.LayoutSystem = New TD.SandDock.SplitLayoutSystem(250, 400, System.Windows.Forms.Orientation.Horizontal, New TD.SandDock.LayoutSystemBase() {})
        Me.topSandDock.Location = New System.Drawing.Point(0, 0)
        Me.topSandDock.Manager = Me.SandDockManager1
        Me.topSandDock.Name = "topSandDock"
        Me.topSandDock.Size = New System.Drawing.Size(672, 0)
        Me.topSandDock.TabIndex = 5
        '
        'dlgOpen
        '
        Me.dlgOpen.DefaultExt = "fx"
        Me.dlgOpen.Filter = "HLSL/Fx Files (*.hlsl, *.fx)|*.fx;*.hlsl|All Files (*.*)|*.*"
        Me.dlgOpen.Title = "Open HLSL Fx File"
        '
        'dlgSave
        '
        Me.dlgSave.DefaultExt = "fx"
        Me.dlgSave.Filter = "HLSL/Fx Files (*.hlsl, *.fx)|*.fx;*.hlsl|All files (*.*)|*.*"
        Me.dlgSave.Title = "Save HLSL/Fx File"
        '
        'toolBarMain
        '
        Me.toolBarMain.Appearance = System.Windows.Forms.ToolBarAppearance.Flat
        Me.toolBarMain.Buttons.AddRange(New System.Windows.Forms.ToolBarButton() {Me.toolBarNew, Me.toolBarOpen, Me.toolBarSave, Me.ToolBarButton1, Me.toolBarCompile})
        Me.toolBarMain.ButtonSize = New System.Drawing.Size(20, 5)
        Me.toolBarMain.DropDownArrows = True
        Me.toolBarMain.ImageList = Me.ImageList1
        Me.toolBarMain.Location = New System.Drawing.Point(0, 0)
        Me.toolBarMain.Name = "toolBarMain"
        Me.toolBarMain.ShowToolTips = True
        Me.toolBarMain.Size = New System.Drawing.Size(672, 58)
        Me.toolBarMain.TabIndex = 6
        '
        'toolBarNew
        '
        Me.toolBarNew.ImageIndex = 2
        Me.toolBarNew.Text = "New"
        '
        'toolBarOpen
        '
        Me.toolBarOpen.ImageIndex = 1
        Me.toolBarOpen.Text = "Open"
        '
        'toolBarSave
        '
        Me.toolBarSave.ImageIndex = 0
        Me.toolBarSave.Text = "Save"
        '
        'ToolBarButton1
        '
        Me.ToolBarButton1.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        '
        'toolBarCompile
        '
        Me.toolBarCompile.ImageIndex = 3
        Me.toolBarCompile.Text = "Build"
        '
        'ImageList1
        '
        Me.ImageList1.ImageSize = New System.Drawing.Size(32, 32)
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        '
        'frmMain
        '
        Me.AllowDrop = True
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(672, 553)
        Me.Controls.Add(Me.leftSandDock)
        Me.Controls.Add(Me.rightSandDock)
        Me.Controls.Add(Me.toolBarMain)
        Me.Controls.Add(Me.bottomSandDock)
        Me.Controls.Add(Me.topSandDock)
        Me.Controls.Add(Me.mainStatusBar)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Menu = Me.MainMenu1
        Me.Name = "frmMain"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "TV3D Simple FX Editor"
        Me.bottomSandDock.ResumeLayout(False)
        Me.dockOutput.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
