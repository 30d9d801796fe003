Namespace ZallaLor
''' <summary>
''' Bank of 56 word/rhyming word pairs; GetVocabData copies all of them into VocabData in random order.
''' </summary>
Module RhymingWords

    ''' <summary>
    ''' Parallel bank arrays with upper bound 55, so each holds 56 entries, and index k of question
    ''' pairs with index k of answer. They live at module level, and Data writes the same values
    ''' into them again on every GetVocabData call.
    ''' </summary>
    Private question(55) As String
    ''' <summary>
    ''' This must keep the same bound as question, since both are read with the same index num(i).
    ''' </summary>
    Private answer(55) As String

    Public Sub GetVocabData()
        ' One slot larger than the bank, so positions 0 to 55 get a full permutation of it.
        Dim num(56) As Integer
        Dim NumGen As New RandomGenerator
        ' The loop below reads num(0) to num(55) and uses each one as an index into the bank, so
        ' every one of those values must fall between 0 and 55, or the read throws
        ' IndexOutOfRangeException.
        NumGen.RandomNumbers(num)

        ' Data must run before the loop, or on the first call the arrays hold only Nothing and
        ' that is what gets copied. Its order relative to RandomNumbers does not matter, because
        ' the two fill separate arrays.
        Data()

        ' The same random index picks question and answer, so each pair stays together.
        For i As Integer = 0 To 55
            ' VocabData must have at least 56 slots for this loop, and any slots past 55 are not
            ' written here. For example, if num(0) is 3, slot 0 receives the question cake and the
            ' answer lake.
            VocabularyData.VocabData(i).Question = question(num(i))
            VocabularyData.VocabData(i).Answer = answer(num(i))
        Next i

    End Sub

    Private Sub Data()
        ' An Integer local starts at 0, so the first pair lands at index 0. Each pair is written
        ' at a and then a is raised, ending at 55 with no increment after the last pair. Adding a
        ' pair means raising the array bounds, the size of num and the loop limit together, or the
        ' new write throws at index 56.
        Dim a As Integer
        question(a) = "cat"
        answer(a) = "hat"
        a += 1
        question(a) = "dog"
        answer(a) = "log"
        a += 1
        question(a) = "sun"
        answer(a) = "run"
        a += 1
        question(a) = "cake"
        answer(a) = "lake"
        a += 1
        question(a) = "star"
        answer(a) = "car"
        a += 1
        question(a) = "tree"
        answer(a) = "bee"
        a += 1
        question(a) = "moon"
        answer(a) = "spoon"
        a += 1
        question(a) = "bed"
        answer(a) = "red"
        a += 1
        question(a) = "fox"
        answer(a) = "box"
        a += 1
        question(a) = "king"
        answer(a) = "ring"
        a += 1
        question(a) = "bug"
        answer(a) = "rug"
        a += 1
        question(a) = "pig"
        answer(a) = "wig"
        a += 1
        question(a) = "goat"
        answer(a) = "boat"
        a += 1
        question(a) = "mouse"
        answer(a) = "house"
        a += 1
        question(a) = "bear"
        answer(a) = "chair"
        a += 1
        question(a) = "fish"
        answer(a) = "dish"
        a += 1
        question(a) = "frog"
        answer(a) = "jog"
        a += 1
        question(a) = "snake"
        answer(a) = "rake"
        a += 1
        question(a) = "night"
        answer(a) = "kite"
        a += 1
        question(a) = "book"
        answer(a) = "hook"
        a += 1
        question(a) = "rain"
        answer(a) = "train"
        a += 1
        question(a) = "hen"
        answer(a) = "pen"
        a += 1
        question(a) = "bat"
        answer(a) = "mat"
        a += 1
        question(a) = "duck"
        answer(a) = "truck"
        a += 1
        question(a) = "clock"
        answer(a) = "sock"
        a += 1
        question(a) = "bell"
        answer(a) = "shell"
        a += 1
        question(a) = "cow"
        answer(a) = "plow"
        a += 1
        question(a) = "sand"
        answer(a) = "hand"
        a += 1
        question(a) = "mail"
        answer(a) = "snail"
        a += 1
        question(a) = "sing"
        answer(a) = "wing"
        a += 1
        question(a) = "pan"
        answer(a) = "fan"
        a += 1
        question(a) = "top"
        answer(a) = "mop"
        a += 1
        question(a) = "nose"
        answer(a) = "rose"
        a += 1
        question(a) = "bread"
        answer(a) = "head"
        a += 1
        question(a) = "cold"
        answer(a) = "gold"
        a += 1
        question(a) = "tie"
        answer(a) = "pie"
        a += 1
        question(a) = "coat"
        answer(a) = "float"
        a += 1
        question(a) = "mice"
        answer(a) = "rice"
        a += 1
        question(a) = "ball"
        answer(a) = "wall"
        a += 1
        question(a) = "cap"
        answer(a) = "map"
        a += 1
        question(a) = "fly"
        answer(a) = "sky"
        a += 1
        question(a) = "pool"
        answer(a) = "school"
        a += 1
        question(a) = "chick"
        answer(a) = "brick"
        a += 1
        question(a) = "whale"
        answer(a) = "pail"
        a += 1
        question(a) = "bike"
        answer(a) = "hike"
        a += 1
        question(a) = "bone"
        answer(a) = "phone"
        a += 1
        question(a) = "cage"
        answer(a) = "page"
        a += 1
        question(a) = "key"
        answer(a) = "knee"
        a += 1
        question(a) = "door"
        answer(a) = "floor"
        a += 1
        question(a) = "clown"
        answer(a) = "crown"
        a += 1
        question(a) = "sheep"
        answer(a) = "jeep"
        a += 1
        question(a) = "nest"
        answer(a) = "vest"
        a += 1
        question(a) = "pear"
        answer(a) = "hair"
        a += 1
        question(a) = "seal"
        answer(a) = "wheel"
        a += 1
        question(a) = "jar"
        answer(a) = "far"
        a += 1
        ' Index 55, the last slot of both arrays.
        question(a) = "goose"
        answer(a) = "moose"
    End Sub

End Module
End Namespace
