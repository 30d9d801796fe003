Option Strict On
Option Explicit On 


Namespace WelreNia
Public Class CTraditionalBingoOperations

#Region " - - - SET UP - - - "

    ' set the name of the class for use in the error handlers
    Private _strModuleName As String = "CTraditionalBingoOperations"

#End Region

#Region " - - - CONSTANTS - - - "

#End Region

#Region " - - - ENUMS - - - "

#End Region

#Region " - - - VARIABLES & OBJECTS - - - "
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
        Try
        Catch ex As Exception
            MExceptionHandler.HandleException(_strModuleName, ex)
        End Try
    End Sub
#End Region

#End Region

End Class
End Namespace
