Option Explicit On 

Namespace WelreNia
Public Class CRandomGenerator
    Private _strModuleName As String = "CRandomNumbers"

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
    ''' Shuffles the values 0 to UBound(intNumbers) - 1 into intNumbers(0) through intNumbers(UBound
    ''' - 1), and the last element is never written. Arrays are reference types, so the caller sees
    ''' the result. An empty array gets nothing.
    ''' </summary>
    Public Sub RandomNumbers(ByVal intNumbers() As Integer)
        Dim intNumberLoop As Integer = 0
        Dim intNumberBound As Integer = 0
        Dim intIndex As Integer = 0
        Dim objNumber As CNumber
        Try
            Numbers.Clear()

            ' Get the number of numbers required, which is the Bound (1-based) of the passed in array.
            intNumberBound = UBound(intNumbers)

            ' Create the initial series of numbers. 0 based.
            For intNumberLoop = 0 To intNumberBound - 1 ' Before the number of required numbers.
                objNumber = New CNumber
                objNumber.Number1 = intNumberLoop
                Numbers.Add(objNumber)
            Next

            ' Seed the randomizer.
            Randomize()

            ' Get a random generated number between 0 and 1 less than the number of required numbers, pass off to passed in array and remove from the collection of initial numbers.
            For intNumberLoop = 0 To intNumberBound - 1 ' Before the number of required numbers.
                ' Picks from the values still in the pool and then removes that one, so each value
                ' is used exactly once and the index is always valid. Example with UBound 3: the
                ' pool 0,1,2 shrinks to two values, then one.
                intIndex = Int(intNumberBound * Rnd())
                intNumbers(intNumberLoop) = CInt(Numbers.Item(intIndex).Number1)
                Numbers.Remove(intIndex)
                intNumberBound = intNumberBound - 1
            Next
        Catch ex As Exception
            HandleException(_strModuleName, ex)
        End Try
    End Sub
End Class
End Namespace
