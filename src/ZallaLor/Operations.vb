' Defines a plain structure of strings describing one activity item: two operands, a result,
' question and answer text, an operation and an operator.
Namespace ZallaLor
Module Operations
    Public Structure ActivityOperations
        Public Dim FirstValue As String
        Public Dim SecondValue As String
        Public Dim ResultValue As String
        Public Dim Question As String
        Public Dim Answer As String
        Public Dim Operation As String
        Public Dim MyOperator As String
    End Structure
End Module
End Namespace
