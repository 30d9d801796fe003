Namespace ZallaLor
''' <summary>
''' Bank of 59 verb/past tense pairs; GetVocabData copies all of them into VocabData in random order.
''' </summary>
Module PastTense

    ''' <summary>
    ''' Holds 59 base verbs at indexes 0 to 58, and answer keeps each one's past tense at the same
    ''' index.
    ''' </summary>
    Private question(58) As String
    ''' <summary>
    ''' Must keep the same bound and order as question, since one random index reads both arrays.
    ''' </summary>
    Private answer(58) As String

    ''' <summary>
    ''' Writes entries 0 to 58 of VocabularyData.VocabData, which must hold at least 59 entries.
    ''' Higher entries keep whatever an earlier bank put there.
    ''' </summary>
    Public Sub GetVocabData()
        ' One slot larger than the bank, so positions 0 to 58 get a full permutation of it.
        Dim num(59) As Integer
        Dim NumGen As New RandomGenerator
        ' num is filled in place. The loop reads num(0) to num(58), each of which must be in 0 to
        ' 58; num(59) is left unread.
        NumGen.RandomNumbers(num)

        ' Data fills question and answer before the loop reads them, and it rewrites the same
        ' values on every call.
        Data()

        ' The same random index picks question and answer, so each pair stays together.
        For i As Integer = 0 To 58
            ' For example, if num(3) is 4, entry 3 gets take and took, since go, eat, run, see and
            ' take sit at indexes 0 to 4. An index above 58 would throw IndexOutOfRangeException.
            VocabularyData.VocabData(i).Question = question(num(i))
            VocabularyData.VocabData(i).Answer = answer(num(i))
        Next i

    End Sub

    ''' <summary>
    ''' Sets the 59 pairs in a fixed order on every call. To grow the bank, raise the bounds of
    ''' question, answer and num and the loop limit together.
    ''' </summary>
    Private Sub Data()
        ' a starts at 0 and steps up by one after each pair, so list position equals index.
        Dim a As Integer
        question(a) = "go"
        answer(a) = "went"
        a += 1
        question(a) = "eat"
        answer(a) = "ate"
        a += 1
        question(a) = "run"
        answer(a) = "ran"
        a += 1
        question(a) = "see"
        answer(a) = "saw"
        a += 1
        question(a) = "take"
        answer(a) = "took"
        a += 1
        question(a) = "give"
        answer(a) = "gave"
        a += 1
        question(a) = "write"
        answer(a) = "wrote"
        a += 1
        question(a) = "sing"
        answer(a) = "sang"
        a += 1
        question(a) = "swim"
        answer(a) = "swam"
        a += 1
        question(a) = "drink"
        answer(a) = "drank"
        a += 1
        question(a) = "buy"
        answer(a) = "bought"
        a += 1
        question(a) = "bring"
        answer(a) = "brought"
        a += 1
        question(a) = "think"
        answer(a) = "thought"
        a += 1
        question(a) = "catch"
        answer(a) = "caught"
        a += 1
        question(a) = "teach"
        answer(a) = "taught"
        a += 1
        question(a) = "fly"
        answer(a) = "flew"
        a += 1
        question(a) = "grow"
        answer(a) = "grew"
        a += 1
        question(a) = "know"
        answer(a) = "knew"
        a += 1
        question(a) = "throw"
        answer(a) = "threw"
        a += 1
        question(a) = "draw"
        answer(a) = "drew"
        a += 1
        question(a) = "speak"
        answer(a) = "spoke"
        a += 1
        question(a) = "break"
        answer(a) = "broke"
        a += 1
        question(a) = "choose"
        answer(a) = "chose"
        a += 1
        question(a) = "freeze"
        answer(a) = "froze"
        a += 1
        question(a) = "drive"
        answer(a) = "drove"
        a += 1
        question(a) = "ride"
        answer(a) = "rode"
        a += 1
        question(a) = "begin"
        answer(a) = "began"
        a += 1
        question(a) = "ring"
        answer(a) = "rang"
        a += 1
        question(a) = "sit"
        answer(a) = "sat"
        a += 1
        question(a) = "stand"
        answer(a) = "stood"
        a += 1
        question(a) = "feel"
        answer(a) = "felt"
        a += 1
        question(a) = "keep"
        answer(a) = "kept"
        a += 1
        question(a) = "sleep"
        answer(a) = "slept"
        a += 1
        question(a) = "leave"
        answer(a) = "left"
        a += 1
        question(a) = "meet"
        answer(a) = "met"
        a += 1
        question(a) = "lose"
        answer(a) = "lost"
        a += 1
        question(a) = "find"
        answer(a) = "found"
        a += 1
        question(a) = "make"
        answer(a) = "made"
        a += 1
        question(a) = "say"
        answer(a) = "said"
        a += 1
        question(a) = "pay"
        answer(a) = "paid"
        a += 1
        question(a) = "tell"
        answer(a) = "told"
        a += 1
        question(a) = "sell"
        answer(a) = "sold"
        a += 1
        question(a) = "hold"
        answer(a) = "held"
        a += 1
        question(a) = "come"
        answer(a) = "came"
        a += 1
        question(a) = "fall"
        answer(a) = "fell"
        a += 1
        question(a) = "forget"
        answer(a) = "forgot"
        a += 1
        question(a) = "get"
        answer(a) = "got"
        a += 1
        question(a) = "win"
        answer(a) = "won"
        a += 1
        question(a) = "dig"
        answer(a) = "dug"
        a += 1
        question(a) = "hide"
        answer(a) = "hid"
        a += 1
        question(a) = "bite"
        answer(a) = "bit"
        a += 1
        ' From jump onward the past tenses are regular -ed forms, some with a doubled consonant or
        ' a y changed to i, as stopped and carried. Every verb above this one takes an irregular
        ' past.
        question(a) = "jump"
        answer(a) = "jumped"
        a += 1
        question(a) = "walk"
        answer(a) = "walked"
        a += 1
        question(a) = "play"
        answer(a) = "played"
        a += 1
        question(a) = "cry"
        answer(a) = "cried"
        a += 1
        question(a) = "stop"
        answer(a) = "stopped"
        a += 1
        question(a) = "hope"
        answer(a) = "hoped"
        a += 1
        question(a) = "carry"
        answer(a) = "carried"
        a += 1
        ' The last pair, plan and planned, is stored at index 58, the bound, with no increment
        ' after it.
        question(a) = "plan"
        answer(a) = "planned"
    End Sub

End Module
End Namespace
