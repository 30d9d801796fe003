' Serializable settings type built on CActivitySettings; both its save and apply methods take the
' parent object but read nothing from it and change no state.
Option Strict On
Namespace WelreNia
<Serializable()> Public Class CCustomSettings
    Inherits CActivitySettings

    Private _strModuleName As String = "CCustomSettings"


    Public Sub SaveSpecificSettings(ByVal objParent As Object)
        Dim objNothing As Object

        objNothing = objParent
        objNothing = Nothing
    End Sub


    Public Sub ApplySpecificSettings(ByVal objParent As Object)
        Dim objNothing As Object

        objNothing = objParent
        objNothing = Nothing
    End Sub
End Class
End Namespace
