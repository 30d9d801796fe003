Namespace ZallaLor
''' <summary>
''' Bank of 60 literary term/short definition pairs; GetVocabData copies all of them into VocabData in random order.
''' </summary>
Module LiteraryTerms

    ''' <summary>
    ''' Holds 60 terms at indexes 0 to 59, and answer holds the definition at the same index. The
    ''' two arrays must keep the same bound and order.
    ''' </summary>
    Private question(59) As String
    ''' <summary>
    ''' Unlike the single-word banks, each answer here is a capitalized phrase, sometimes with
    ''' commas or an apostrophe. All of them are stored and copied as plain strings.
    ''' </summary>
    Private answer(59) As String

    ''' <summary>
    ''' Copies into VocabularyData.VocabData entries 0 to 59, which must exist. Entries from 60 up
    ''' keep whatever an earlier call left, so after French.GetVocabData, entries 60 to 64 still
    ''' hold French pairs.
    ''' </summary>
    Public Sub GetVocabData()
        ' One slot larger than the bank, so positions 0 to 59 get a full permutation of it.
        Dim num(60) As Integer
        ' A new RandomGenerator is created on each call, and num is passed to it to be filled in
        ' place.
        Dim NumGen As New RandomGenerator
        ' Each num(0) to num(59) must lie in 0 to 59, or the lookup in the loop throws
        ' IndexOutOfRangeException. num(60) is not read.
        NumGen.RandomNumbers(num)

        ' Data rebuilds the whole bank on every call, so the arrays are filled before the loop
        ' reads them, even on the first call.
        Data()

        ' The same random index picks question and answer, so each pair stays together.
        For i As Integer = 0 To 59
            ' For instance, num(0) = 2 gives entry 0 the term personification and its definition,
            ' since simile, metaphor and personification hold indexes 0, 1 and 2.
            VocabularyData.VocabData(i).Question = question(num(i))
            VocabularyData.VocabData(i).Answer = answer(num(i))
        Next i

    End Sub

    ''' <summary>
    ''' Assigns the 60 pairs in list order from index 0 to 59, writing the same values each time. To
    ''' add a term, raise the bounds of question, answer and num and the loop limit together.
    ''' </summary>
    Private Sub Data()
        ' a starts at zero and goes up by one after every pair, so a term's position in this list
        ' is its index.
        Dim a As Integer
        question(a) = "simile"
        answer(a) = "Comparison using like or as"
        a += 1
        question(a) = "metaphor"
        answer(a) = "Comparison without using like or as"
        a += 1
        question(a) = "personification"
        answer(a) = "Giving human traits to nonhuman things"
        a += 1
        question(a) = "hyperbole"
        answer(a) = "Deliberate, extreme exaggeration"
        a += 1
        question(a) = "alliteration"
        answer(a) = "Repeated consonant sounds at the start of words"
        a += 1
        question(a) = "onomatopoeia"
        answer(a) = "Word that imitates a sound"
        a += 1
        question(a) = "assonance"
        answer(a) = "Repeated vowel sounds in nearby words"
        a += 1
        question(a) = "protagonist"
        answer(a) = "Main character of a story"
        a += 1
        question(a) = "antagonist"
        answer(a) = "Character or force opposing the main character"
        a += 1
        question(a) = "plot"
        answer(a) = "Sequence of events in a story"
        a += 1
        question(a) = "setting"
        answer(a) = "Time and place of a story"
        a += 1
        question(a) = "theme"
        answer(a) = "Central message or insight of a work"
        a += 1
        question(a) = "conflict"
        answer(a) = "Struggle between opposing forces"
        a += 1
        question(a) = "climax"
        answer(a) = "Turning point of highest tension"
        a += 1
        question(a) = "exposition"
        answer(a) = "Introduction of characters and setting"
        a += 1
        ' Several terms are two words joined by a space, as rising action and point of view, and
        ' they are stored with that space.
        question(a) = "rising action"
        answer(a) = "Events that build tension toward the climax"
        a += 1
        question(a) = "falling action"
        answer(a) = "Events after the climax leading to the end"
        a += 1
        question(a) = "resolution"
        answer(a) = "Point where the conflict is settled"
        a += 1
        question(a) = "foreshadowing"
        answer(a) = "Hints about what will happen later"
        a += 1
        question(a) = "flashback"
        answer(a) = "Scene that shows earlier events"
        a += 1
        question(a) = "irony"
        answer(a) = "Contrast between expectation and reality"
        a += 1
        question(a) = "dramatic irony"
        answer(a) = "Audience knows what a character does not"
        a += 1
        question(a) = "symbol"
        answer(a) = "Object that stands for a larger idea"
        a += 1
        question(a) = "imagery"
        answer(a) = "Language that appeals to the five senses"
        a += 1
        question(a) = "mood"
        answer(a) = "Feeling a work creates in the reader"
        a += 1
        question(a) = "tone"
        ' The apostrophe sits inside the quoted string, so it is part of the text and does not
        ' start a comment.
        answer(a) = "Author's attitude toward the subject"
        a += 1
        question(a) = "point of view"
        answer(a) = "Perspective from which a story is told"
        a += 1
        question(a) = "first person"
        answer(a) = "Narrator is a character who says I and me"
        a += 1
        question(a) = "third person"
        answer(a) = "Narrator outside the story uses he, she, they"
        a += 1
        question(a) = "narrator"
        answer(a) = "Voice that tells the story"
        a += 1
        question(a) = "dialogue"
        answer(a) = "Conversation between characters"
        a += 1
        question(a) = "monologue"
        answer(a) = "Long speech by one character to others"
        a += 1
        question(a) = "soliloquy"
        answer(a) = "Character speaks private thoughts alone on stage"
        a += 1
        question(a) = "aside"
        answer(a) = "Brief remark to the audience unheard by others"
        a += 1
        question(a) = "stanza"
        answer(a) = "Group of lines in a poem"
        a += 1
        question(a) = "rhyme scheme"
        answer(a) = "Pattern of end rhymes in a poem"
        a += 1
        question(a) = "meter"
        answer(a) = "Pattern of stressed and unstressed syllables"
        a += 1
        question(a) = "free verse"
        answer(a) = "Poetry without regular rhyme or meter"
        a += 1
        ' This definition carries digits and commas inside its text; nothing in this module parses
        ' them.
        question(a) = "haiku"
        answer(a) = "Three-line poem of 5, 7 and 5 syllables"
        a += 1
        question(a) = "sonnet"
        answer(a) = "Fourteen-line poem with a set rhyme scheme"
        a += 1
        question(a) = "limerick"
        answer(a) = "Humorous five-line poem rhyming AABBA"
        a += 1
        question(a) = "couplet"
        answer(a) = "Two consecutive rhyming lines"
        a += 1
        question(a) = "oxymoron"
        answer(a) = "Two contradictory words used together"
        a += 1
        question(a) = "pun"
        answer(a) = "Play on a word with more than one meaning"
        a += 1
        question(a) = "idiom"
        answer(a) = "Phrase whose meaning differs from its words"
        a += 1
        question(a) = "allusion"
        answer(a) = "Reference to a well-known person, place or work"
        a += 1
        question(a) = "characterization"
        answer(a) = "How an author reveals a character"
        a += 1
        question(a) = "dynamic character"
        answer(a) = "Character who changes during the story"
        a += 1
        question(a) = "static character"
        answer(a) = "Character who stays the same"
        a += 1
        question(a) = "round character"
        answer(a) = "Complex, fully developed character"
        a += 1
        question(a) = "flat character"
        answer(a) = "Simple, one-sided character"
        a += 1
        question(a) = "foil"
        answer(a) = "Character who contrasts with another"
        a += 1
        question(a) = "genre"
        answer(a) = "Category of literature, such as mystery"
        a += 1
        question(a) = "fable"
        answer(a) = "Short tale teaching a moral, often with animals"
        a += 1
        question(a) = "myth"
        answer(a) = "Traditional story explaining nature or customs"
        a += 1
        question(a) = "legend"
        answer(a) = "Traditional tale about a heroic figure"
        a += 1
        question(a) = "autobiography"
        answer(a) = "Account of a person's life written by that person"
        a += 1
        question(a) = "biography"
        answer(a) = "Account of a person's life written by another"
        a += 1
        question(a) = "satire"
        answer(a) = "Humor used to criticize or mock"
        a += 1
        ' The last pair, suspense, goes to index 59, the upper bound, and a is not increased
        ' afterward.
        question(a) = "suspense"
        answer(a) = "Uncertainty about what will happen next"
    End Sub

End Module
End Namespace
