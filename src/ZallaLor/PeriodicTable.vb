Namespace ZallaLor
''' <summary>
''' Bank of 60 element name/symbol pairs; GetVocabData copies all of them into VocabData in random order.
''' </summary>
Module PeriodicTable

    ''' <summary>
    ''' Holds 60 element names at indexes 0 to 59, and answer holds each chemical symbol at the same
    ''' index.
    ''' </summary>
    Private question(59) As String
    ''' <summary>
    ''' Symbols keep their mixed case, as He and Na. This array must keep the same bound and order
    ''' as question.
    ''' </summary>
    Private answer(59) As String

    ''' <summary>
    ''' Fills VocabularyData.VocabData entries 0 to 59, which must exist. Entries from 60 up are
    ''' untouched and keep an earlier bank's pairs, such as French entries 60 to 64.
    ''' </summary>
    Public Sub GetVocabData()
        ' One slot larger than the bank, so positions 0 to 59 get a full permutation of it.
        Dim num(60) As Integer
        Dim NumGen As New RandomGenerator
        ' num is filled in place. The loop uses num(0) to num(59), each of which needs a value
        ' from 0 to 59, and never reads num(60).
        NumGen.RandomNumbers(num)

        ' Data loads the bank before the copy loop reads it, and it writes the same values again
        ' on every call.
        Data()

        ' The same random index picks question and answer, so each pair stays together.
        For i As Integer = 0 To 59
            ' For example, num(0) = 25 gives entry 0 Iron and Fe, because in the first 54 entries
            ' the index is the atomic number minus one. A value above 59 would throw
            ' IndexOutOfRangeException.
            VocabularyData.VocabData(i).Question = question(num(i))
            VocabularyData.VocabData(i).Answer = answer(num(i))
        Next i

    End Sub

    ''' <summary>
    ''' The first 54 pairs run from Hydrogen to Xenon in atomic-number order at indexes 0 to 53. To
    ''' add an element, raise the bounds of question, answer and num and the loop limit together.
    ''' </summary>
    Private Sub Data()
        ' a begins at 0 and steps up by one after each pair.
        Dim a As Integer
        question(a) = "Hydrogen"
        answer(a) = "H"
        a += 1
        question(a) = "Helium"
        answer(a) = "He"
        a += 1
        question(a) = "Lithium"
        answer(a) = "Li"
        a += 1
        question(a) = "Beryllium"
        answer(a) = "Be"
        a += 1
        question(a) = "Boron"
        answer(a) = "B"
        a += 1
        question(a) = "Carbon"
        answer(a) = "C"
        a += 1
        question(a) = "Nitrogen"
        answer(a) = "N"
        a += 1
        question(a) = "Oxygen"
        answer(a) = "O"
        a += 1
        question(a) = "Fluorine"
        answer(a) = "F"
        a += 1
        question(a) = "Neon"
        answer(a) = "Ne"
        a += 1
        question(a) = "Sodium"
        answer(a) = "Na"
        a += 1
        question(a) = "Magnesium"
        answer(a) = "Mg"
        a += 1
        question(a) = "Aluminum"
        answer(a) = "Al"
        a += 1
        question(a) = "Silicon"
        answer(a) = "Si"
        a += 1
        question(a) = "Phosphorus"
        answer(a) = "P"
        a += 1
        question(a) = "Sulfur"
        answer(a) = "S"
        a += 1
        question(a) = "Chlorine"
        answer(a) = "Cl"
        a += 1
        question(a) = "Argon"
        answer(a) = "Ar"
        a += 1
        question(a) = "Potassium"
        answer(a) = "K"
        a += 1
        question(a) = "Calcium"
        answer(a) = "Ca"
        a += 1
        question(a) = "Scandium"
        answer(a) = "Sc"
        a += 1
        question(a) = "Titanium"
        answer(a) = "Ti"
        a += 1
        question(a) = "Vanadium"
        answer(a) = "V"
        a += 1
        question(a) = "Chromium"
        answer(a) = "Cr"
        a += 1
        question(a) = "Manganese"
        answer(a) = "Mn"
        a += 1
        question(a) = "Iron"
        answer(a) = "Fe"
        a += 1
        question(a) = "Cobalt"
        answer(a) = "Co"
        a += 1
        question(a) = "Nickel"
        answer(a) = "Ni"
        a += 1
        question(a) = "Copper"
        answer(a) = "Cu"
        a += 1
        question(a) = "Zinc"
        answer(a) = "Zn"
        a += 1
        question(a) = "Gallium"
        answer(a) = "Ga"
        a += 1
        question(a) = "Germanium"
        answer(a) = "Ge"
        a += 1
        question(a) = "Arsenic"
        answer(a) = "As"
        a += 1
        question(a) = "Selenium"
        answer(a) = "Se"
        a += 1
        question(a) = "Bromine"
        answer(a) = "Br"
        a += 1
        question(a) = "Krypton"
        answer(a) = "Kr"
        a += 1
        question(a) = "Rubidium"
        answer(a) = "Rb"
        a += 1
        question(a) = "Strontium"
        answer(a) = "Sr"
        a += 1
        question(a) = "Yttrium"
        answer(a) = "Y"
        a += 1
        question(a) = "Zirconium"
        answer(a) = "Zr"
        a += 1
        question(a) = "Niobium"
        answer(a) = "Nb"
        a += 1
        question(a) = "Molybdenum"
        answer(a) = "Mo"
        a += 1
        question(a) = "Technetium"
        answer(a) = "Tc"
        a += 1
        question(a) = "Ruthenium"
        answer(a) = "Ru"
        a += 1
        question(a) = "Rhodium"
        answer(a) = "Rh"
        a += 1
        question(a) = "Palladium"
        answer(a) = "Pd"
        a += 1
        question(a) = "Silver"
        answer(a) = "Ag"
        a += 1
        question(a) = "Cadmium"
        answer(a) = "Cd"
        a += 1
        question(a) = "Indium"
        answer(a) = "In"
        a += 1
        question(a) = "Tin"
        answer(a) = "Sn"
        a += 1
        question(a) = "Antimony"
        answer(a) = "Sb"
        a += 1
        question(a) = "Tellurium"
        answer(a) = "Te"
        a += 1
        question(a) = "Iodine"
        answer(a) = "I"
        a += 1
        question(a) = "Xenon"
        answer(a) = "Xe"
        a += 1
        ' From Tungsten on, the list jumps ahead to six heavier elements at indexes 54 to 59, so
        ' the index no longer follows the atomic number.
        question(a) = "Tungsten"
        answer(a) = "W"
        a += 1
        question(a) = "Platinum"
        answer(a) = "Pt"
        a += 1
        question(a) = "Gold"
        answer(a) = "Au"
        a += 1
        question(a) = "Mercury"
        answer(a) = "Hg"
        a += 1
        question(a) = "Lead"
        answer(a) = "Pb"
        a += 1
        ' Uranium is the 60th pair, written at index 59 with no increment after it.
        question(a) = "Uranium"
        answer(a) = "U"
    End Sub

End Module
End Namespace
