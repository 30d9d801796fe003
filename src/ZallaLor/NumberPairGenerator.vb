Imports System.Collections.ObjectModel

Namespace ZallaLor
''' <summary>
''' Builds operand pairs (Number1, Number2) for the bingo operations. Set the range and limit
''' properties before calling Addition, Subtraction or MultiplicationDivision.
''' </summary>
Public Class NumberPairGenerator
    Private _intIndex As Integer
    Private ReadOnly _objNumbers As New Collection(Of Number)

    Private _intValuesRequested As Integer
    Private _intFirstValueLowRange As Integer
    Private _intFirstValueHighRange As Integer
    Private _intSecondValueLowRange As Integer
    Private _intSecondValueHighRange As Integer

    'for bingo addition
    Private _blnLimitSums As Boolean
    Private _intSumLimit As Integer

    'for bingo subtraction
    Private _blnLimitDifferences As Boolean
    Private _intDifferenceLimit As Integer

    'for bingo subtraction basic facts only
    Private _blnSubtractionBasicFacts As Boolean

    'for bingo multiplication - basic facts to 9 multiplied by 10/100
    Private _blnLimitSecondNumber As Boolean

    Public Property Index() As Integer
        Get
            Return _intIndex
        End Get
        Set(ByVal Value As Integer)
            _intIndex = Value
        End Set
    End Property

    Public Property ValuesRequested() As Integer
        Get
            Return _intValuesRequested
        End Get
        Set(ByVal Value As Integer)
            _intValuesRequested = Value
        End Set
    End Property

    Public Property FirstValueLowRange() As Integer
        Get
            Return _intFirstValueLowRange
        End Get
        Set(ByVal Value As Integer)
            _intFirstValueLowRange = Value
        End Set
    End Property

    Public Property FirstValueHighRange() As Integer
        Get
            Return _intFirstValueHighRange
        End Get
        Set(ByVal Value As Integer)
            _intFirstValueHighRange = Value
        End Set
    End Property

    Public Property SecondValueLowRange() As Integer
        Get
            Return _intSecondValueLowRange
        End Get
        Set(ByVal Value As Integer)
            _intSecondValueLowRange = Value
        End Set
    End Property

    Public Property SecondValueHighRange() As Integer
        Get
            Return _intSecondValueHighRange
        End Get
        Set(ByVal Value As Integer)
            _intSecondValueHighRange = Value
        End Set
    End Property

    Public Property SumLimit() As Integer
        Get
            Return _intSumLimit
        End Get
        Set(ByVal Value As Integer)
            _intSumLimit = Value
        End Set
    End Property

    Public Property LimitSums() As Boolean
        Get
            Return _blnLimitSums
        End Get
        Set(ByVal Value As Boolean)
            _blnLimitSums = Value
        End Set
    End Property

    Public Property LimitDifferences() As Boolean
        Get
            Return _blnLimitDifferences
        End Get
        Set(ByVal Value As Boolean)
            _blnLimitDifferences = Value
        End Set
    End Property

    Public Property DifferenceLimit() As Integer
        Get
            Return _intDifferenceLimit
        End Get
        Set(ByVal Value As Integer)
            _intDifferenceLimit = Value
        End Set
    End Property

    Public Property SubtractionBasicFacts() As Boolean
        Get
            Return _blnSubtractionBasicFacts
        End Get
        Set(ByVal Value As Boolean)
            _blnSubtractionBasicFacts = Value
        End Set
    End Property

    Public Property LimitSecondNumber() As Boolean
        Get
            Return _blnLimitSecondNumber
        End Get
        Set(ByVal Value As Boolean)
            _blnLimitSecondNumber = Value
        End Set
    End Property

    Public ReadOnly Property Numbers() As Collection(Of Number)
        Get
            Return _objNumbers
        End Get
    End Property

    ''' <summary>
    ''' A ValuesRequested of zero returns before Numbers is cleared. Otherwise each pass adds one
    ''' pair, so Numbers always ends with ValuesRequested entries.
    ''' </summary>
    Public Sub Addition()
        If ValuesRequested = 0 Then Exit Sub

        Dim negative As Boolean
        Dim a, c, j As Integer
        Dim ok As Boolean
        Dim low1, low2, high1, high2 As String
        Dim leftPadZeros1, rightPadZeros1 As Integer
        Dim leftPadZeros2, rightPadZeros2 As Integer
        Dim r1, r2 As Integer
        Dim tempNumber As Long

        low1 = CStr(FirstValueLowRange)
        low2 = CStr(SecondValueLowRange)
        high1 = CStr(FirstValueHighRange)
        high2 = CStr(SecondValueHighRange)
        '               Set it to run properly when negative numbers
        '               are involved. Check to see if lower limit is
        '               negative number.
        If low1.Substring(0, 1) = "-" Then negative = True

        ' Only FirstValueLowRange sets the negative flag, and that flag drives the draw for both
        ' operands.
        Randomize()
        Numbers.Clear()

        For a = 1 To ValuesRequested
            ' Get digit placeholders for numbers requested.
            '   First get integer from string not counting
            '   negative sign.
            r1 = low1.Length
            If negative Then r1 -= 1

            ' When we get the number of digits in the low limit
            '   then we are ready to work on the high limit.
            '   We use this to scale to the random value requested.
            leftPadZeros1 = high1.Length
            ' Example: low 1 and high 100 give 3 - 1 = 2, so r1 below will be 1 or 2.
            rightPadZeros1 = leftPadZeros1 - r1

            r2 = low2.Length
            If negative Then r2 -= 1
            leftPadZeros2 = high2.Length
            rightPadZeros2 = leftPadZeros2 - r2

            ' Set up to create new random number.
            '   Set it to run properly when negative numbers
            '   are involved.
            Dim n As New Number
            For c = 1 To 30
                ' Start looking for random numbers.
                '   We get the random number.
                If negative Then
                    ' Inclusive uniform draw from FirstValueLowRange to FirstValueHighRange.
                    n.Number1 = CLng(Int((FirstValueHighRange - FirstValueLowRange + 1) * Rnd()) + FirstValueLowRange)
                Else
                    ' This overwrites r1 with the scale exponent. The next pair recomputes it from
                    ' low1 before using it as a digit count again.
                    r1 = CInt(Int(rightPadZeros1 * Rnd()) + 1)
                    ' With low 1 and high 100, r1 = 2 bounds the draw near 1..10 and r1 = 1 bounds
                    ' it near 1..100. The division is floating point and Int is applied after
                    ' adding the low limit.
                    tempNumber = CLng(Int((FirstValueHighRange / 10 ^ (r1 - 1) - FirstValueLowRange + 1) * Rnd() + FirstValueLowRange))
                    n.Number1 = tempNumber
                End If

                If negative Then
                    n.Number2 = CLng(Int((SecondValueHighRange - SecondValueLowRange + 1) * Rnd()) + SecondValueLowRange)
                Else
                    r2 = CInt(Int(rightPadZeros2 * Rnd()) + 1)
                    tempNumber = CLng(Int((SecondValueHighRange / 10 ^ (r2 - 1) - SecondValueLowRange + 1) * Rnd() + SecondValueLowRange))
                    n.Number2 = tempNumber
                End If

                ' The sum limit is checked after both operands are drawn. Number1 is redrawn only
                ' when even the smallest Number2 would push the sum over the limit.
                If LimitSums Then
                    'we need to limit the addition sums in some situations
                    If n.Number1 + n.Number2 > SumLimit Then
                        'if number1 is greater than the limit, get a new number 1
                        If n.Number1 + SecondValueLowRange > SumLimit Then
                            ' Redraws Number1 starting at FirstValueLowRange and staying below
                            ' SumLimit - SecondValueLowRange. For example, SumLimit 20 with both
                            ' lows 1 gives Number1 in 1..18.
                            n.Number1 = CLng(Int((SumLimit - FirstValueLowRange - SecondValueLowRange) * Rnd() + FirstValueLowRange))
                        End If
                        'now limit number2
                        If n.Number1 + n.Number2 > SumLimit Then
                            ' Redraws Number2 so the sum ends below SumLimit. With SumLimit 10,
                            ' Number1 7 and low 1, Number2 is 1 or 2, so the sum is at most 9.
                            n.Number2 = CLng(Int((SumLimit - n.Number1 - SecondValueLowRange) * Rnd() + SecondValueLowRange))
                        End If
                    End If
                End If

                '   We need to reset this flag
                ok = False

                '   See if the new value is in our collection.
                '   We need to test it on all objects.
                For j = 0 To Numbers.Count - 1
                    ' A pair counts as a duplicate only when both operands match, so 3+4 and 4+3
                    ' are different pairs.
                    If CBool(n.Number1 = Numbers(j).Number1 And n.Number2 = Numbers(j).Number2) Then
                        ' Found a match. We need to recycle.
                        ok = True
                        Exit For
                    End If
                Next j

                ' See if we need to recycle to look for
                ' another number. If not, then add it to the collection.
                ' Only try 30 times to get a unique value.
                If Not ok Or c = 30 Then
                    ' On the 30th try the pair is kept even if it is a duplicate, which holds the
                    ' count at ValuesRequested.
                    Numbers.Add(n)
                    Exit For
                End If
            Next c
        Next a
    End Sub

    ''' <summary>
    ''' Number1 is the first operand of the subtraction. Number2 is adjusted in a fixed order: first
    ''' kept below Number1, then the difference limit, then basic facts. Each later step may
    ''' overwrite Number2 again.
    ''' </summary>
    Public Sub Subtraction()
        If ValuesRequested = 0 Then Exit Sub

        Dim negative As Boolean
        Dim a, c, j, k As Integer
        Dim ok As Boolean
        Dim low1, low2, high1, high2 As String
        Dim leftPadZeros1, rightPadZeros1 As Integer
        Dim leftPadZeros2, rightPadZeros2 As Integer
        Dim r1, r2 As Integer
        Dim tempNumber As Long

        low1 = CStr(FirstValueLowRange)
        low2 = CStr(SecondValueLowRange)
        high1 = CStr(FirstValueHighRange)
        high2 = CStr(SecondValueHighRange)
        '               Set it to run properly when negative numbers
        '               are involved. Check to see if lower limit is
        '               negative number.
        If low1.Substring(0, 1) = "-" Then negative = True

        Randomize()
        Numbers.Clear()

        For a = 1 To ValuesRequested
            ' Get digit placeholders for numbers requested.
            '   First get integer from string not counting
            '   negative sign.
            r1 = low1.Length
            If negative Then r1 -= 1

            ' When we get the number of digits in the low limit
            '   then we are ready to work on the high limit.
            '   We use this to scale to the random value requested.
            leftPadZeros1 = high1.Length
            rightPadZeros1 = leftPadZeros1 - r1

            r2 = low2.Length
            If negative Then r2 -= 1
            leftPadZeros2 = high2.Length
            rightPadZeros2 = leftPadZeros2 - r2

            ' Set up to create new random number.
            '   Set it to run properly when negative numbers
            '   are involved.
            Dim n As New Number
            For c = 1 To 30
                ' Start looking for random numbers.
                '   We get the random number.
                If negative Then
                    n.Number1 = CLng(Int((FirstValueHighRange - FirstValueLowRange + 1) * Rnd()) + FirstValueLowRange)
                Else
                    r1 = CInt(Int(rightPadZeros1 * Rnd()) + 1)
                    tempNumber = CLng(Int((FirstValueHighRange / 10 ^ (r1 - 1) - FirstValueLowRange + 1) * Rnd() + FirstValueLowRange))
                    n.Number1 = tempNumber
                End If

                If negative Then
                    n.Number2 = CLng(Int((SecondValueHighRange - SecondValueLowRange + 1) * Rnd()) + SecondValueLowRange)
                Else
                    r2 = CInt(Int(rightPadZeros2 * Rnd()) + 1)
                    tempNumber = CLng(Int((SecondValueHighRange / 10 ^ (r2 - 1) - SecondValueLowRange + 1) * Rnd() + SecondValueLowRange))
                    n.Number2 = tempNumber
                End If

                ' Number2 is redrawn from FirstValueLowRange up to Number1 - 1. For example,
                ' Number1 8 with low 2 gives 2..7. If Number1 equals FirstValueLowRange the range
                ' is empty and Number2 becomes Number1, so the difference is 0.
                If CLng(n.Number2) >= CLng(n.Number1) Then
                    ' At this point Number1 is larger than Number2 unless
                    '   they both were equal. If they were equal then find
                    '   a number less than number1 using the lower limit.
                    n.Number2 = CLng(Int((n.Number1 - FirstValueLowRange) * Rnd()) + FirstValueLowRange)
                End If

                If LimitDifferences Then
                    ' The new Number2 is Number1 minus 1..DifferenceLimit, so the difference is
                    ' never 0 here. For example, limit 5 and Number1 12 give Number2 7..11.
                    If CLng(n.Number1 - n.Number2) > DifferenceLimit Then
                        'we need to limit the difference from the subtraction equation
                        '    (0 can't be the difference factored again - we need >= 1)
                        n.Number2 = CLng(n.Number1 - (Int(DifferenceLimit * Rnd()) + 1))
                    End If
                End If

                If SubtractionBasicFacts Then
                    ' With k = Number1 - 9, Number2 is drawn from k to 9. For example, Number1 12
                    ' gives k = 3, Number2 3..9 and a difference of 3..9.
                    If n.Number1 - n.Number2 > 9 Then
                        'for basic facts subtraction, the difference is limited to 9
                        k = CInt(n.Number1 - 9)
                        n.Number2 = CLng(Int((10 - k) * Rnd()) + k)
                    End If
                End If

                '   We need to reset this flag
                ok = False

                '   See if the new value is in our collection.
                '   We need to test it on all objects.
                For j = 0 To Numbers.Count - 1
                    If CBool(n.Number1 = Numbers(j).Number1 And n.Number2 = Numbers(j).Number2) Then
                        ' Found a match. We need to recycle.
                        ok = True
                        Exit For
                    End If
                Next j

                ' See if we need to recycle to look for
                ' another number. If not, then add it to the collection.
                ' Only try 30 times to get a unique value.
                If Not ok Or c = 30 Then
                    Numbers.Add(n)
                    Exit For
                End If
            Next c
        Next a
    End Sub

    ''' <summary>
    ''' Same draws and duplicate handling as Addition, with no sum or difference limits applied to
    ''' the pair.
    ''' </summary>
    Public Sub MultiplicationDivision()
        If ValuesRequested = 0 Then Exit Sub

        Dim negative As Boolean
        Dim a, c, j As Integer
        Dim ok As Boolean
        Dim low1, low2, high1, high2 As String
        Dim leftPadZeros1, rightPadZeros1 As Integer
        Dim leftPadZeros2, rightPadZeros2 As Integer
        Dim r1, r2 As Integer
        Dim tempNumber As Long

        low1 = CStr(FirstValueLowRange)
        low2 = CStr(SecondValueLowRange)
        high1 = CStr(FirstValueHighRange)
        high2 = CStr(SecondValueHighRange)
        '               Set it to run properly when negative numbers
        '               are involved. Check to see if lower limit is
        '               negative number.
        If low1.Substring(0, 1) = "-" Then negative = True

        Randomize()
        Numbers.Clear()

        For a = 1 To ValuesRequested
            ' Get digit placeholders for numbers requested.
            '   First get integer from string not counting
            '   negative sign.
            r1 = low1.Length
            If negative Then r1 -= 1

            ' When we get the number of digits in the low limit
            '   then we are ready to work on the high limit.
            '   We use this to scale to the random value requested.
            leftPadZeros1 = high1.Length
            rightPadZeros1 = leftPadZeros1 - r1

            r2 = low2.Length
            If negative Then r2 -= 1
            leftPadZeros2 = high2.Length
            rightPadZeros2 = leftPadZeros2 - r2

            ' Set up to create new random number.
            '   Set it to run properly when negative numbers
            '   are involved.
            Dim n As New Number
            For c = 1 To 30
                ' Start looking for random numbers.
                '   We get the random number.
                If negative Then
                    n.Number1 = CLng(Int((FirstValueHighRange - FirstValueLowRange + 1) * Rnd()) + FirstValueLowRange)
                Else
                    r1 = CInt(Int(rightPadZeros1 * Rnd()) + 1)
                    tempNumber = CLng(Int((FirstValueHighRange / 10 ^ (r1 - 1) - FirstValueLowRange + 1) * Rnd() + FirstValueLowRange))
                    n.Number1 = tempNumber
                End If

                If negative Then
                    n.Number2 = CLng(Int((SecondValueHighRange - SecondValueLowRange + 1) * Rnd()) + SecondValueLowRange)
                Else
                    r2 = CInt(Int(rightPadZeros2 * Rnd()) + 1)
                    tempNumber = CLng(Int((SecondValueHighRange / 10 ^ (r2 - 1) - SecondValueLowRange + 1) * Rnd() + SecondValueLowRange))
                    n.Number2 = tempNumber
                End If

                '   We need to reset this flag
                ok = False

                '   See if the new value is in our collection.
                '   We need to test it on all objects.
                For j = 0 To Numbers.Count - 1
                    If CBool(n.Number1 = Numbers(j).Number1 And n.Number2 = Numbers(j).Number2) Then
                        ' Found a match. We need to recycle.
                        ok = True
                        Exit For
                    End If
                Next j

                ' See if we need to recycle to look for
                ' another number. If not, then add it to the collection.
                ' Only try 30 times to get a unique value.
                If Not ok Or c = 30 Then
                    Numbers.Add(n)
                    Exit For
                End If
            Next c
        Next a
    End Sub

End Class
End Namespace
