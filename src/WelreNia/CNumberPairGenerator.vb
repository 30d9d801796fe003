' Generates lists of random operand pairs for addition, subtraction and multiplication or
' division, each stored as Number1 and Number2 of a CNumber in Numbers. Callers set the two value
' ranges, ValuesRequested and the limit flags, then call Addition, Subtraction or
' MultiplicationDivision. Each of these clears Numbers and adds one pair per requested value. All
' three draw the same way: a negative low bound gives a plain inclusive draw, otherwise the high
' bound is scaled down by a random power of ten. A pair is redrawn up to 30 times to avoid an
' earlier pair, and the 30th draw is kept regardless.
Option Explicit On 

Namespace WelreNia
Public Class CNumberPairGenerator
    Private _strModuleName As String = "CNumberPairGenerator"

    Private _intIndex As Integer
    Public Property Index() As Integer
        Get
            Index = _intIndex
        End Get
        Set(ByVal Value As Integer)
            _intIndex = Value
        End Set
    End Property

    ''' <summary>
    ''' This is the number of pairs each method adds. At 0 the methods return before clearing
    ''' Numbers, so the previous pairs stay.
    ''' </summary>
    Private _intValuesRequested As Integer
    Public Property ValuesRequested() As Integer
        Get
            ValuesRequested = _intValuesRequested
        End Get
        Set(ByVal Value As Integer)
            _intValuesRequested = Value
        End Set
    End Property

    ''' <summary>
    ''' A leading minus sign in this value's text selects the plain inclusive draw for Number1.
    ''' Otherwise the digit counts of this bound and the high bound decide how many power-of-ten
    ''' scalings are possible.
    ''' </summary>
    Private _intFirstValueLowRange As Integer
    Public Property FirstValueLowRange() As Integer
        Get
            FirstValueLowRange = _intFirstValueLowRange
        End Get
        Set(ByVal Value As Integer)
            _intFirstValueLowRange = Value
        End Set
    End Property

    ''' <summary>
    ''' In the scaled draw this is divided by 1, 10, 100 and so on; with low 1 and high 100 the
    ''' effective top is 100 or 10.
    ''' </summary>
    Private _intFirstValueHighRange As Integer
    Public Property FirstValueHighRange() As Integer
        Get
            FirstValueHighRange = _intFirstValueHighRange
        End Get
        Set(ByVal Value As Integer)
            _intFirstValueHighRange = Value
        End Set
    End Property

    ''' <summary>
    ''' This plays the same role for Number2. Addition also uses it as the smallest Number2 when
    ''' shrinking a pair to fit SumLimit.
    ''' </summary>
    Private _intSecondValueLowRange As Integer
    Public Property SecondValueLowRange() As Integer
        Get
            SecondValueLowRange = _intSecondValueLowRange
        End Get
        Set(ByVal Value As Integer)
            _intSecondValueLowRange = Value
        End Set
    End Property

    Private _intSecondValueHighRange As Integer
    Public Property SecondValueHighRange() As Integer
        Get
            SecondValueHighRange = _intSecondValueHighRange
        End Get
        Set(ByVal Value As Integer)
            _intSecondValueHighRange = Value
        End Set
    End Property

    ''' <summary>
    ''' Read only by Addition, and only when LimitSums is True.
    ''' </summary>
    Private _intSumLimit As Integer
    Public Property SumLimit() As Integer
        Get
            SumLimit = _intSumLimit
        End Get
        Set(ByVal Value As Integer)
            _intSumLimit = Value
        End Set
    End Property

    Private _blnLimitSums As Boolean
    Public Property LimitSums() As Boolean
        Get
            LimitSums = _blnLimitSums
        End Get
        Set(ByVal Value As Boolean)
            _blnLimitSums = Value
        End Set
    End Property

    Private _blnLimitDifferences As Boolean
    Public Property LimitDifferences() As Boolean
        Get
            LimitDifferences = _blnLimitDifferences
        End Get
        Set(ByVal Value As Boolean)
            _blnLimitDifferences = Value
        End Set
    End Property

    ''' <summary>
    ''' Read only by Subtraction when LimitDifferences is True; a corrected pair then has a
    ''' difference from 1 to this value.
    ''' </summary>
    Private _intDifferenceLimit As Integer
    Public Property DifferenceLimit() As Integer
        Get
            DifferenceLimit = _intDifferenceLimit
        End Get
        Set(ByVal Value As Integer)
            _intDifferenceLimit = Value
        End Set
    End Property

    ''' <summary>
    ''' When True, Subtraction redraws Number2 for any pair whose difference is above 9.
    ''' </summary>
    Private _blnSubtractionBasicFacts As Boolean
    Public Property SubtractionBasicFacts() As Boolean
        Get
            SubtractionBasicFacts = _blnSubtractionBasicFacts
        End Get
        Set(ByVal Value As Boolean)
            _blnSubtractionBasicFacts = Value
        End Set
    End Property

    Private _blnLimitSecondNumber As Boolean
    Public Property LimitSecondNumber() As Boolean
        Get
            LimitSecondNumber = _blnLimitSecondNumber
        End Get
        Set(ByVal Value As Boolean)
            _blnLimitSecondNumber = Value
        End Set
    End Property


    ''' <summary>
    ''' All three methods use this as their output list. Each call clears and refills whatever
    ''' collection this property holds at that moment, so a collection a caller assigned here is
    ''' emptied too.
    ''' </summary>
    Private _objNumbers As CNumberCollection = New CNumberCollection
    Public Property Numbers() As CNumberCollection
        Get
            Numbers = _objNumbers
        End Get
        Set(ByVal Value As CNumberCollection)
            _objNumbers = Value
        End Set
    End Property

    ''' <summary>
    ''' Fills Numbers with ValuesRequested pairs from the first and second ranges. When LimitSums is
    ''' True, it shrinks any pair whose sum exceeds SumLimit.
    ''' </summary>
    Public Sub Addition()
        Dim blnNegativeNumberRange As Boolean
        Dim blnNegativeNumberRangeArithmetic As Boolean
        Dim blnSame As Boolean
        Dim intCount As Integer
        Dim intRangeLoop As Integer
        Dim intNumberLoop As Integer
        Dim intFirstValueLowLength As Integer
        Dim intFirstValueHighLength As Integer
        Dim intFirstValueRangeLength As Integer
        Dim intSecondValueLowLength As Integer
        Dim intSecondValueHighLength As Integer
        Dim intSecondValueRangeLength As Integer
        Dim lngRandomDigit As Long
        Dim strFirstValueLowRange As String
        Dim strSecondValueLowRange As String
        Dim strFirstValueHighRange As String
        Dim strSecondValueHighRange As String
        Dim objNumber As CNumber
        Try
            ' Only zero exits early; a negative count clears Numbers and then the loop below runs
            ' no times.
            If ValuesRequested = 0 Then Exit Sub

            ' Turn numbers into strings.
            strFirstValueLowRange = FirstValueLowRange
            strSecondValueLowRange = SecondValueLowRange
            strFirstValueHighRange = FirstValueHighRange
            strSecondValueHighRange = SecondValueHighRange

            ' Find out if we have negative numbers.
            If strFirstValueLowRange.Substring(0, 1) = "-" Then blnNegativeNumberRange = True
            ' Only the low bounds are tested, so a range uses the inclusive draw exactly when its
            ' low end is below zero.
            If strSecondValueLowRange.Substring(0, 1) = "-" Then blnNegativeNumberRangeArithmetic = True

            ' Seed the function with the date and time.
            Randomize()

            ' Clear the NumberCollection.
            Numbers.Clear()

            ' Loop to find specified number of numbers.
            For intCount = 1 To ValuesRequested
                ' These are the digit counts of each bound, ignoring a negative low bound's minus
                ' sign; low 1 and high 100 give a range length of 3 - 1 = 2. The values are the
                ' same on every pass.
                intFirstValueLowLength = strFirstValueLowRange.Length
                If blnNegativeNumberRange = True Then intFirstValueLowLength = intFirstValueLowLength - 1
                intFirstValueHighLength = strFirstValueHighRange.Length
                intFirstValueRangeLength = intFirstValueHighLength - intFirstValueLowLength
                intSecondValueLowLength = strSecondValueLowRange.Length
                If blnNegativeNumberRangeArithmetic = True Then intSecondValueLowLength = intSecondValueLowLength - 1
                intSecondValueHighLength = strSecondValueHighRange.Length
                intSecondValueRangeLength = intSecondValueHighLength - intSecondValueLowLength
                ' Instantiate a new number.
                objNumber = New CNumber
                ' The CNumber above is reused by every draw and added once, so each outer pass
                ' adds exactly one pair.
                For intNumberLoop = 1 To 30
                    ' Find a random not already chosen number.
                    If blnNegativeNumberRange = True Then
                        ' Rnd() is below 1, so Int((High - Low + 1) * Rnd()) + Low lies in
                        ' Low..High inclusive; -10 and 10 give 21 values.
                        objNumber.Number1 = Int((FirstValueHighRange - FirstValueLowRange + 1) * Rnd()) + FirstValueLowRange
                    Else
                        ' Picks a scaling digit d from 1 to the range length. A length of 0 (for
                        ' example 10 to 99) still gives Int(0) + 1 = 1, so the full range is used.
                        lngRandomDigit = Int(intFirstValueRangeLength * Rnd()) + 1
                        ' The high bound is divided by 10^(d-1) before the inclusive draw. With 1
                        ' and 100, d = 1 draws from 1..100 and d = 2 from 1..10, each about half
                        ' the time.
                        objNumber.Number1 = Int((FirstValueHighRange / 10 ^ (lngRandomDigit - 1) - FirstValueLowRange + 1) * Rnd() + FirstValueLowRange)
                    End If
                    If blnNegativeNumberRangeArithmetic = True Then
                        ' Number2 uses the same rules on the second range, with its own
                        ' independently drawn scaling digit.
                        objNumber.Number2 = Int((SecondValueHighRange - SecondValueLowRange + 1) * Rnd()) + SecondValueLowRange
                    Else
                        lngRandomDigit = Int(intSecondValueRangeLength * Rnd()) + 1
                        objNumber.Number2 = Int((SecondValueHighRange / 10 ^ (lngRandomDigit - 1) - SecondValueLowRange + 1) * Rnd() + SecondValueLowRange)
                    End If
                    ' Only sums above SumLimit are changed. Number1 is redrawn first if even the
                    ' smallest Number2 would exceed the limit, then Number2 is redrawn if the sum
                    ' is still over.
                    If LimitSums = True Then
                        If objNumber.Number1 + objNumber.Number2 > SumLimit Then
                            If objNumber.Number1 + SecondValueLowRange > SumLimit Then
                                ' Number1 becomes FirstValueLowRange plus Int((SumLimit - both
                                ' lows) * Rnd()). With both lows 0 and limit 10, a Number1 of 12
                                ' is replaced by 0..9.
                                objNumber.Number1 = Int(((SumLimit - FirstValueLowRange - SecondValueLowRange)) * Rnd() + FirstValueLowRange)
                            End If
                            If objNumber.Number1 + objNumber.Number2 > SumLimit Then
                                ' Number2 is drawn from SecondValueLowRange up to SumLimit -
                                ' Number1 - 1. With lows 0, limit 10, Number1 8 and Number2 7, the
                                ' sum of 15 becomes 8 or 9. Pairs that were never over can still
                                ' sum to SumLimit exactly.
                                objNumber.Number2 = Int((SumLimit - objNumber.Number1 - SecondValueLowRange) * Rnd() + SecondValueLowRange)
                            End If
                        End If
                    End If
                    blnSame = False
                    ' This is a linear scan of the pairs kept so far. A pair is a repeat only if
                    ' both numbers match, so 3 and 4 differs from 4 and 3.
                    For intRangeLoop = 0 To Numbers.Count - 1
                        If objNumber.Number1 = Numbers(intRangeLoop).Number1 And objNumber.Number2 = Numbers(intRangeLoop).Number2 Then
                            blnSame = True
                            Exit For
                        End If
                    Next
                    ' Accepting a repeat on the 30th draw means small ranges may yield repeated
                    ' pairs, but the loop always ends with one pair added.
                    If blnSame = False Or intNumberLoop = 30 Then
                        ' Add the number to the NumberCollection.
                        Numbers.Add(objNumber)
                        Exit For
                    End If
                Next intNumberLoop
            Next intCount
        Catch ex As Exception
            HandleException(_strModuleName, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Draws pairs as Addition does, then forces Number2 below Number1 and applies the difference
    ''' and basic-facts limits, in that order, before the repeat check.
    ''' </summary>
    Public Sub Subtraction()
        Dim blnNegativeNumberRange As Boolean
        Dim blnNegativeNumberRangeArithmetic As Boolean
        Dim blnSame As Boolean
        Dim intCount As Integer
        Dim intRangeLoop As Integer
        Dim intNumberLoop As Integer
        Dim intFirstValueLowLength As Integer
        Dim intFirstValueHighLength As Integer
        Dim intFirstValueRangeLength As Integer
        Dim intSecondValueLowLength As Integer
        Dim intSecondValueHighLength As Integer
        Dim intSecondValueRangeLength As Integer
        Dim lngRandomDigit As Long
        Dim strFirstValueLowRange As String
        Dim strSecondValueLowRange As String
        Dim strFirstValueHighRange As String
        Dim strSecondValueHighRange As String
        Dim objNumber As CNumber
        Try
            ' As in Addition, a request for 0 pairs returns before Numbers is cleared.
            If ValuesRequested = 0 Then Exit Sub

            ' Turn numbers into strings.
            strFirstValueLowRange = FirstValueLowRange
            strSecondValueLowRange = SecondValueLowRange
            strFirstValueHighRange = FirstValueHighRange
            strSecondValueHighRange = SecondValueHighRange

            ' Find out if we have negative numbers.
            If strFirstValueLowRange.Substring(0, 1) = "-" Then blnNegativeNumberRange = True
            If strSecondValueLowRange.Substring(0, 1) = "-" Then blnNegativeNumberRangeArithmetic = True

            ' Seed the function with the date and time.
            Randomize()

            ' Clear the NumberCollection.
            Numbers.Clear()

            ' Loop to find specified number of numbers.
            For intCount = 1 To ValuesRequested
                intFirstValueLowLength = strFirstValueLowRange.Length
                If blnNegativeNumberRange = True Then intFirstValueLowLength = intFirstValueLowLength - 1
                intFirstValueHighLength = strFirstValueHighRange.Length
                intFirstValueRangeLength = intFirstValueHighLength - intFirstValueLowLength
                intSecondValueLowLength = strSecondValueLowRange.Length
                If blnNegativeNumberRangeArithmetic = True Then intSecondValueLowLength = intSecondValueLowLength - 1
                intSecondValueHighLength = strSecondValueHighRange.Length
                intSecondValueRangeLength = intSecondValueHighLength - intSecondValueLowLength
                ' Instantiate a new number.
                objNumber = New CNumber
                For intNumberLoop = 1 To 30
                    ' Find a random not already chosen number.
                    If blnNegativeNumberRange = True Then
                        ' Number1 and Number2 are drawn exactly as in Addition.
                        objNumber.Number1 = Int((FirstValueHighRange - FirstValueLowRange + 1) * Rnd()) + FirstValueLowRange
                    Else
                        lngRandomDigit = Int(intFirstValueRangeLength * Rnd()) + 1
                        objNumber.Number1 = Int((FirstValueHighRange / 10 ^ (lngRandomDigit - 1) - FirstValueLowRange + 1) * Rnd() + FirstValueLowRange)
                    End If
                    If blnNegativeNumberRangeArithmetic = True Then
                        objNumber.Number2 = Int((SecondValueHighRange - SecondValueLowRange + 1) * Rnd()) + SecondValueLowRange
                    Else
                        lngRandomDigit = Int(intSecondValueRangeLength * Rnd()) + 1
                        objNumber.Number2 = Int((SecondValueHighRange / 10 ^ (lngRandomDigit - 1) - SecondValueLowRange + 1) * Rnd() + SecondValueLowRange)
                    End If

                    ' Make sure the order is not backwards.
                    If objNumber.Number2 >= objNumber.Number1 Then
                        ' Number2 is redrawn from FirstValueLowRange, the first range's low bound,
                        ' up to Number1 - 1; with low 1, Number1 6 and Number2 8 it becomes 1..5.
                        ' If Number1 equals FirstValueLowRange the draw is Int(0), so Number2 ends
                        ' equal to Number1.
                        objNumber.Number2 = Int((objNumber.Number1 - FirstValueLowRange) * Rnd()) + FirstValueLowRange
                    End If

                    If LimitDifferences = True Then
                        ' Worked case: Number1 50, Number2 3 and limit 10 give a difference of 47,
                        ' so Number2 becomes 50 minus 1..10, that is 40..49. The new Number2 comes
                        ' from Number1 and the limit alone, not from the second range.
                        If objNumber.Number1 - objNumber.Number2 > DifferenceLimit Then
                            ' 2 cases. 1 - if after choosing the - sign (objNumber.Number1 - objNumber.Number2) > intDifferenceLimit we need to set objNumber.Number2 such that objNumber.Number1 - objNumber.Number2 <= intDifferenceLimit, but >= 1.
                            '2 - if after choosing the - sign (objNumber.Number1 - objNumber.Number2) <= intDifferenceLimit we are good.
                            objNumber.Number2 = objNumber.Number1 - (Int(DifferenceLimit * Rnd()) + 1)
                        End If
                    End If

                    ' This runs after the difference limit, so when both flags are set its
                    ' adjustment is the one that stands.
                    If SubtractionBasicFacts = True Then
                        If objNumber.Number1 - objNumber.Number2 > 9 Then
                            Dim intModifier As Integer
                            ' Number2 is drawn from Number1 - 9 up to 9. With Number1 15 and
                            ' Number2 2 (difference 13) the modifier is 6, Number2 becomes 6..9,
                            ' and the difference becomes 6..9.
                            intModifier = objNumber.Number1 - 9
                            objNumber.Number2 = Int((10 - intModifier) * Rnd()) + intModifier
                        End If
                    End If

                    ' The repeat check and 30-draw cutoff work as in Addition, applied to the pair
                    ' after all adjustments.
                    blnSame = False
                    For intRangeLoop = 0 To Numbers.Count - 1
                        If objNumber.Number1 = Numbers(intRangeLoop).Number1 And objNumber.Number2 = Numbers(intRangeLoop).Number2 Then
                            blnSame = True
                            Exit For
                        End If
                    Next
                    If blnSame = False Or intNumberLoop = 30 Then
                        ' Add the number to the NumberCollection.
                        Numbers.Add(objNumber)
                        Exit For
                    End If
                Next intNumberLoop
            Next intCount
        Catch ex As Exception
            HandleException(_strModuleName, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Draws pairs with the same range rules and repeat check as Addition. It reads none of the
    ''' limit or ordering properties, so Number2 may be larger than Number1.
    ''' </summary>
    Public Sub MultiplicationDivision()
        Dim blnNegativeNumberRange As Boolean
        Dim blnNegativeNumberRangeArithmetic As Boolean
        Dim blnSame As Boolean
        Dim intCount As Integer
        Dim intRangeLoop As Integer
        Dim intNumberLoop As Integer
        Dim intFirstValueLowLength As Integer
        Dim intFirstValueHighLength As Integer
        Dim intFirstValueRangeLength As Integer
        Dim intSecondValueLowLength As Integer
        Dim intSecondValueHighLength As Integer
        Dim intSecondValueRangeLength As Integer
        Dim lngRandomDigit As Long
        Dim strFirstValueLowRange As String
        Dim strSecondValueLowRange As String
        Dim strFirstValueHighRange As String
        Dim strSecondValueHighRange As String
        Dim objNumber As CNumber
        Try
            ' As in the other methods, a request for 0 pairs leaves Numbers unchanged.
            If ValuesRequested = 0 Then Exit Sub

            ' Turn numbers into strings.
            strFirstValueLowRange = FirstValueLowRange
            strSecondValueLowRange = SecondValueLowRange
            strFirstValueHighRange = FirstValueHighRange
            strSecondValueHighRange = SecondValueHighRange

            ' Find out if we have negative numbers.
            If strFirstValueLowRange.Substring(0, 1) = "-" Then blnNegativeNumberRange = True
            If strSecondValueLowRange.Substring(0, 1) = "-" Then blnNegativeNumberRangeArithmetic = True

            ' Seed the function with the date and time.
            Randomize()

            ' Clear the NumberCollection.
            Numbers.Clear()

            ' Loop to find specified number of numbers.
            For intCount = 1 To ValuesRequested
                intFirstValueLowLength = strFirstValueLowRange.Length
                If blnNegativeNumberRange = True Then intFirstValueLowLength = intFirstValueLowLength - 1
                intFirstValueHighLength = strFirstValueHighRange.Length
                intFirstValueRangeLength = intFirstValueHighLength - intFirstValueLowLength
                intSecondValueLowLength = strSecondValueLowRange.Length
                If blnNegativeNumberRangeArithmetic = True Then intSecondValueLowLength = intSecondValueLowLength - 1
                intSecondValueHighLength = strSecondValueHighRange.Length
                intSecondValueRangeLength = intSecondValueHighLength - intSecondValueLowLength
                ' Instantiate a new number.
                objNumber = New CNumber
                For intNumberLoop = 1 To 30
                    ' Find a random not already chosen number.
                    If blnNegativeNumberRange = True Then
                        objNumber.Number1 = Int((FirstValueHighRange - FirstValueLowRange + 1) * Rnd()) + FirstValueLowRange
                    Else
                        lngRandomDigit = Int(intFirstValueRangeLength * Rnd()) + 1
                        objNumber.Number1 = Int((FirstValueHighRange / 10 ^ (lngRandomDigit - 1) - FirstValueLowRange + 1) * Rnd() + FirstValueLowRange)
                    End If
                    If blnNegativeNumberRangeArithmetic = True Then
                        objNumber.Number2 = Int((SecondValueHighRange - SecondValueLowRange + 1) * Rnd()) + SecondValueLowRange
                    Else
                        lngRandomDigit = Int(intSecondValueRangeLength * Rnd()) + 1
                        objNumber.Number2 = Int((SecondValueHighRange / 10 ^ (lngRandomDigit - 1) - SecondValueLowRange + 1) * Rnd() + SecondValueLowRange)
                    End If
                    ' Pairs are kept exactly as drawn; only a repeat causes a redraw.
                    blnSame = False
                    For intRangeLoop = 0 To Numbers.Count - 1
                        If objNumber.Number1 = Numbers(intRangeLoop).Number1 And objNumber.Number2 = Numbers(intRangeLoop).Number2 Then
                            blnSame = True
                            Exit For
                        End If
                    Next
                    If blnSame = False Or intNumberLoop = 30 Then
                        ' Add the number to the NumberCollection.
                        Numbers.Add(objNumber)
                        Exit For
                    End If
                Next intNumberLoop
            Next intCount
        Catch ex As Exception
            HandleException(_strModuleName, ex)
        End Try
    End Sub
End Class
End Namespace
