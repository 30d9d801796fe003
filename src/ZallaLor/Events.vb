' Declares event-argument types: one empty, and one whose constructor sets the free-cell flag, the
' free-cell text and whether answers are shown.
Namespace ZallaLor
Public Class MyEventArgs
    Inherits EventArgs
End Class
Public Class GenerateEventArgs
    Inherits EventArgs
    Public Property FreeCell As Boolean
    Public Property FreeCellText As String
    Public Property ShowAnswers As Boolean

    Public Sub New(ByVal freeCell As Boolean, ByVal freeCellText As String, ByVal showAnswers As Boolean)
        Me.FreeCell = freeCell
        Me.FreeCellText = freeCellText
        Me.ShowAnswers = showAnswers
    End Sub
End Class
End Namespace
