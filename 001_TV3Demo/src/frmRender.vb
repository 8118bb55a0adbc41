' Hosts the demo engine's output, resizing its device when the form resizes and turning a close
' request into a flag for the engine.
Option Strict On
Option Explicit On

Imports TV3DemoPlugin
Imports RALVEVEX
Imports System.ComponentModel

Public Class frmRender
  Inherits System.Windows.Forms.Form

  Public DemoCore As TV3DemoPlugin.Core

  Private Sub frmRender_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize
    If Not DemoCore Is Nothing AndAlso Not DemoCore.Engine Is Nothing Then
      DemoCore.Engine.ResizeDevice()
    End If
  End Sub

  Private Sub frmRender_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
    'tell our engine to close us
    If Not DemoCore Is Nothing Then
      DemoCore.ForceClose = True
      ' The form stays open here; the engine is left to shut down once it sees ForceClose.
      e.Cancel = True
    End If
  End Sub
End Class
