' Stand-in for the TextEditor editing control library, which no registry serves here: a
' multi-line text box with the members that 004_SFxE calls. It holds the highlighting strategy's
' name and colours nothing.
Imports System.IO

Public Class TextEditorControl
    Inherits Panel

    Private ReadOnly _Area As New TextAreaControl()
    Private ReadOnly _Document As New Document.DefaultDocument()

    ''' <summary>
    ''' These flags are only stored in this stub and change nothing on screen, unlike the library's
    ''' control, which draws spaces, tabs, end-of-line markers, rulers and matching brackets
    ''' according to them.
    ''' </summary>
    Public Property AllowCaretBeyondEOL As Boolean
    Public Property IsIconBarVisible As Boolean
    Public Property ShowEOLMarkers As Boolean
    Public Property ShowHRuler As Boolean
    Public Property ShowMatchingBracket As Boolean
    Public Property ShowSpaces As Boolean
    Public Property ShowTabs As Boolean
    Public Property ShowVRuler As Boolean
    Public Property ShowInvalidLines As Boolean

    Public Sub New()
        _Area.Dock = DockStyle.Fill
        Controls.Add(_Area)
    End Sub

    Public ReadOnly Property ActiveTextAreaControl As TextAreaControl
        Get
            Return _Area
        End Get
    End Property

    Public ReadOnly Property Document As Document.DefaultDocument
        Get
            Return _Document
        End Get
    End Property

    Public Overrides Property Text As String
        Get
            Return _Area.TextArea.Text
        End Get
        Set(ByVal value As String)
            _Area.TextArea.Text = value
        End Set
    End Property

    ''' <summary>CurrentLine marks the caret's line by selecting it; None takes the mark away.</summary>
    Public WriteOnly Property LineViewerStyle As Document.LineViewerStyle
        Set(ByVal value As Document.LineViewerStyle)
            Dim area As TextBox = _Area.TextArea
            Dim iStart As Integer = area.GetFirstCharIndexOfCurrentLine()
            If value = TextEditor.Document.LineViewerStyle.CurrentLine Then
                Dim iEnd As Integer = area.Text.IndexOf(vbLf, iStart)
                area.Select(iStart, If(iEnd < 0, area.TextLength, iEnd) - iStart)
            Else
                area.Select(area.SelectionStart, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' The highlighting flag is ignored here, unlike the library, which can choose a highlighting
    ''' strategy from the file's name when it is set.
    ''' </summary>
    Public Sub LoadFile(ByVal sFileName As String, ByVal bAutoLoadHighlighting As Boolean)
        Text = File.ReadAllText(sFileName)
    End Sub

    Public Sub SaveFile(ByVal sFileName As String)
        File.WriteAllText(sFileName, Text)
    End Sub
End Class

''' <summary>The panel that holds the text area.</summary>
Public Class TextAreaControl
    Inherits Panel

    Public ReadOnly TextArea As New TextBox()
    Public ReadOnly Caret As Caret

    Public Sub New()
        TextArea.Multiline = True
        TextArea.AcceptsTab = True
        TextArea.AcceptsReturn = True
        TextArea.WordWrap = False
        TextArea.HideSelection = False
        TextArea.ScrollBars = ScrollBars.Both
        TextArea.Font = New Drawing.Font(Drawing.FontFamily.GenericMonospace, 10)
        TextArea.Dock = DockStyle.Fill
        Controls.Add(TextArea)
        Caret = New Caret(TextArea)
    End Sub
End Class

Public Class Caret
    Private ReadOnly _Area As TextBox

    Public Sub New(ByVal area As TextBox)
        _Area = area
    End Sub

    ''' <summary>Moves the caret to the start of this line (0-based) and shows it.</summary>
    Public WriteOnly Property Line As Integer
        Set(ByVal value As Integer)
            Dim iIndex As Integer = _Area.GetFirstCharIndexFromLine(value)
            If iIndex < 0 Then iIndex = _Area.TextLength
            _Area.Select(iIndex, 0)
            _Area.ScrollToCaret()
        End Set
    End Property
End Class
