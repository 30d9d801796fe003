Namespace ZallaLor
''' <summary>
''' Bank of 58 word/synonym pairs; GetVocabData copies all of them into VocabData in random order.
''' </summary>
Module Synonyms

    ''' <summary>
    ''' Parallel arrays with upper bound 57, holding 58 entries each. question(k) and answer(k) form
    ''' one pair, so both must be written at the same index and keep the same bound.
    ''' </summary>
    Private question(57) As String
    Private answer(57) As String

    ''' <summary>
    ''' Each call builds a new RandomGenerator and refills the bank, then overwrites slots 0 to 57
    ''' of VocabData.
    ''' </summary>
    Public Sub GetVocabData()
        ' One slot larger than the bank, so positions 0 to 57 get a full permutation of it.
        Dim num(58) As Integer
        Dim NumGen As New RandomGenerator
        ' Only num(0) to num(57) are read below, each as a bank index, so those values must lie
        ' between 0 and 57. A value of 58 would make question(num(i)) throw
        ' IndexOutOfRangeException.
        NumGen.RandomNumbers(num)

        ' Data fills the bank before any read. Without it, the first call would copy Nothing into
        ' every slot.
        Data()

        ' The same random index picks question and answer, so each pair stays together.
        For i As Integer = 0 To 57
            ' VocabData needs at least 58 slots here, two more than the 56 that RhymingWords
            ' writes. For example, if num(5) is 9, slot 5 gets hard as the question and difficult
            ' as the answer.
            VocabularyData.VocabData(i).Question = question(num(i))
            VocabularyData.VocabData(i).Answer = answer(num(i))
        Next i

    End Sub

    Private Sub Data()
        ' a starts at 0 and rises by one after each pair, ending at 57 on the last pair with no
        ' final increment. A new pair needs the array bounds, the num size and the loop limit
        ' raised together, or its write throws at index 58.
        Dim a As Integer
        question(a) = "big"
        answer(a) = "large"
        a += 1
        question(a) = "small"
        answer(a) = "tiny"
        a += 1
        question(a) = "happy"
        answer(a) = "glad"
        a += 1
        question(a) = "fast"
        answer(a) = "quick"
        a += 1
        question(a) = "begin"
        answer(a) = "start"
        a += 1
        question(a) = "end"
        answer(a) = "finish"
        a += 1
        question(a) = "smart"
        answer(a) = "clever"
        a += 1
        question(a) = "angry"
        answer(a) = "mad"
        a += 1
        question(a) = "easy"
        answer(a) = "simple"
        a += 1
        question(a) = "hard"
        answer(a) = "difficult"
        a += 1
        question(a) = "shout"
        answer(a) = "yell"
        a += 1
        question(a) = "quiet"
        answer(a) = "silent"
        a += 1
        question(a) = "brave"
        answer(a) = "courageous"
        a += 1
        question(a) = "tired"
        answer(a) = "sleepy"
        a += 1
        question(a) = "funny"
        answer(a) = "amusing"
        a += 1
        question(a) = "close"
        answer(a) = "shut"
        a += 1
        question(a) = "pretty"
        answer(a) = "beautiful"
        a += 1
        question(a) = "rich"
        answer(a) = "wealthy"
        a += 1
        ' The question cold also appears in the rhyming bank, paired with gold there. The two
        ' banks are separate arrays, so each keeps its own answer.
        question(a) = "cold"
        answer(a) = "chilly"
        a += 1
        question(a) = "wet"
        answer(a) = "damp"
        a += 1
        question(a) = "sick"
        answer(a) = "ill"
        a += 1
        question(a) = "scared"
        answer(a) = "afraid"
        a += 1
        question(a) = "gift"
        answer(a) = "present"
        a += 1
        question(a) = "rock"
        answer(a) = "stone"
        a += 1
        question(a) = "road"
        answer(a) = "street"
        a += 1
        question(a) = "jump"
        answer(a) = "leap"
        a += 1
        question(a) = "talk"
        answer(a) = "speak"
        a += 1
        question(a) = "choose"
        answer(a) = "pick"
        a += 1
        question(a) = "fix"
        answer(a) = "repair"
        a += 1
        question(a) = "help"
        answer(a) = "assist"
        a += 1
        question(a) = "buy"
        answer(a) = "purchase"
        a += 1
        question(a) = "enough"
        answer(a) = "sufficient"
        a += 1
        question(a) = "answer"
        answer(a) = "reply"
        a += 1
        question(a) = "hurry"
        answer(a) = "rush"
        a += 1
        question(a) = "mistake"
        answer(a) = "error"
        a += 1
        question(a) = "strange"
        answer(a) = "odd"
        a += 1
        question(a) = "stop"
        answer(a) = "halt"
        a += 1
        question(a) = "tidy"
        answer(a) = "neat"
        a += 1
        question(a) = "throw"
        answer(a) = "toss"
        a += 1
        question(a) = "enormous"
        answer(a) = "huge"
        a += 1
        question(a) = "giant"
        answer(a) = "colossal"
        a += 1
        question(a) = "friend"
        answer(a) = "pal"
        a += 1
        question(a) = "shiny"
        answer(a) = "bright"
        a += 1
        question(a) = "dirty"
        answer(a) = "filthy"
        a += 1
        question(a) = "cry"
        answer(a) = "weep"
        a += 1
        question(a) = "grab"
        answer(a) = "seize"
        a += 1
        question(a) = "allow"
        answer(a) = "permit"
        a += 1
        question(a) = "correct"
        answer(a) = "right"
        a += 1
        question(a) = "build"
        answer(a) = "construct"
        a += 1
        question(a) = "hide"
        answer(a) = "conceal"
        a += 1
        question(a) = "silly"
        answer(a) = "foolish"
        a += 1
        question(a) = "center"
        answer(a) = "middle"
        a += 1
        question(a) = "couch"
        answer(a) = "sofa"
        a += 1
        question(a) = "shop"
        answer(a) = "store"
        a += 1
        question(a) = "trip"
        answer(a) = "journey"
        a += 1
        question(a) = "destroy"
        answer(a) = "ruin"
        a += 1
        question(a) = "below"
        answer(a) = "beneath"
        a += 1
        ' Index 57, the last slot of both arrays.
        question(a) = "near"
        answer(a) = "nearby"
    End Sub

End Module
End Namespace
