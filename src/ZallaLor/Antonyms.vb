Namespace ZallaLor
''' <summary>
''' Bank of 58 word/antonym pairs; GetVocabData copies all of them into VocabData in random order.
''' </summary>
Module Antonyms

    ''' <summary>
    ''' Holds the 58 prompt words at indexes 0 to 57. Data refills it on every GetVocabData call,
    ''' and the index of each word here matches the index of its opposite in answer.
    ''' </summary>
    Private question(57) As String
    ''' <summary>
    ''' Runs parallel to question, so that answer(k) is the opposite of question(k). Both arrays
    ''' must keep the same bound and the same order.
    ''' </summary>
    Private answer(57) As String

    ''' <summary>
    ''' Writes entries 0 to 57 of VocabularyData.VocabData, so VocabData needs at least 58 entries.
    ''' Entries 58 and up are not touched, so after French.GetVocabData, entries 58 to 64 still hold
    ''' French pairs.
    ''' </summary>
    Public Sub GetVocabData()
        ' One slot larger than the bank, so positions 0 to 57 get a full permutation of it.
        Dim num(58) As Integer
        Dim NumGen As New RandomGenerator
        ' RandomNumbers fills num in place, and the loop then reads num(0) to num(57) as bank
        ' indexes; num(58) is never read.
        NumGen.RandomNumbers(num)

        ' Data must run before the loop reads question and answer. Until it first runs, every slot
        ' of both arrays is Nothing.
        Data()

        ' The same random index picks question and answer, so each pair stays together.
        For i As Integer = 0 To 57
            ' Each num(i) must lie between 0 and 57, or this lookup throws
            ' IndexOutOfRangeException. For example, num(0) = 5 gives entry 0 the pair open and
            ' closed, since hot, big, up, happy, fast and open sit at indexes 0 to 5.
            VocabularyData.VocabData(i).Question = question(num(i))
            VocabularyData.VocabData(i).Answer = answer(num(i))
        Next i

    End Sub

    ''' <summary>
    ''' Writes the 58 pairs in a fixed order on every call. To add a pair, raise the bounds of
    ''' question, answer and num and the loop's upper limit by one each.
    ''' </summary>
    Private Sub Data()
        ' a starts at 0, the Integer default, and goes up by one after each pair, so a pair's
        ' place in this list is its index.
        Dim a As Integer
        question(a) = "hot"
        answer(a) = "cold"
        a += 1
        question(a) = "big"
        answer(a) = "small"
        a += 1
        question(a) = "up"
        answer(a) = "down"
        a += 1
        question(a) = "happy"
        answer(a) = "sad"
        a += 1
        question(a) = "fast"
        answer(a) = "slow"
        a += 1
        question(a) = "open"
        answer(a) = "closed"
        a += 1
        question(a) = "early"
        answer(a) = "late"
        a += 1
        question(a) = "hard"
        answer(a) = "soft"
        a += 1
        question(a) = "full"
        answer(a) = "empty"
        a += 1
        question(a) = "tall"
        answer(a) = "short"
        a += 1
        question(a) = "young"
        answer(a) = "old"
        a += 1
        question(a) = "rich"
        answer(a) = "poor"
        a += 1
        question(a) = "wet"
        answer(a) = "dry"
        a += 1
        question(a) = "push"
        answer(a) = "pull"
        a += 1
        question(a) = "win"
        answer(a) = "lose"
        a += 1
        question(a) = "above"
        answer(a) = "below"
        a += 1
        question(a) = "give"
        answer(a) = "take"
        a += 1
        question(a) = "strong"
        answer(a) = "weak"
        a += 1
        question(a) = "loud"
        answer(a) = "quiet"
        a += 1
        question(a) = "clean"
        answer(a) = "dirty"
        a += 1
        question(a) = "thick"
        answer(a) = "thin"
        a += 1
        question(a) = "inside"
        answer(a) = "outside"
        a += 1
        question(a) = "begin"
        answer(a) = "end"
        a += 1
        question(a) = "buy"
        answer(a) = "sell"
        a += 1
        question(a) = "true"
        answer(a) = "false"
        a += 1
        question(a) = "friend"
        answer(a) = "enemy"
        a += 1
        question(a) = "day"
        answer(a) = "night"
        a += 1
        question(a) = "first"
        answer(a) = "last"
        a += 1
        question(a) = "love"
        answer(a) = "hate"
        a += 1
        question(a) = "arrive"
        answer(a) = "depart"
        a += 1
        question(a) = "accept"
        answer(a) = "refuse"
        a += 1
        question(a) = "brave"
        answer(a) = "cowardly"
        a += 1
        question(a) = "cheap"
        answer(a) = "expensive"
        a += 1
        question(a) = "deep"
        answer(a) = "shallow"
        a += 1
        question(a) = "entrance"
        answer(a) = "exit"
        a += 1
        question(a) = "forget"
        answer(a) = "remember"
        a += 1
        question(a) = "generous"
        answer(a) = "selfish"
        a += 1
        question(a) = "guilty"
        answer(a) = "innocent"
        a += 1
        question(a) = "increase"
        answer(a) = "decrease"
        a += 1
        question(a) = "maximum"
        answer(a) = "minimum"
        a += 1
        question(a) = "polite"
        answer(a) = "rude"
        a += 1
        question(a) = "smooth"
        answer(a) = "rough"
        a += 1
        question(a) = "asleep"
        answer(a) = "awake"
        a += 1
        question(a) = "always"
        answer(a) = "never"
        a += 1
        question(a) = "laugh"
        answer(a) = "cry"
        a += 1
        question(a) = "narrow"
        answer(a) = "wide"
        a += 1
        question(a) = "north"
        answer(a) = "south"
        a += 1
        question(a) = "east"
        answer(a) = "west"
        a += 1
        question(a) = "present"
        answer(a) = "absent"
        a += 1
        question(a) = "victory"
        answer(a) = "defeat"
        a += 1
        question(a) = "wild"
        answer(a) = "tame"
        a += 1
        question(a) = "ancient"
        answer(a) = "modern"
        a += 1
        question(a) = "sweet"
        answer(a) = "sour"
        a += 1
        question(a) = "top"
        answer(a) = "bottom"
        a += 1
        question(a) = "near"
        answer(a) = "far"
        a += 1
        question(a) = "left"
        answer(a) = "right"
        a += 1
        question(a) = "float"
        answer(a) = "sink"
        a += 1
        ' The last pair lands at index 57 with no increment after it, so a ends equal to the upper
        ' bound of question.
        question(a) = "question"
        answer(a) = "answer"
    End Sub

End Module
End Namespace
