' Produces number-recognition exercises: GenerateData reads low and high bounds from the parent's
' text boxes, asks CNumberGenerator for that many numbers, and fills the shared Operations table
' so each Answer is the number in digits and each Question is the same number in English words.
' NumToString handles values under 1000 directly and larger ones by splitting off trillions,
' billions, millions and thousands. Parent is typed Object and the file has no Option Strict, so
' its Controls and text boxes are reached by late binding at run time.
Imports System.Math

Namespace WelreNia
Public Class CNumberRecognitionOperations
    Private _strModuleName As String = "CNumberRecognitionOperations"
    Private _objNumberGenerator As New CNumberGenerator
    Private _objParent As Object

    Public Property Parent() As Object
        Get
            Return _objParent
        End Get
        Set(ByVal Value As Object)
            _objParent = Value
        End Set
    End Property


    Public Property NumberGenerator() As CNumberGenerator
        Get
            Return _objNumberGenerator
        End Get
        Set(ByVal Value As CNumberGenerator)
            _objNumberGenerator = Value
        End Set
    End Property


    Public Sub New(ByVal objParent As Object)
        MyBase.New()

        Parent = objParent
    End Sub


    'This method is called when the generate button on the
    'Program Control Panel is clicked.  
    Public Sub GenerateData(ByVal intNumberOfOperations As Integer)

        Dim lngLen As Integer
        Dim lngCtr As Integer
        Dim strNbr As String
        Dim strNum As String
        Dim lngLow As Integer
        Dim lngHigh As Integer

        'Randomly create the operations and answers
        Try
            lngLow = 0
            lngHigh = 0
            With Parent.Controls
                ' Blank bounds are replaced with 0 so the CInt calls below do not fail on empty
                ' text; non-numeric text still throws and ends in the Catch.
                If Trim(.txtLow.Text) = "" Then
                    .txtLow.Text = 0
                End If
                If Trim(.txtHigh.Text) = "" Then
                    .txtHigh.Text = 0
                End If
                lngLow = CInt(.txtLow.Text)
                lngHigh = CInt(.txtHigh.Text)
            End With
            NumberGenerator.GetNumbers(intNumberOfOperations, lngLow, lngHigh)

            ' Operations has indices 0 to 100, so a count above 101 raises an index error at entry
            ' 101, caught below, leaving the earlier entries filled.
            For lngCtr = 0 To intNumberOfOperations - 1
                With Operations(lngCtr)
                    ' N0 formats with the current culture's group separator and no decimals, e.g.
                    ' 1234 becomes 1,234 in en-US.
                    .Answer = NumberGenerator.Numbers(lngCtr).Number1.ToString("N0")
                    strNbr = CStr(NumberGenerator.Numbers(lngCtr).Number1)
                    strNum = NumToString(CDec(strNbr), " and")
                    ' Every word NumToString adds starts with a space, so the first character is
                    ' dropped.
                    strNum = strNum.Substring(1)
                    lngLen = strNum.Length
                    ' Round hundreds end with the conjunction, e.g. 100 gives "one hundred and";
                    ' the last four characters are cut.
                    If strNum.EndsWith(" and", StringComparison.Ordinal) Then
                        Operations(lngCtr).Question = strNum.Substring(0, lngLen - 4)
                    Else
                        Operations(lngCtr).Question = strNum
                    End If
                End With
            Next
        Catch excError As Exception
            MExceptionHandler.HandleException(_strModuleName, excError)
        End Try
    End Sub


    ''' <summary>
    ''' Builds words with a leading space on each one, e.g. 342 with " and" gives " three hundred
    ''' and forty-two": the hundreds digit recurses to " three", the tens pick " forty", and the
    ''' units recurse to " two", joined by a hyphen.
    ''' </summary>
    Private Function NumToString(ByVal nNumber As Decimal, Optional ByVal strConjunction As String = "") As String
        Dim nMagnitude As Decimal
        Dim nSubN As Double
        Dim bAdded As Boolean
        Dim bNegative As Boolean
        Dim bUnitsAdded As Boolean
        Dim strNumber As String = String.Empty
        Dim strTemp As String

        If nNumber < 0 Then bNegative = True
        ' The sign is recorded first, then Int drops any fraction and Abs makes the value
        ' positive.
        nNumber = Abs(Int(nNumber))

        If nNumber < 1000 Then
            If CLng(nNumber) \ 100 > 0 Then
                strNumber &= NumToString(CLng(nNumber) \ 100) & " hundred" & strConjunction
                bAdded = True
            End If

            ' Leaves only the last two digits, 0 to 99, for the tens and units steps.
            nNumber -= (CLng(nNumber) \ 100) * 100

            bUnitsAdded = False
            Select Case CLng(nNumber) \ 10
                Case 0
                    Select Case nNumber Mod 10
                        ' Zero is spoken only when no hundreds were written, so 300 ends at "three
                        ' hundred" plus the conjunction rather than a trailing zero.
                        Case 0 : If Not bAdded Then strNumber &= " zero"
                        Case 1 : strNumber &= " one"
                        Case 2 : strNumber &= " two"
                        Case 3 : strNumber &= " three"
                        Case 4 : strNumber &= " four"
                        Case 5 : strNumber &= " five"
                        Case 6 : strNumber &= " six"
                        Case 7 : strNumber &= " seven"
                        Case 8 : strNumber &= " eight"
                        Case 9 : strNumber &= " nine"
                    End Select
                    bUnitsAdded = True
                Case 1
                    Select Case nNumber Mod 10
                        Case 0 : strNumber &= " ten"
                        Case 1 : strNumber &= " eleven"
                        Case 2 : strNumber &= " twelve"
                        Case 3 : strNumber &= " thirteen"
                        Case 4 : strNumber &= " fourteen"
                        Case 5 : strNumber &= " fifteen"
                        Case 6 : strNumber &= " sixteen"
                        Case 7 : strNumber &= " seventeen"
                        Case 8 : strNumber &= " eighteen"
                        Case 9 : strNumber &= " nineteen"
                    End Select
                    bUnitsAdded = True
                Case 2 : strNumber &= " twenty"
                Case 3 : strNumber &= " thirty"
                Case 4 : strNumber &= " forty"
                Case 5 : strNumber &= " fifty"
                Case 6 : strNumber &= " sixty"
                Case 7 : strNumber &= " seventy"
                Case 8 : strNumber &= " eighty"
                Case 9 : strNumber &= " ninety"
            End Select

            ' Twenty to ninety add their units as a hyphenated word with the recursive result's
            ' leading space removed; 0 to 19 were written whole above.
            If Not bUnitsAdded Then
                If nNumber Mod 10 <> 0 Then
                    strTemp = NumToString(nNumber Mod 10, strConjunction)
                    strNumber &= "-" & strTemp.Substring(1)
                End If
            End If
        Else
            nMagnitude = 1000000000000D

            ' Magnitudes step 10^12, 10^9, 10^6, 10^3, 1; for 1234 the thousands step writes " one
            ' thousand", leaves 234, and the step of 1 writes " two hundred and thirty-four".
            Do While nMagnitude >= 1
                If nNumber >= nMagnitude Then
                    strNumber &= NumToString(Int(nNumber / nMagnitude), strConjunction)
                    ' Rounds log10 of the magnitude to the nearest whole number so floating error
                    ' cannot miss the 12, 9, 6 or 3 case; the step of 1 gives 0 and adds no scale
                    ' word.
                    nSubN = Int(Log(CDbl(nMagnitude)) / Log(10) + 0.5)
                    Select Case nSubN
                        Case 12 : strNumber &= " trillion"
                        Case 9 : strNumber &= " billion"
                        Case 6 : strNumber &= " million"
                        Case 3 : strNumber &= " thousand"
                    End Select
                    nNumber -= Int(nNumber / nMagnitude) * nMagnitude
                End If
                nMagnitude /= 1000
            Loop
        End If

        If bNegative Then strNumber = " negative" & strNumber

        Return strNumber
    End Function
End Class
End Namespace
