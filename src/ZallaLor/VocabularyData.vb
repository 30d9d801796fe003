' Holds the shared question-and-answer array, indexed 0 to 100, which GenerateData clears and
' reads.
Namespace ZallaLor
Module VocabularyData

    Friend Structure DataItems
        Dim Question As String
        Dim Answer As String
    End Structure
    Public VocabData(0 To 100) As DataItems
End Module
End Namespace
