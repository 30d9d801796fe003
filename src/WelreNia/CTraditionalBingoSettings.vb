' Serializable settings for the traditional bingo activity, built on CActivitySettings. Its save
' and apply methods each take a parent object, hold it in a local only long enough to release it,
' and change no stored state.
Namespace WelreNia
<System.Serializable()> Public Class CTraditionalBingoSettings
    Inherits CActivitySettings

    ' Module Name
    ' ===========
    Private _strModuleName As String = "CTraditionalBingoSettings"

    Public Sub SaveSpecificSettings(ByVal objParent As Object)
        Try

            ' Assign parameters to general variables
            ' ======================================
            Dim objTemp As Object
            objTemp = objParent


            objTemp = Nothing

        Catch ex As Exception
            ' Errors are passed to the shared handler tagged with this class name, and are not
            ' rethrown.
            Call MExceptionHandler.HandleException(_strModuleName, ex)
            Exit Sub
        End Try

    End Sub

    Public Sub ApplySpecificSettings(ByVal objParent As Object)
        Try

            ' Assign parameters to general variables
            ' ======================================
            Dim objTemp As Object
            objTemp = objParent


            objTemp = Nothing

        Catch ex As Exception
            Call MExceptionHandler.HandleException(_strModuleName, ex)
            Exit Sub
        End Try
    End Sub

End Class
End Namespace
