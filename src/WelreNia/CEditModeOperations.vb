' Holds the creating object and an activity name for the edit-mode activity and exposes
' GenerateData, which takes the number of operations wanted; any exception raised there is passed
' to MExceptionHandler with this class's name.
Option Strict On
Imports Xceed.Grid
Imports System.Math

Namespace WelreNia
Public Class CEditModeOperations
    Private _strModuleName As String = "CEditModeOperations"
    Private _objParent As Object
    Private _strActivityName As String


    Public Property Parent() As Object
        Get
            Return _objParent
        End Get
        Set(ByVal Value As Object)
            _objParent = Value
        End Set
    End Property


    Public Property ActivityName() As String
        Get
            Return _strActivityName
        End Get
        Set(ByVal Value As String)
            _strActivityName = Value
        End Set
    End Property


    ''' <summary>
    ''' Only Parent is set here; ActivityName remains Nothing until a caller assigns it.
    ''' </summary>
    Public Sub New(ByVal objParent As Object)
        MyBase.New()

        Parent = objParent
    End Sub


    'This method is called when the generate button on the
    'Program Control Panel is clicked.  
    Public Sub GenerateData(ByVal intNumberOfOperations As Integer)

        Try
        Catch excError As Exception
            MExceptionHandler.HandleException(_strModuleName, excError)
        End Try
    End Sub
End Class
End Namespace
