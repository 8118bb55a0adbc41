Public Class frmMain

    Public WithEvents txtHLSLc As TextEditor.TextEditorControl
    Public pTV As RALVEVEX.TVEngine
    Public pScene As RALVEVEX.TVScene
    Public pShader As RALVEVEX.TVShader
    Public bFileOpen As Boolean
    Public bFileSaved As Boolean
    Public sFileName As String

    Public Sub New()
        MyBase.New()
        Me.bFileOpen = True
        Me.bFileSaved = False
        Me.sFileName = ""
        Me.txtHLSLc = New TextEditor.TextEditorControl
        AddHandler Me.txtHLSLc.DragEnter, AddressOf Me.txtHLSLc_DragEnter
        AddHandler Me.txtHLSLc.DragDrop, AddressOf Me.txtHLSLc_DragDrop
        AddHandler Me.txtHLSLc.ActiveTextAreaControl.DragEnter, AddressOf Me.txtHLSLc_DragEnter
        AddHandler Me.txtHLSLc.ActiveTextAreaControl.DragDrop, AddressOf Me.txtHLSLc_DragDrop
        AddHandler Me.txtHLSLc.ActiveTextAreaControl.TextArea.DragEnter, AddressOf Me.txtHLSLc_DragEnter
        AddHandler Me.txtHLSLc.ActiveTextAreaControl.TextArea.DragDrop, AddressOf Me.txtHLSLc_DragDrop

        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

        Me.txtHLSLc.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtHLSLc.Document.HighlightingStrategy = TextEditor.Document.HighlightingStrategyFactory.CreateHighlightingStrategy("HLSL")
        Me.txtHLSLc.AllowCaretBeyondEOL = False
        Me.txtHLSLc.IsIconBarVisible = False
        Me.txtHLSLc.LineViewerStyle = TextEditor.Document.LineViewerStyle.None
        Me.txtHLSLc.ShowEOLMarkers = False
        Me.txtHLSLc.ShowHRuler = False
        Me.txtHLSLc.ShowMatchingBracket = True
        Me.txtHLSLc.ShowSpaces = False
        Me.txtHLSLc.ShowTabs = False
        Me.txtHLSLc.ShowVRuler = False
        Me.txtHLSLc.ShowInvalidLines = False
        Me.txtHLSLc.AllowDrop = True
        Me.txtHLSLc.ActiveTextAreaControl.AllowDrop = True
        Me.txtHLSLc.ActiveTextAreaControl.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtHLSLc.ActiveTextAreaControl.TextArea.AllowDrop = True
    End Sub

    Private Sub frmMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Controls.Add(Me.txtHLSLc)
        Me.txtHLSLc.BringToFront()
        Me.mainStatusBar.SendToBack()

        pTV = New RALVEVEX.TVEngine
        pTV.Init3DWindowed(Me.Handle, True)
        pScene = New RALVEVEX.TVScene
        pShader = pScene.CreateShader("defaultShader")
        'Open if commandline specifies a file
        Dim sCmd() As String
        sCmd = Environment.GetCommandLineArgs
        If sCmd.Length > 1 Then
            Me.sFileName = sCmd(1)
            Me.txtHLSLc.LoadFile(Me.sFileName, True)
            Me.txtHLSLc.Document.HighlightingStrategy = TextEditor.Document.HighlightingStrategyFactory.CreateHighlightingStrategy("HLSL")
            Me.txtHLSLc.LineViewerStyle = TextEditor.Document.LineViewerStyle.None
            Me.bFileOpen = True
            Me.bFileSaved = True
            Me.textOutput.Clear()
            Me.mainStatusBar.Text = Me.sFileName
        End If
    End Sub

    Private Sub MenuItem5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem5.Click
        'Open a new FX or text file.
        If Me.dlgOpen.ShowDialog() = DialogResult.OK Then
            Me.sFileName = Me.dlgOpen.FileName
            Me.txtHLSLc.LoadFile(Me.sFileName, True)
            Me.txtHLSLc.Document.HighlightingStrategy = TextEditor.Document.HighlightingStrategyFactory.CreateHighlightingStrategy("HLSL")
            Me.txtHLSLc.LineViewerStyle = TextEditor.Document.LineViewerStyle.None
            Me.bFileOpen = True
            Me.bFileSaved = True
            Me.textOutput.Clear()
            Me.mainStatusBar.Text = Me.sFileName
        End If
    End Sub

    Private Sub MenuItem14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem14.Click
        If Me.bFileOpen Then
            If Me.txtHLSLc.Text <> "" Then
                If pShader.CreateFromEffectString(Me.txtHLSLc.Text) = False Then
                    Me.textOutput.Clear()
                    Dim s As String
                    s = pShader.GetLastError
                    Me.textOutput.Text = s
                    Dim i 'Line number
                    Try
                        i = CInt(Mid(s, 2, InStr(s, ")") - 2))
                        Me.txtHLSLc.ActiveTextAreaControl.Caret.Line = i - 1
                        Me.txtHLSLc.LineViewerStyle = TextEditor.Document.LineViewerStyle.CurrentLine
                    Catch
                        Me.txtHLSLc.LineViewerStyle = TextEditor.Document.LineViewerStyle.None
                    End Try
                Else
                    Me.textOutput.Clear()
                    Me.textOutput.Text = "Build Successfull."
                    Me.txtHLSLc.LineViewerStyle = TextEditor.Document.LineViewerStyle.None
                End If
            Else
                Me.textOutput.Clear()
                Me.textOutput.Text = "No code to compile."
            End If
        End If
    End Sub

    Private Sub frmMain_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        pTV = Nothing
    End Sub

    Private Sub MenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem4.Click
        'New Command.
        Me.txtHLSLc.Text = ""
        Me.bFileOpen = True
        Me.bFileSaved = False
        Me.textOutput.Clear()
        Me.mainStatusBar.Text = "No File ..."
    End Sub

    Private Sub MenuItem6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem6.Click
        If Me.bFileOpen Then
            If Me.bFileSaved = False Then
                SaveFileAs()
            Else
                Me.txtHLSLc.SaveFile(Me.sFileName)
            End If
        End If
    End Sub
    Private Sub SaveFileAs()
        'Save As commands, Saves a file using the Save As dialog.
        If Me.dlgSave.ShowDialog() = DialogResult.OK Then
            Me.sFileName = Me.dlgSave.FileName
            Me.txtHLSLc.SaveFile(Me.sFileName)
            Me.bFileSaved = True
            Me.mainStatusBar.Text = Me.sFileName
        End If
    End Sub

    Private Sub MenuItem7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem7.Click
        If Me.bFileOpen Then SaveFileAs()
    End Sub

    Private Sub MenuItem8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem8.Click
        'Exit Program.
        Me.Close()
    End Sub

    Private Sub MenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem3.Click
        'Show about dialog.
        Dim f As New frmAbout
        f.ShowDialog()
    End Sub

    Private Sub toolBarMain_ButtonClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles toolBarMain.ButtonClick
        If e.Button.Text = "New" Then MenuItem4_Click(sender, e)
        If e.Button.Text = "Open" Then MenuItem5_Click(sender, e)
        If e.Button.Text = "Save" Then MenuItem6_Click(sender, e)
        If e.Button.Text = "Build" Then MenuItem14_Click(sender, e)
    End Sub

    Private Sub txtHLSLc_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles txtHLSLc.DragEnter
        If e.Data.GetDataPresent(DataFormats.FileDrop) Then
            e.Effect = DragDropEffects.Copy
        Else
            e.Effect = DragDropEffects.None
        End If
    End Sub

    Private Sub txtHLSLc_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles txtHLSLc.DragDrop
        Dim s() As String
        s = e.Data.GetData(DataFormats.FileDrop, False)
        sFileName = s(0)
        Me.txtHLSLc.LoadFile(s(0), True)
        Me.txtHLSLc.Document.HighlightingStrategy = TextEditor.Document.HighlightingStrategyFactory.CreateHighlightingStrategy("HLSL")
        Me.txtHLSLc.LineViewerStyle = TextEditor.Document.LineViewerStyle.None
        Me.bFileSaved = True
        Me.bFileOpen = True

        Me.mainStatusBar.Text = sFileName
    End Sub

    Private Sub dlgOpen_FileOk(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles dlgOpen.FileOk

    End Sub
End Class
