Option Explicit On 


Namespace WelreNia
Public Class CRomanNumeralsOperations

#Region " - - - SET UP - - - "

    ' set the name of the class for use in the error handlers
    Private _strModuleName As String = "CRomanNumeralsOperations"

#End Region

#Region " - - - CONSTANTS - - - "

#End Region

#Region " - - - ENUMS - - - "

#End Region

#Region " - - - VARIABLES & OBJECTS - - - "
    Private _objNumberGenerator As New CNumberGenerator
    Private _objParent As Object
#End Region

#Region " - - - PROPERTIES - - - "
    Public Property Parent() As Object
        Get
            Return _objParent
        End Get
        Set(ByVal value As Object)
            _objParent = value
        End Set
    End Property

    Public Property NumberGenerator() As CNumberGenerator
        Get
            Return _objNumberGenerator
        End Get
        Set(ByVal value As CNumberGenerator)
            _objNumberGenerator = value
        End Set
    End Property
#End Region

#Region " - - - METHODS - - - "

#Region " - - - NEW - - - "
    Public Sub New(ByVal objParent As Object)
        Parent = objParent
    End Sub
#End Region

#Region " - - - DATA HANDLERS - - -"
    ''' <summary>
    ''' Generate numbers and place them in an array.
    ''' </summary>
    Public Sub GenerateData(ByVal intNumberOfOperations As Integer)
        Dim intCtr As Integer
        Dim intLow As Integer
        Dim intHigh As Integer

        Try
            With Parent.Controls

                'Allow for the null value in the textboxes
                If Trim(.txtLow.Text) = "" Then
                    .txtLow.Text = 0
                End If
                If Trim(.txtHigh.Text) = "" Then
                    .txtHigh.Text = 0
                End If

                intLow = CInt(.txtLow.Text)
                intHigh = CInt(.txtHigh.Text)

            End With


            'Get the random numbers, translate the values and place them in the MOperations array to be used elsewhere
            NumberGenerator.GetNumbers(intNumberOfOperations, intLow, intHigh)
            For intCtr = 0 To (intNumberOfOperations - 1)

                'Put the answer in
                MOperations.Operations(intCtr).Answer = ConvertToRoman(NumberGenerator.Numbers(intCtr).Number1)

                'Define the display value as the translated random number
                MOperations.Operations(intCtr).Question = Format(NumberGenerator.Numbers(intCtr).Number1, "###,##0")
            Next

        Catch ex As Exception
            MExceptionHandler.HandleException(_strModuleName, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Convert Arabic numbers to Roman numerals.
    ''' </summary>
    Public Function ConvertToRoman(ByVal lngNumber As Long) As String

        Dim lngRemainder As Long
        Dim lngThousands As Long
        Dim lngFiveHundreds As Long
        Dim lngHundreds As Long
        Dim lngFifties As Long
        Dim lngTens As Long
        Dim lngFives As Long
        Dim strRomanNumeral As String

        lngRemainder = lngNumber

        ' Compute numbers of each level:
        lngThousands = lngRemainder \ 1000
        lngRemainder = lngRemainder - (lngThousands * 1000)

        lngFiveHundreds = lngRemainder \ 500
        lngRemainder = lngRemainder - (lngFiveHundreds * 500)

        lngHundreds = lngRemainder \ 100
        lngRemainder = lngRemainder - (lngHundreds * 100)

        lngFifties = lngRemainder \ 50
        lngRemainder = lngRemainder - (lngFifties * 50)

        lngTens = lngRemainder \ 10
        lngRemainder = lngRemainder - (lngTens * 10)

        lngFives = lngRemainder \ 5
        lngRemainder = lngRemainder - (lngFives * 5)

        ' Produce thousands:
        strRomanNumeral = New String("M"c, CInt(lngThousands))

        If lngHundreds = 4 Then
            If lngFiveHundreds = 1 Then
                strRomanNumeral = strRomanNumeral & "CM"
            Else
                strRomanNumeral = strRomanNumeral & "CD"
            End If
        Else
            ' Produce five hundreds and hundreds:
            strRomanNumeral = strRomanNumeral & New String("D"c, CInt(lngFiveHundreds)) & New String("C"c, CInt(lngHundreds))
        End If

        ' Produce tens and fifties:
        If lngTens = 4 Then
            If lngFifties = 1 Then
                strRomanNumeral = strRomanNumeral & "XC"
            Else
                strRomanNumeral = strRomanNumeral & "XL"
            End If
        Else
            ' Produce fifties and tens:
            strRomanNumeral = strRomanNumeral & New String("L"c, CInt(lngFifties)) & New String("X"c, CInt(lngTens))
        End If

        ' Produce fives and ones:
        If lngRemainder = 4 Then
            If lngFives = 1 Then
                strRomanNumeral = strRomanNumeral & "IX"
            Else
                strRomanNumeral = strRomanNumeral & "IV"
            End If
        Else
            ' Produce fives and ones:
            strRomanNumeral = strRomanNumeral & New String("V"c, CInt(lngFives)) & New String("I"c, CInt(lngRemainder))
        End If

        Return strRomanNumeral
    End Function

#End Region

#End Region

End Class
End Namespace
