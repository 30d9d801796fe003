''' <summary>The word-list activities of the tree.</summary>
Public Class VocabularyTests

    <Fact>
    Public Sub PluralsCardsHoldItsAnswersAndCallSheetsKeepEachPair()
        Dim objActivity As Activity = ActivityTreeTests.OpenFromTree("Plurals")

        ' The whole list, as the module hands it out.
        Dim pairs As New Dictionary(Of String, String)
        Ui.Run(Sub()
                   ' GetVocabData fills VocabularyData.VocabData. Entries with an empty question
                   ' are skipped, and a repeated question keeps its last answer.
                   Plurals.GetVocabData()
                   For Each item As VocabularyData.DataItems In VocabularyData.VocabData
                       If item.Question <> "" Then pairs(item.Question) = item.Answer
                   Next
               End Sub)
        Assert.True(pairs.Count >= 50)

        For Each column As List(Of String) In ActivityTreeTests.CardColumns(objActivity)
            ' Every card cell must be one of the answers, never a question.
            Assert.All(column, Sub(text) Assert.Contains(text, pairs.Values))
        Next
        Dim callCells As Integer = 0
        For Each page As DocumentPage In objActivity.Document.Pages
            If page.PageType <> "callpage" Then Continue For
            ' The first five cells of the call table are skipped, and empty cells are skipped
            ' below.
            For i As Integer = 5 To page.Tables(0).Cells.Count - 1
                Dim text As String = page.Tables(0).Cells(i).Text
                If text = "" Then Continue For
                ' A call cell reads "question (answer)".
                Dim question As String = text.Substring(0, text.IndexOf(" ("))
                ' The question is the text before the first " (". For example, "goose (geese)"
                ' must rebuild exactly. An unknown question throws from the dictionary lookup.
                Assert.Equal(question & " (" & pairs(question) & ")", text)
                callCells += 1
            Next
        Next
        ' At least one call cell must have been checked, so a call sheet with no cells cannot
        ' pass.
        Assert.True(callCells > 0)
    End Sub

End Class
