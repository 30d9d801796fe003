' Builds a 50-item quiz that pairs each U.S. state with its capital and loads it into the shared
' VocabularyData.VocabData store in a random order. GetVocabData first asks RandomGenerator to
' fill an index array. It then calls Data to load the fixed state and capital table into the
' module-level question and answer arrays. Finally it copies pair num(i) into slot i of VocabData.
' Keeping question and answer at the same index is what keeps each state matched to its own
' capital.
Imports System
Imports System.Media
Imports System.Data.OleDb
Imports System.Math
Imports WelreNia
Namespace ZallaLor

    Module StatesCapitals

        ''' <summary>
        ''' Holds the 50 state names, because an upper bound of 49 gives indices 0 to 49; only Data
        ''' fills it.
        ''' </summary>
        Dim question(49) As String
        ''' <summary>
        ''' Holds capitals at the same index as their state in question, so question(i) and
        ''' answer(i) form one pair.
        ''' </summary>
        Dim answer(49) As String

        Public Sub GetVocabData()

            'Generate 50 random numbers {0-49} and store in array.
            Dim num(49) As Integer


            ' Each num(i) is used directly as an index into question and answer, so every value it
            ' holds must lie in 0 to 49 or the lookup below throws.
            Dim NumGen = New RandomGenerator
            NumGen.RandomNumbers(num)

            ' Data must run before the loop, or question and answer would still hold Nothing on
            ' the first call and every VocabData entry would receive Nothing.
            Data()

            'Choose data based on random numbers.
            For i As Integer = 0 To 49

                'Populate VocabData array with data.
                VocabularyData.VocabData(i).Question = question(num(i))
                ' Question and answer are read with the same num(i), so the pair stays matched;
                ' for example, if num(0) is 7, VocabData(0) gets "Texas " and "Austin". VocabData
                ' must have at least 50 entries for indices 0 to 49.
                VocabularyData.VocabData(i).Answer = answer(num(i))

            Next i

        End Sub

        ''' <summary>
        ''' Rewrites the whole table with fixed values on each call, so repeated calls to
        ''' GetVocabData reload identical data.
        ''' </summary>
        Private Sub Data()
            ' a starts at 0 as the Integer default and is increased after each pair, so the pairs
            ' land at indices 0 through 49 in listing order.
            Dim a As Integer
            question(a) = "Alabama"
            answer(a) = "Montgomery"
            a += 1
            question(a) = "Nevada "
            answer(a) = "Carson City"
            a += 1
            question(a) = "Colorado"
            answer(a) = "Denver"
            a += 1
            question(a) = "North Carolina "
            answer(a) = "Raleigh"
            a += 1
            question(a) = "Hawaii"
            answer(a) = "Honolulu"
            a += 1
            question(a) = "Pennsylvania "
            answer(a) = "Harrisburg"
            a += 1
            question(a) = "Kansas"
            answer(a) = "Topeka"
            a += 1
            question(a) = "Texas "
            answer(a) = "Austin"
            a += 1
            question(a) = "Massachusetts"
            answer(a) = "Boston"
            a += 1
            question(a) = "West Virginia "
            answer(a) = "Charleston"
            a += 1
            question(a) = "Montana "
            answer(a) = "Helena"
            a += 1
            question(a) = "Arkansas"
            answer(a) = "Little Rock"
            a += 1
            question(a) = "New Mexico "
            answer(a) = "Santa Fe"
            a += 1
            question(a) = "Florida"
            answer(a) = "Tallahassee"
            a += 1
            question(a) = "Oklahoma "
            answer(a) = "Oklahoma City"
            a += 1
            question(a) = "Indiana"
            answer(a) = "Indianapolis"
            a += 1
            question(a) = "South Dakota "
            answer(a) = "Pierre"
            a += 1
            question(a) = "Maine"
            answer(a) = "Augusta"
            a += 1
            question(a) = "Virginia "
            answer(a) = "Richmond"
            a += 1
            question(a) = "Mississippi"
            answer(a) = "Jackson"
            a += 1
            question(a) = "Alaska"
            answer(a) = "Juneau"
            a += 1
            question(a) = "New Hampshire "
            answer(a) = "Concord"
            a += 1
            question(a) = "Connecticut"
            answer(a) = "Hartford"
            a += 1
            question(a) = "North Dakota "
            answer(a) = "Bismarck"
            a += 1
            question(a) = "Idaho"
            answer(a) = "Boise"
            a += 1
            question(a) = "Rhode Island "
            answer(a) = "Providence"
            a += 1
            question(a) = "Kentucky"
            answer(a) = "Frankfort"
            a += 1
            question(a) = "Utah "
            answer(a) = "Salt Lake City"
            a += 1
            question(a) = "Michigan"
            answer(a) = "Lansing"
            a += 1
            question(a) = "Wisconsin "
            answer(a) = "Madison"
            a += 1
            question(a) = "Nebraska "
            answer(a) = "Lincoln"
            a += 1
            question(a) = "California"
            answer(a) = "Sacramento"
            a += 1
            question(a) = "New York "
            answer(a) = "Albany"
            a += 1
            question(a) = "Georgia"
            answer(a) = "Atlanta"
            a += 1
            question(a) = "Oregon "
            answer(a) = "Salem"
            a += 1
            question(a) = "Iowa"
            answer(a) = "Des Moines"
            a += 1
            question(a) = "Tennessee "
            answer(a) = "Nashville"
            a += 1
            question(a) = "Maryland"
            answer(a) = "Annapolis"
            a += 1
            question(a) = "Washington "
            answer(a) = "Olympia"
            a += 1
            question(a) = "Missouri "
            answer(a) = "Jefferson City"
            a += 1
            question(a) = "Arizona"
            answer(a) = "Phoenix"
            a += 1
            question(a) = "New Jersey "
            answer(a) = "Trenton"
            a += 1
            question(a) = "Delaware"
            answer(a) = "Dover"
            a += 1
            question(a) = "Ohio "
            answer(a) = "Columbus"
            a += 1
            question(a) = "Illinois"
            answer(a) = "Springfield"
            a += 1
            question(a) = "South Carolina "
            answer(a) = "Columbia"
            a += 1
            question(a) = "Louisiana"
            answer(a) = "Baton Rouge"
            a += 1
            question(a) = "Vermont "
            answer(a) = "Montpelier"
            a += 1
            question(a) = "Minnesota"
            answer(a) = "Saint Paul"
            a += 1
            ' This last pair is written at index 49; adding another pair after it would step past
            ' the upper bound of both arrays and throw.
            question(a) = "Wyoming"
            answer(a) = "Cheyenne"
        End Sub

    End Module

End Namespace
