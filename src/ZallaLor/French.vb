Namespace ZallaLor
''' <summary>
''' Bank of 65 French word/English meaning pairs; GetVocabData copies all of them into VocabData in random order.
''' </summary>
Module French

    ''' <summary>
    ''' Holds the 65 French prompts at indexes 0 to 64, making this the largest bank in these
    ''' modules. The English meaning sits at the same index in answer.
    ''' </summary>
    Private question(64) As String
    ''' <summary>
    ''' Must keep the same bound and order as question, because one random index reads both arrays.
    ''' </summary>
    Private answer(64) As String

    ''' <summary>
    ''' Writes entries 0 to 64 of VocabularyData.VocabData, so VocabData needs at least 65 entries.
    ''' Because this bank is the largest, it overwrites every entry that Antonyms, LiteraryTerms,
    ''' PastTense, PeriodicTable or Plurals fills.
    ''' </summary>
    Public Sub GetVocabData()
        ' One slot larger than the bank, so positions 0 to 64 get a full permutation of it.
        Dim num(65) As Integer
        Dim NumGen As New RandomGenerator
        ' The array is filled in place. The loop reads num(0) to num(64) as indexes, and each must
        ' fall between 0 and 64; num(65) goes unused.
        NumGen.RandomNumbers(num)

        ' Data does not read num, so it could run before or after the shuffle. Both steps must
        ' finish before the copy loop starts.
        Data()

        ' The same random index picks question and answer, so each pair stays together.
        For i As Integer = 0 To 64
            ' With num(0) = 3, entry 0 gets chien and dog, because école, maison, chat and chien
            ' sit at indexes 0 to 3. A num value above 64 would throw IndexOutOfRangeException
            ' here.
            VocabularyData.VocabData(i).Question = question(num(i))
            VocabularyData.VocabData(i).Answer = answer(num(i))
        Next i

    End Sub

    ''' <summary>
    ''' Refills every slot from 0 to 64 with the same values on each call. A new pair needs the
    ''' bounds of question, answer and num and the loop limit raised together.
    ''' </summary>
    Private Sub Data()
        ' a begins at 0 and rises by one after each pair, so list position equals index.
        Dim a As Integer
        ' The strings keep accents and ligatures such as é and œ exactly as typed. A few entries
        ' hold more than one word, as au revoir and thank you.
        question(a) = "école"
        answer(a) = "school"
        a += 1
        question(a) = "maison"
        answer(a) = "house"
        a += 1
        question(a) = "chat"
        answer(a) = "cat"
        a += 1
        question(a) = "chien"
        answer(a) = "dog"
        a += 1
        question(a) = "livre"
        answer(a) = "book"
        a += 1
        question(a) = "pomme"
        answer(a) = "apple"
        a += 1
        question(a) = "eau"
        answer(a) = "water"
        a += 1
        question(a) = "pain"
        answer(a) = "bread"
        a += 1
        question(a) = "fromage"
        answer(a) = "cheese"
        a += 1
        question(a) = "lait"
        answer(a) = "milk"
        a += 1
        question(a) = "rouge"
        answer(a) = "red"
        a += 1
        question(a) = "bleu"
        answer(a) = "blue"
        a += 1
        question(a) = "vert"
        answer(a) = "green"
        a += 1
        question(a) = "jaune"
        answer(a) = "yellow"
        a += 1
        question(a) = "noir"
        answer(a) = "black"
        a += 1
        question(a) = "blanc"
        answer(a) = "white"
        a += 1
        question(a) = "deux"
        answer(a) = "two"
        a += 1
        question(a) = "trois"
        answer(a) = "three"
        a += 1
        question(a) = "quatre"
        answer(a) = "four"
        a += 1
        question(a) = "bonjour"
        answer(a) = "hello"
        a += 1
        question(a) = "merci"
        answer(a) = "thank you"
        a += 1
        question(a) = "oui"
        answer(a) = "yes"
        a += 1
        question(a) = "au revoir"
        answer(a) = "goodbye"
        a += 1
        question(a) = "ami"
        answer(a) = "friend"
        a += 1
        question(a) = "mère"
        answer(a) = "mother"
        a += 1
        question(a) = "père"
        answer(a) = "father"
        a += 1
        question(a) = "frère"
        answer(a) = "brother"
        a += 1
        question(a) = "sœur"
        answer(a) = "sister"
        a += 1
        question(a) = "garçon"
        answer(a) = "boy"
        a += 1
        question(a) = "fille"
        answer(a) = "girl"
        a += 1
        question(a) = "homme"
        answer(a) = "man"
        a += 1
        question(a) = "femme"
        answer(a) = "woman"
        a += 1
        question(a) = "enfant"
        answer(a) = "child"
        a += 1
        question(a) = "jour"
        answer(a) = "day"
        a += 1
        question(a) = "nuit"
        answer(a) = "night"
        a += 1
        question(a) = "soleil"
        answer(a) = "sun"
        a += 1
        question(a) = "lune"
        answer(a) = "moon"
        a += 1
        question(a) = "mer"
        answer(a) = "sea"
        a += 1
        question(a) = "arbre"
        answer(a) = "tree"
        a += 1
        question(a) = "fleur"
        answer(a) = "flower"
        a += 1
        question(a) = "voiture"
        answer(a) = "car"
        a += 1
        question(a) = "vélo"
        answer(a) = "bicycle"
        a += 1
        question(a) = "été"
        answer(a) = "summer"
        a += 1
        question(a) = "hiver"
        answer(a) = "winter"
        a += 1
        question(a) = "printemps"
        answer(a) = "spring"
        a += 1
        question(a) = "fenêtre"
        answer(a) = "window"
        a += 1
        question(a) = "porte"
        answer(a) = "door"
        a += 1
        question(a) = "chaise"
        answer(a) = "chair"
        a += 1
        question(a) = "tête"
        answer(a) = "head"
        a += 1
        question(a) = "main"
        answer(a) = "hand"
        a += 1
        question(a) = "pied"
        answer(a) = "foot"
        a += 1
        question(a) = "cœur"
        answer(a) = "heart"
        a += 1
        question(a) = "crayon"
        answer(a) = "pencil"
        a += 1
        question(a) = "stylo"
        answer(a) = "pen"
        a += 1
        question(a) = "bibliothèque"
        answer(a) = "library"
        a += 1
        question(a) = "élève"
        answer(a) = "student"
        a += 1
        question(a) = "professeur"
        answer(a) = "teacher"
        a += 1
        question(a) = "forêt"
        answer(a) = "forest"
        a += 1
        question(a) = "château"
        answer(a) = "castle"
        a += 1
        question(a) = "hôpital"
        answer(a) = "hospital"
        a += 1
        question(a) = "gâteau"
        answer(a) = "cake"
        a += 1
        question(a) = "poisson"
        answer(a) = "fish"
        a += 1
        question(a) = "oiseau"
        answer(a) = "bird"
        a += 1
        question(a) = "cheval"
        answer(a) = "horse"
        a += 1
        ' The 65th pair is written at index 64, the upper bound of question, with no increment
        ' after it.
        question(a) = "œuf"
        answer(a) = "egg"
    End Sub

End Module
End Namespace
