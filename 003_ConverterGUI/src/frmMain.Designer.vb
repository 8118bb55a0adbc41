Partial Class frmMain
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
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
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmMain))
        Me.txtSrc = New System.Windows.Forms.TextBox
        Me.txtDest = New System.Windows.Forms.TextBox
        Me.btnBrowseSrc = New System.Windows.Forms.Button
        Me.btnBrowseDest = New System.Windows.Forms.Button
        Me.openDialog = New System.Windows.Forms.OpenFileDialog
        Me.saveDialog = New System.Windows.Forms.SaveFileDialog
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.grpExport = New System.Windows.Forms.GroupBox
        Me.radioExportMat = New System.Windows.Forms.RadioButton
        Me.radioExportGrp = New System.Windows.Forms.RadioButton
        Me.grpOrient = New System.Windows.Forms.GroupBox
        Me.radioOrientKeep = New System.Windows.Forms.RadioButton
        Me.radioOrientTV3D = New System.Windows.Forms.RadioButton
        Me.btnClose = New System.Windows.Forms.Button
        Me.btnConvert = New System.Windows.Forms.Button
        Me.lblDesc = New System.Windows.Forms.Label
        Me.grpExport.SuspendLayout()
        Me.grpOrient.SuspendLayout()
        Me.SuspendLayout()
        '
        'txtSrc
        '
        Me.txtSrc.Location = New System.Drawing.Point(8, 24)
        Me.txtSrc.Name = "txtSrc"
        Me.txtSrc.Size = New System.Drawing.Size(288, 20)
        Me.txtSrc.TabIndex = 0
        Me.txtSrc.Text = ""
        '
        'txtDest
        '
        Me.txtDest.Location = New System.Drawing.Point(8, 64)
        Me.txtDest.Name = "txtDest"
        Me.txtDest.Size = New System.Drawing.Size(288, 20)
        Me.txtDest.TabIndex = 2
        Me.txtDest.Text = ""
        '
        'btnBrowseSrc
        '
        Me.btnBrowseSrc.Location = New System.Drawing.Point(304, 24)
        Me.btnBrowseSrc.Name = "btnBrowseSrc"
        Me.btnBrowseSrc.TabIndex = 1
        Me.btnBrowseSrc.Text = "Browse..."
        '
        'btnBrowseDest
        '
        Me.btnBrowseDest.Location = New System.Drawing.Point(304, 64)
        Me.btnBrowseDest.Name = "btnBrowseDest"
        Me.btnBrowseDest.TabIndex = 3
        Me.btnBrowseDest.Text = "Browse..."
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(8, 8)
        Me.Label2.Name = "Label2"
        Me.Label2.TabIndex = 5
        Me.Label2.Text = "Source Model:"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(8, 48)
        Me.Label1.Name = "Label1"
        Me.Label1.TabIndex = 6
        Me.Label1.Text = "Destination Model:"
        '
        'grpExport
        '
        Me.grpExport.Controls.Add(Me.radioExportMat)
        Me.grpExport.Controls.Add(Me.radioExportGrp)
        Me.grpExport.Location = New System.Drawing.Point(8, 96)
        Me.grpExport.Name = "grpExport"
        Me.grpExport.Size = New System.Drawing.Size(138, 72)
        Me.grpExport.TabIndex = 7
        Me.grpExport.TabStop = False
        Me.grpExport.Text = "Export Mode"
        '
        'radioExportMat
        '
        Me.radioExportMat.Location = New System.Drawing.Point(16, 40)
        Me.radioExportMat.Name = "radioExportMat"
        Me.radioExportMat.Size = New System.Drawing.Size(120, 24)
        Me.radioExportMat.TabIndex = 5
        Me.radioExportMat.Text = "Export by Material"
        '
        'radioExportGrp
        '
        Me.radioExportGrp.Checked = True
        Me.radioExportGrp.Location = New System.Drawing.Point(16, 16)
        Me.radioExportGrp.Name = "radioExportGrp"
        Me.radioExportGrp.Size = New System.Drawing.Size(112, 24)
        Me.radioExportGrp.TabIndex = 4
        Me.radioExportGrp.TabStop = True
        Me.radioExportGrp.Text = "Export by Group"
        '
        'grpOrient
        '
        Me.grpOrient.Controls.Add(Me.radioOrientKeep)
        Me.grpOrient.Controls.Add(Me.radioOrientTV3D)
        Me.grpOrient.Location = New System.Drawing.Point(160, 96)
        Me.grpOrient.Name = "grpOrient"
        Me.grpOrient.Size = New System.Drawing.Size(216, 72)
        Me.grpOrient.TabIndex = 8
        Me.grpOrient.TabStop = False
        Me.grpOrient.Text = "Orientation"
        '
        'radioOrientKeep
        '
        Me.radioOrientKeep.Checked = True
        Me.radioOrientKeep.Location = New System.Drawing.Point(16, 16)
        Me.radioOrientKeep.Name = "radioOrientKeep"
        Me.radioOrientKeep.Size = New System.Drawing.Size(184, 24)
        Me.radioOrientKeep.TabIndex = 6
        Me.radioOrientKeep.TabStop = True
        Me.radioOrientKeep.Text = "Keep Existing Orientation"
        '
        'radioOrientTV3D
        '
        Me.radioOrientTV3D.Location = New System.Drawing.Point(16, 40)
        Me.radioOrientTV3D.Name = "radioOrientTV3D"
        Me.radioOrientTV3D.Size = New System.Drawing.Size(196, 24)
        Me.radioOrientTV3D.TabIndex = 7
        Me.radioOrientTV3D.Text = "Transform to TV3D/DX Orientation"
        '
        'btnClose
        '
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.Location = New System.Drawing.Point(304, 224)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.TabIndex = 9
        Me.btnClose.Text = "&Close"
        '
        'btnConvert
        '
        Me.btnConvert.Location = New System.Drawing.Point(224, 224)
        Me.btnConvert.Name = "btnConvert"
        Me.btnConvert.TabIndex = 8
        Me.btnConvert.Text = "Con&vert"
        '
        'lblDesc
        '
        Me.lblDesc.Location = New System.Drawing.Point(8, 176)
        Me.lblDesc.Name = "lblDesc"
        Me.lblDesc.Size = New System.Drawing.Size(368, 40)
        Me.lblDesc.TabIndex = 10
        '
        'frmMain
        '
        Me.AcceptButton = Me.btnConvert
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnClose
        Me.ClientSize = New System.Drawing.Size(386, 255)
        Me.Controls.Add(Me.lblDesc)
        Me.Controls.Add(Me.btnConvert)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.grpOrient)
        Me.Controls.Add(Me.grpExport)
        Me.Controls.Add(Me.txtDest)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtSrc)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.btnBrowseDest)
        Me.Controls.Add(Me.btnBrowseSrc)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "frmMain"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "TV3D Model Conversion Utility"
        Me.grpExport.ResumeLayout(False)
        Me.grpOrient.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents saveDialog As System.Windows.Forms.SaveFileDialog
    Friend WithEvents openDialog As System.Windows.Forms.OpenFileDialog
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtDest As System.Windows.Forms.TextBox
    Friend WithEvents txtSrc As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents btnConvert As System.Windows.Forms.Button
    Friend WithEvents btnBrowseSrc As System.Windows.Forms.Button
    Friend WithEvents btnBrowseDest As System.Windows.Forms.Button
    Friend WithEvents grpExport As System.Windows.Forms.GroupBox
    Friend WithEvents grpOrient As System.Windows.Forms.GroupBox
    Friend WithEvents lblDesc As System.Windows.Forms.Label
    Friend WithEvents radioExportGrp As System.Windows.Forms.RadioButton
    Friend WithEvents radioExportMat As System.Windows.Forms.RadioButton
    Friend WithEvents radioOrientKeep As System.Windows.Forms.RadioButton
    Friend WithEvents radioOrientTV3D As System.Windows.Forms.RadioButton
End Class
