Imports System.Collections.ObjectModel

Namespace ZallaLor
''' <summary>
''' Fills Numbers with single values (Number1 only) between lowRange and highRange, trying to avoid
''' repeats.
''' </summary>
Public Class NumberGenerator

    Private _intIndex As Integer
    Private ReadOnly _objNumbers As New Collection(Of Number)

    Public Property Index() As Integer
        Get
            Return _intIndex
        End Get
        Set(ByVal Value As Integer)
            _intIndex = Value
        End Set
    End Property

    Public ReadOnly Property Numbers() As Collection(Of Number)
        Get
            Return _objNumbers
        End Get
    End Property

    ''' <summary>
    ''' A count of zero returns before Numbers is cleared, so earlier results stay. Otherwise
    ''' Numbers always ends with exactly numberOfNumbers entries, because a duplicate is kept after
    ''' 40 tries.
    ''' </summary>
    Public Sub GetMyNumbers(ByVal numberOfNumbers As Integer, ByVal lowRange As Long, ByVal highRange As Long)
        If numberOfNumbers = 0 Then Exit Sub
        Dim negative As Boolean
        Dim b, i, j As Integer
        Dim ok As Boolean
        Dim low As String = CStr(lowRange)
        Dim high As String = CStr(highRange)
        '               Set it to run properly when negative numbers
        '               are involved. Check to see if lower limit is
        '               negative number.
        If low.Substring(0, 1) = "-" Then negative = True

        Dim leftPadZeros, rightPadZeros As Integer
        Dim r As Integer
        Dim tempNumber As Long

        ' Only the sign of lowRange picks the draw method below; highRange's sign is never
        ' checked.
        Randomize()
        Numbers.Clear()
        For b = 1 To numberOfNumbers
            ' Get digit placeholders for numbers requested.
            '   First get integer from string not counting
            '   negative sign.
            r = low.Length
            If negative Then r -= 1

            ' When we get the number of digits in the low limit
            '   then we are ready to work on the high limit.
            '   We use this to scale to the random value requested.
            leftPadZeros = high.Length
            ' Digit count of the high limit minus that of the low limit. For example, low 5 and
            ' high 500 give 3 - 1 = 2.
            rightPadZeros = leftPadZeros - r

            ' Set up to create new random number.
            '   Set it to run properly when negative numbers
            '   are involved.
            Dim m As New Number
            For i = 1 To 40
                ' Start looking for a random number.
                '   We get the random number.
                If negative Then
                    ' With a negative low limit the draw is plain uniform from lowRange up to
                    ' highRange - 1.
                    m.Number1 = CLng(Int((highRange - lowRange) * Rnd()) + lowRange)
                Else
                    r = CInt(Int(rightPadZeros * Rnd()) + 1)
                    ' The high limit is divided by a random power of ten so that shorter numbers
                    ' come up about as often as long ones. With high 500 and r = 2 the bound is
                    ' 50. When both limits have the same digit count, r is always 1 and the whole
                    ' range is used.
                    tempNumber = CLng(Int((highRange / 10 ^ (r - 1) - lowRange) * Rnd()) + lowRange)
                    m.Number1 = tempNumber
                End If

                '   We need to reset this flag
                ok = False

                '   See if the new value is in our collection.
                '   We need to test it on all objects.
                For j = 0 To Numbers.Count - 1
                    If CBool(m.Number1 = Numbers(j).Number1) Then
                        ' Found a match. We need to recycle.
                        ok = True
                        Exit For
                    End If
                Next j

                ' See if we need to recycle to look for
                ' another number. If not, then add it to the collection.
                ' Only try 40 times to get a unique value.
                If Not ok Or i = 40 Then
                    Numbers.Add(m)
                    Exit For
                End If
            Next i
        Next b
    End Sub
End Class
End Namespace
