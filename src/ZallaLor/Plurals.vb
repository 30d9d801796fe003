Namespace ZallaLor
''' <summary>
''' Bank of 57 noun/plural pairs; GetVocabData copies all of them into VocabData in random order.
''' </summary>
Module Plurals

    ''' <summary>
    ''' Holds 57 singular nouns at indexes 0 to 56, the smallest bank in these modules, and answer
    ''' keeps each plural at the same index.
    ''' </summary>
    Private question(56) As String
    ''' <summary>
    ''' Must keep the same bound and order as question, because one random index reads both arrays.
    ''' </summary>
    Private answer(56) As String

    ''' <summary>
    ''' Writes only VocabularyData.VocabData entries 0 to 56. After a larger bank such as French has
    ''' run, entries 57 to 64 still hold that bank's pairs.
    ''' </summary>
    Public Sub GetVocabData()
        ' One slot larger than the bank, so positions 0 to 56 get a full permutation of it.
        Dim num(57) As Integer
        Dim NumGen As New RandomGenerator
        ' num is filled in place. The loop reads num(0) to num(56), each of which needs a value in
        ' 0 to 56; num(57) goes unread.
        NumGen.RandomNumbers(num)

        ' Data loads the pairs before the loop reads them, rewriting the same values on each call.
        Data()

        ' The same random index picks question and answer, so each pair stays together.
        For i As Integer = 0 To 56
            ' For example, num(0) = 3 gives entry 0 mouse and mice, since child, man, woman and
            ' mouse hold indexes 0 to 3. A value above 56 would throw IndexOutOfRangeException.
            VocabularyData.VocabData(i).Question = question(num(i))
            VocabularyData.VocabData(i).Answer = answer(num(i))
        Next i

    End Sub

    ''' <summary>
    ''' Writes the 57 pairs with nouns grouped by how their plural is formed. To add one, raise the
    ''' bounds of question, answer and num and the loop limit together.
    ''' </summary>
    Private Sub Data()
        ' a starts at 0 and steps up by one after each pair, so list position equals index.
        Dim a As Integer
        question(a) = "child"
        answer(a) = "children"
        a += 1
        question(a) = "man"
        answer(a) = "men"
        a += 1
        question(a) = "woman"
        answer(a) = "women"
        a += 1
        question(a) = "mouse"
        answer(a) = "mice"
        a += 1
        question(a) = "goose"
        answer(a) = "geese"
        a += 1
        question(a) = "tooth"
        answer(a) = "teeth"
        a += 1
        question(a) = "foot"
        answer(a) = "feet"
        a += 1
        question(a) = "ox"
        answer(a) = "oxen"
        a += 1
        question(a) = "person"
        answer(a) = "people"
        a += 1
        question(a) = "cactus"
        answer(a) = "cacti"
        a += 1
        question(a) = "fungus"
        answer(a) = "fungi"
        a += 1
        question(a) = "nucleus"
        answer(a) = "nuclei"
        a += 1
        question(a) = "crisis"
        answer(a) = "crises"
        a += 1
        question(a) = "analysis"
        answer(a) = "analyses"
        a += 1
        question(a) = "phenomenon"
        answer(a) = "phenomena"
        a += 1
        question(a) = "criterion"
        answer(a) = "criteria"
        a += 1
        question(a) = "leaf"
        answer(a) = "leaves"
        a += 1
        question(a) = "knife"
        answer(a) = "knives"
        a += 1
        question(a) = "wife"
        answer(a) = "wives"
        a += 1
        question(a) = "life"
        answer(a) = "lives"
        a += 1
        question(a) = "wolf"
        answer(a) = "wolves"
        a += 1
        question(a) = "half"
        answer(a) = "halves"
        a += 1
        question(a) = "shelf"
        answer(a) = "shelves"
        a += 1
        question(a) = "loaf"
        answer(a) = "loaves"
        a += 1
        question(a) = "calf"
        answer(a) = "calves"
        a += 1
        question(a) = "thief"
        answer(a) = "thieves"
        a += 1
        question(a) = "elf"
        answer(a) = "elves"
        a += 1
        question(a) = "box"
        answer(a) = "boxes"
        a += 1
        question(a) = "fox"
        answer(a) = "foxes"
        a += 1
        question(a) = "bus"
        answer(a) = "buses"
        a += 1
        question(a) = "dish"
        answer(a) = "dishes"
        a += 1
        question(a) = "church"
        answer(a) = "churches"
        a += 1
        question(a) = "watch"
        answer(a) = "watches"
        a += 1
        question(a) = "glass"
        answer(a) = "glasses"
        a += 1
        question(a) = "baby"
        answer(a) = "babies"
        a += 1
        question(a) = "city"
        answer(a) = "cities"
        a += 1
        question(a) = "party"
        answer(a) = "parties"
        a += 1
        question(a) = "story"
        answer(a) = "stories"
        a += 1
        question(a) = "lady"
        answer(a) = "ladies"
        a += 1
        question(a) = "berry"
        answer(a) = "berries"
        a += 1
        question(a) = "day"
        answer(a) = "days"
        a += 1
        question(a) = "boy"
        answer(a) = "boys"
        a += 1
        question(a) = "key"
        answer(a) = "keys"
        a += 1
        question(a) = "toy"
        answer(a) = "toys"
        a += 1
        question(a) = "potato"
        answer(a) = "potatoes"
        a += 1
        question(a) = "tomato"
        answer(a) = "tomatoes"
        a += 1
        question(a) = "hero"
        answer(a) = "heroes"
        a += 1
        question(a) = "echo"
        answer(a) = "echoes"
        a += 1
        question(a) = "piano"
        answer(a) = "pianos"
        a += 1
        question(a) = "photo"
        answer(a) = "photos"
        a += 1
        question(a) = "radio"
        answer(a) = "radios"
        a += 1
        question(a) = "zoo"
        answer(a) = "zoos"
        a += 1
        ' sheep, deer and fish, at indexes 52 to 54, keep the same word as their plural, so
        ' question and answer are equal for them.
        question(a) = "sheep"
        answer(a) = "sheep"
        a += 1
        question(a) = "deer"
        answer(a) = "deer"
        a += 1
        question(a) = "fish"
        answer(a) = "fish"
        a += 1
        question(a) = "cat"
        answer(a) = "cats"
        a += 1
        ' book is written at index 56, the upper bound, with no increment after it.
        question(a) = "book"
        answer(a) = "books"
    End Sub

End Module
End Namespace
