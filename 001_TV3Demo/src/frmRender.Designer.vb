Partial Class frmRender
#Region "Windows Form Designer generated code "
  Public Sub New()
    MyBase.New()
    InitializeComponent()
  End Sub
  Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
    If Disposing Then
      If Not components Is Nothing Then
        components.Dispose()
      End If
    End If
    MyBase.Dispose(Disposing)
  End Sub
  'Required by the Windows Form Designer
  Private components As System.ComponentModel.IContainer
  Friend WithEvents picRender As System.Windows.Forms.PictureBox
  'NOTE: The following procedure is required by the Windows Form Designer
  'It can be modified using the Windows Form Designer.
  'Do not modify it using the code editor.
  <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
    Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmRender))
    Me.picRender = New System.Windows.Forms.PictureBox
    Me.SuspendLayout()
    '
    'picRender
    '
    Me.picRender.Dock = System.Windows.Forms.DockStyle.Fill
    Me.picRender.Location = New System.Drawing.Point(0, 0)
    Me.picRender.Name = "picRender"
    Me.picRender.Size = New System.Drawing.Size(984, 749)
    Me.picRender.TabIndex = 0
    Me.picRender.TabStop = False
    '
    'frmRender
    '
    Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
    Me.ClientSize = New System.Drawing.Size(984, 749)
    Me.Controls.Add(Me.picRender)
    Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
    Me.Name = "frmRender"
    Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
    Me.Text = "TV3Demo"
    Me.ResumeLayout(False)

  End Sub
#End Region
End Class
