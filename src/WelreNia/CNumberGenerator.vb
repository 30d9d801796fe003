' Produces a list of random single values between two bounds, stored as Number1 of CNumber objects
' in the Numbers collection. GetNumbers clears Numbers, then adds one value per requested number.
' Each value is redrawn up to 40 times to avoid one already in the list, and the 40th draw is kept
' regardless. A negative low bound gets a plain draw. Otherwise the upper bound is divided by a
' random power of ten, so small values come up more often.
Option Explicit On 

Namespace WelreNia
Public Class CNumberGenerator
    Private _strModuleName As String = "CNumberGenerator"

    Private _intIndex As Integer
    Public Property Index() As Integer
        Get
            Index = _intIndex
        End Get
        Set(ByVal Value As Integer)
            _intIndex = Value
        End Set
    End Property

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
    ''' A count of 0 returns before Numbers is cleared, so the previous values stay; a negative
    ''' count clears Numbers and adds nothing.
    ''' </summary>
    Public Sub GetNumbers(ByVal intNumberOfNumbers As Integer, ByVal lngLowRange As Long, ByVal lngHighRange As Long)
        Dim blnNegativeNumbers As Boolean
        Dim blnSame As Boolean
        Dim intCount As Integer
        Dim intRangeLoop As Integer
        Dim intNumberLoop As Integer
        Dim intLowLength As Integer
        Dim intHighLength As Integer
        Dim intRangeLength As Integer
        Dim intRandomDigit As Integer
        Dim strLowRange As String
        Dim strHighRange As String
        Dim objNumber As CNumber
        Try
            If intNumberOfNumbers = 0 Then Exit Sub

            ' Turn numbers into strings.
            strLowRange = lngLowRange
            strHighRange = lngHighRange

            ' Find out if we have negative numbers.
            If strLowRange.Substring(0, 1) = "-" Then blnNegativeNumbers = True

            ' Seed the function with the date and time.
            Randomize()

            ' Clear the NumberCollection.
            Numbers.Clear()

            ' Loop to find specified number of numbers.
            For intCount = 1 To intNumberOfNumbers
                intLowLength = strLowRange.Length
                If blnNegativeNumbers = True Then intLowLength = intLowLength - 1
                intHighLength = strHighRange.Length
                ' This is the digit-count difference: low 1 and high 100 give 3 - 1 = 2. With
                ' equal digit counts it is 0, and the scaling digit below is then always 1.
                intRangeLength = intHighLength - intLowLength
                ' Instantiate a new number.
                objNumber = New CNumber
                For intNumberLoop = 1 To 40
                    ' Find a random not already chosen number.
                    If blnNegativeNumbers = True Then
                        ' Rnd() is below 1, so this gives lngLowRange up to lngHighRange - 1; for
                        ' example, -5 and 5 give -5..4.
                        objNumber.Number1 = Int((lngHighRange - lngLowRange) * Rnd()) + lngLowRange
                    Else
                        intRandomDigit = Int(intRangeLength * Rnd()) + 1
                        ' With 1 and 100, digit 1 draws from 1..99 and digit 2 from 1..9, each
                        ' about half the time.
                        objNumber.Number1 = Int((lngHighRange / 10 ^ (intRandomDigit - 1) - lngLowRange) * Rnd()) + lngLowRange
                    End If
                    blnSame = False
                    For intRangeLoop = 0 To Numbers.Count - 1
                        If objNumber.Number1 = Numbers(intRangeLoop).Number1 Then
                            blnSame = True
                            Exit For
                        End If
                    Next
                    ' Because a repeat is accepted on the 40th draw, every pass of the outer loop
                    ' adds one entry and the loop cannot run without end.
                    If blnSame = False Or intNumberLoop = 40 Then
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
