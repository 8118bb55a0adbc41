<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmConfig
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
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
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmConfig))
        Me.Label4 = New System.Windows.Forms.Label
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.chkWindowed = New System.Windows.Forms.CheckBox
        Me.lstResolutions = New System.Windows.Forms.ComboBox
        Me.lstAdapters = New System.Windows.Forms.ComboBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.rtbInfo = New System.Windows.Forms.RichTextBox
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.lstScenes = New System.Windows.Forms.ListBox
        Me.linkDownloadScenes = New System.Windows.Forms.LinkLabel
        Me.btnLaunch = New System.Windows.Forms.Button
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label4.Font = New System.Drawing.Font("Arial", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.White
        Me.Label4.Location = New System.Drawing.Point(448, 480)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(344, 16)
        Me.Label4.TabIndex = 8
        Me.Label4.Text = "Copyright (c)2007 by Truevision3D, LLC"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.BottomRight
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox1.Controls.Add(Me.chkWindowed)
        Me.GroupBox1.Controls.Add(Me.lstResolutions)
        Me.GroupBox1.Controls.Add(Me.lstAdapters)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Font = New System.Drawing.Font("Arial", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.ForeColor = System.Drawing.Color.White
        Me.GroupBox1.Location = New System.Drawing.Point(16, 104)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(272, 136)
        Me.GroupBox1.TabIndex = 9
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Hardware Settings"
        '
        'chkWindowed
        '
        Me.chkWindowed.Location = New System.Drawing.Point(160, 112)
        Me.chkWindowed.Name = "chkWindowed"
        Me.chkWindowed.TabIndex = 8
        Me.chkWindowed.Text = "Windowed"
        '
        'lstResolutions
        '
        Me.lstResolutions.Font = New System.Drawing.Font("Arial", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstResolutions.Location = New System.Drawing.Point(16, 88)
        Me.lstResolutions.Name = "lstResolutions"
        Me.lstResolutions.Size = New System.Drawing.Size(240, 21)
        Me.lstResolutions.TabIndex = 3
        '
        'lstAdapters
        '
        Me.lstAdapters.Font = New System.Drawing.Font("Arial", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstAdapters.Location = New System.Drawing.Point(16, 40)
        Me.lstAdapters.Name = "lstAdapters"
        Me.lstAdapters.Size = New System.Drawing.Size(240, 21)
        Me.lstAdapters.TabIndex = 2
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Arial", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Location = New System.Drawing.Point(16, 72)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(176, 16)
        Me.Label2.TabIndex = 7
        Me.Label2.Text = "Resolution"
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label1.Font = New System.Drawing.Font("Arial", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(16, 24)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(176, 16)
        Me.Label1.TabIndex = 6
        Me.Label1.Text = "Adapter"
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox2.Controls.Add(Me.rtbInfo)
        Me.GroupBox2.Font = New System.Drawing.Font("Arial", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.ForeColor = System.Drawing.Color.White
        Me.GroupBox2.Location = New System.Drawing.Point(16, 256)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(272, 216)
        Me.GroupBox2.TabIndex = 10
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Hardware Information"
        '
        'rtbInfo
        '
        Me.rtbInfo.Font = New System.Drawing.Font("Arial", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rtbInfo.Location = New System.Drawing.Point(16, 24)
        Me.rtbInfo.Name = "rtbInfo"
        Me.rtbInfo.ReadOnly = True
        Me.rtbInfo.Size = New System.Drawing.Size(240, 176)
        Me.rtbInfo.TabIndex = 0
        Me.rtbInfo.TabStop = False
        Me.rtbInfo.Text = ""
        '
        'GroupBox3
        '
        Me.GroupBox3.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox3.Controls.Add(Me.lstScenes)
        Me.GroupBox3.Controls.Add(Me.linkDownloadScenes)
        Me.GroupBox3.Controls.Add(Me.btnLaunch)
        Me.GroupBox3.Font = New System.Drawing.Font("Arial", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox3.ForeColor = System.Drawing.Color.White
        Me.GroupBox3.Location = New System.Drawing.Point(304, 104)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(472, 368)
        Me.GroupBox3.TabIndex = 11
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Installed Scenes"
        '
        'lstScenes
        '
        Me.lstScenes.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstScenes.ItemHeight = 15
        Me.lstScenes.Location = New System.Drawing.Point(16, 24)
        Me.lstScenes.Name = "lstScenes"
        Me.lstScenes.Size = New System.Drawing.Size(440, 304)
        Me.lstScenes.TabIndex = 9
        '
        'linkDownloadScenes
        '
        Me.linkDownloadScenes.ActiveLinkColor = System.Drawing.Color.White
        Me.linkDownloadScenes.Cursor = System.Windows.Forms.Cursors.Hand
        Me.linkDownloadScenes.Font = New System.Drawing.Font("Arial", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.linkDownloadScenes.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.linkDownloadScenes.LinkColor = System.Drawing.Color.White
        Me.linkDownloadScenes.Location = New System.Drawing.Point(16, 336)
        Me.linkDownloadScenes.Name = "linkDownloadScenes"
        Me.linkDownloadScenes.Size = New System.Drawing.Size(320, 32)
        Me.linkDownloadScenes.TabIndex = 8
        Me.linkDownloadScenes.TabStop = True
        Me.linkDownloadScenes.Text = "Click Here to Download Additional Scenes"
        Me.linkDownloadScenes.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.linkDownloadScenes.VisitedLinkColor = System.Drawing.Color.White
        '
        'btnLaunch
        '
        Me.btnLaunch.BackColor = System.Drawing.Color.Transparent
        Me.btnLaunch.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnLaunch.ForeColor = System.Drawing.Color.Black
        Me.btnLaunch.Image = CType(resources.GetObject("btnLaunch.Image"), System.Drawing.Image)
        Me.btnLaunch.Location = New System.Drawing.Point(352, 336)
        Me.btnLaunch.Name = "btnLaunch"
        Me.btnLaunch.Size = New System.Drawing.Size(104, 24)
        Me.btnLaunch.TabIndex = 1
        Me.btnLaunch.Text = "Run Demo"
        '
        'frmConfig
        '
        Me.AcceptButton = Me.btnLaunch
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.ClientSize = New System.Drawing.Size(800, 500)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Label4)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "frmConfig"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "TV3Demo Launcher"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lstAdapters As System.Windows.Forms.ComboBox
    Friend WithEvents lstResolutions As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents linkDownloadScenes As System.Windows.Forms.LinkLabel
    Friend WithEvents rtbInfo As System.Windows.Forms.RichTextBox
    Friend WithEvents btnLaunch As System.Windows.Forms.Button
    Friend WithEvents chkWindowed As System.Windows.Forms.CheckBox
    Friend WithEvents lstScenes As System.Windows.Forms.ListBox

End Class
