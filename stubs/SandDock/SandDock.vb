' Stand-in for the TD.SandDock docking library, which no registry serves here. A container shows
' the windows of its layout system filling it, each under its title; a container that holds no
' window takes no room. Nothing can be dragged, floated or tabbed.

Public Class SandDockManager
    Public Property DockSystemContainer As Control
    Public Property OwnerForm As Form
End Class

Public Class DockContainer
    Inherits Panel

    Public Property Manager As SandDockManager

    ''' <summary>Fills the container with the windows of the layout; with none, it takes no room.</summary>
    Public WriteOnly Property LayoutSystem As SplitLayoutSystem
        Set(ByVal value As SplitLayoutSystem)
            Dim bHasWindow As Boolean = False
            For Each layout As LayoutSystemBase In value.Children
                For Each window As DockControl In CType(layout, ControlLayoutSystem).Controls
                    window.Dock = DockStyle.Fill
                    bHasWindow = True
                Next
            Next
            Visible = bHasWindow
        End Set
    End Property
End Class

''' <summary>A dockable window: its title strip above the controls it holds.</summary>
Public Class DockControl
    Inherits Panel

    Private ReadOnly _Title As New Label()

    Public Property Guid As System.Guid

    Public Sub New()
        _Title.Dock = DockStyle.Top
        _Title.Height = 20
        _Title.TextAlign = Drawing.ContentAlignment.MiddleLeft
        _Title.BackColor = Drawing.SystemColors.ActiveCaption
        _Title.ForeColor = Drawing.SystemColors.ActiveCaptionText
        Controls.Add(_Title)
    End Sub

    Protected Overrides Sub OnTextChanged(ByVal e As EventArgs)
        MyBase.OnTextChanged(e)
        _Title.Text = Text
    End Sub

    Protected Overrides Sub OnControlAdded(ByVal e As ControlEventArgs)
        MyBase.OnControlAdded(e)
        ' The title docks first; what is added later fills the rest.
        If e.Control IsNot _Title Then e.Control.BringToFront()
    End Sub
End Class

Public Class DockableWindow
    Inherits DockControl
End Class

Public Class LayoutSystemBase
End Class

Public Class SplitLayoutSystem
    Inherits LayoutSystemBase

    Public ReadOnly Children As LayoutSystemBase()

    Public Sub New(ByVal iWidth As Integer, ByVal iHeight As Integer, ByVal splitMode As Orientation, ByVal layoutSystems As LayoutSystemBase())
        Children = layoutSystems
    End Sub
End Class

Public Class ControlLayoutSystem
    Inherits LayoutSystemBase

    Public ReadOnly Controls As DockControl()

    Public Sub New(ByVal iWidth As Integer, ByVal iHeight As Integer, ByVal windows As DockControl(), ByVal selectedWindow As DockControl)
        Controls = windows
    End Sub
End Class
