' Shared table of 101 ActivityOperations entries, indices 0 to 100, whose Question and Answer
' fields GenerateData in CNumberRecognitionOperations fills.
Option Strict On
Namespace WelreNia
Module MOperations
    Public Structure ActivityOperations
        Dim FirstValue As String
        Dim SecondValue As String
        Dim ResultValue As String
        Dim Question As String
        Dim Answer As String
        Dim Operation As String
        Dim [Operator] As String
    End Structure


    Public Operations(100) As ActivityOperations
End Module
End Namespace
