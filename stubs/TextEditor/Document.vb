' Stand-in for the TextEditor library's document types, which no registry serves here. A
' highlighting strategy holds its name alone: nothing is coloured.
Namespace Document

    Public Enum LineViewerStyle
        None
        CurrentLine
    End Enum

    Public Class DefaultDocument
        Public Property HighlightingStrategy As HighlightingStrategy
    End Class

    Public Class HighlightingStrategy
        Public ReadOnly Name As String

        Public Sub New(ByVal sName As String)
            Name = sName
        End Sub
    End Class

    Public Class HighlightingStrategyFactory
        Public Shared Function CreateHighlightingStrategy(ByVal sName As String) As HighlightingStrategy
            Return New HighlightingStrategy(sName)
        End Function
    End Class

End Namespace
