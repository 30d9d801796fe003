Imports System.Collections.ObjectModel

Namespace ZallaLor
''' <summary>
''' Produces a shuffled order of indices with no repeats.
''' </summary>
Public Class RandomGenerator
    Private ReadOnly _objNumbers As New Collection(Of Number)

    Public ReadOnly Property Numbers() As Collection(Of Number)
        Get
            Return _objNumbers
        End Get
    End Property

    'Generate ints when no repeats are allowed:
    Public Function RandomNumbers(ByVal count() As Integer) As Integer()
        ' Writes the result into the array that was passed in and returns that same array.
        ' Positions 0 to UBound-1 get a permutation of 0..UBound-1. For example, a four-element
        ' array gets 0, 1 and 2 in some order.
        If count Is Nothing Then Return Nothing
        Dim i As Integer
        Numbers.Clear()
        Dim upperArrayBound As Integer = UBound(count)
        'get inventory of numbers in array
        For i = 0 To upperArrayBound - 1
            Dim m As New Number
            m.Number1 = i
            Numbers.Add(m)
        Next
        Dim cnt As Integer = upperArrayBound

        Randomize()
        Dim t As Integer
        'loop thru the pool of values starting with the array upper limit
        For i = 0 To upperArrayBound - 1
            ' cnt equals the pool size, so t is always a valid index. The value drawn is removed
            ' next.
            t = CInt(Int(cnt * Rnd))            'random index to numbers
            count(i) = CInt(Numbers(t).Number1) 'use random number
            Numbers.RemoveAt(t)                 'to avoid extra get and add or recursion
            cnt -= 1 ' decrement the upper bound for random number (t)
        Next

        Return count
    End Function

End Class
End Namespace
