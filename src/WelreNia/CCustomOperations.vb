' Keeps the object that created it and an activity name, and offers GenerateData as the entry
' point taking how many operations to produce; any exception inside it goes to MExceptionHandler
' tagged with this class's name.
Option Strict On
Namespace WelreNia
Public Class CCustomOperations
    Private _strModuleName As String = "CCustomOperations"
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
    ''' Only Parent is set from the argument; ActivityName stays Nothing until a caller assigns it.
    ''' </summary>
    Public Sub New(ByVal objParent As Object)
        MyBase.New()

        Parent = objParent
    End Sub


    Public Sub GenerateData(ByVal intNumberOfOperations As Integer)
        Try
        Catch excError As Exception
            MExceptionHandler.HandleException(_strModuleName, excError)
        End Try
    End Sub
End Class
End Namespace
